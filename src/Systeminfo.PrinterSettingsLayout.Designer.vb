Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'ACHTUNG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Die Bearbeitung mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.dfPrinterSettingsPaperSizes.ReducedEditable = False
        Me.dfPrinterSettingsPaperSizes.ShowHelp = False
        Me.dfPrinterSettingsPaperSizes.Size = New System.Drawing.Size(271, 23)
        Me.dfPrinterSettingsPaperSizes.SubMask = ""
        Me.dfPrinterSettingsPaperSizes.TabIndex = 1
        Me.dfPrinterSettingsPaperSizes.TabStop = False
        Me.dfPrinterSettingsPaperSizes.TextOnlyEditable = False
        Me.dfPrinterSettingsPaperSizes.ToolTipText = ""
        Me.dfPrinterSettingsPaperSizes.Valence = 0
        Me.dfPrinterSettingsPaperSizes.Value = ""
        '
        'lbPrinterSettingsPaperSizes
        '
        Me.lbPrinterSettingsPaperSizes.Editable = False
        Me.lbPrinterSettingsPaperSizes.FitToGrid = False
        Me.lbPrinterSettingsPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsPaperSizes.FixLanguage = False
        Me.lbPrinterSettingsPaperSizes.Glass = False
        Me.lbPrinterSettingsPaperSizes.Heading = False
        Me.lbPrinterSettingsPaperSizes.HelpKeyword = Nothing
        Me.lbPrinterSettingsPaperSizes.HelpNamespace = Nothing
        Me.lbPrinterSettingsPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsPaperSizes.HelpString = Nothing
        Me.lbPrinterSettingsPaperSizes.Location = New System.Drawing.Point(8, 22)
        Me.lbPrinterSettingsPaperSizes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsPaperSizes.Mark = False
        Me.lbPrinterSettingsPaperSizes.Name = "lbPrinterSettingsPaperSizes"
        Me.lbPrinterSettingsPaperSizes.ReducedEditable = False
        Me.lbPrinterSettingsPaperSizes.ShowHelp = False
        Me.lbPrinterSettingsPaperSizes.Size = New System.Drawing.Size(139, 18)
        Me.lbPrinterSettingsPaperSizes.TabIndex = 0
        Me.lbPrinterSettingsPaperSizes.Text = "Papierformat"
        Me.lbPrinterSettingsPaperSizes.TextOnlyEditable = False
        '
        'lbPrinterSettingsPaperSource
        '
        Me.lbPrinterSettingsPaperSource.Editable = False
        Me.lbPrinterSettingsPaperSource.FitToGrid = False
        Me.lbPrinterSettingsPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsPaperSource.FixLanguage = False
        Me.lbPrinterSettingsPaperSource.Glass = False
        Me.lbPrinterSettingsPaperSource.Heading = False
        Me.lbPrinterSettingsPaperSource.HelpKeyword = Nothing
        Me.lbPrinterSettingsPaperSource.HelpNamespace = Nothing
        Me.lbPrinterSettingsPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsPaperSource.HelpString = Nothing
        Me.lbPrinterSettingsPaperSource.Location = New System.Drawing.Point(8, 55)
        Me.lbPrinterSettingsPaperSource.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsPaperSource.Mark = False
        Me.lbPrinterSettingsPaperSource.Name = "lbPrinterSettingsPaperSource"
        Me.lbPrinterSettingsPaperSource.ReducedEditable = False
        Me.lbPrinterSettingsPaperSource.ShowHelp = False
        Me.lbPrinterSettingsPaperSource.Size = New System.Drawing.Size(108, 18)
        Me.lbPrinterSettingsPaperSource.TabIndex = 2
        Me.lbPrinterSettingsPaperSource.Text = "Papiereinzug"
        Me.lbPrinterSettingsPaperSource.TextOnlyEditable = False
        '
        'dfPrinterSettingsPaperSource
        '
        Me.dfPrinterSettingsPaperSource.AutoTime = False
        Me.dfPrinterSettingsPaperSource.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsPaperSource.Code = Nothing
        Me.dfPrinterSettingsPaperSource.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsPaperSource.DataFieldType = Controls1.DataField.eFieldType.Normal
        Me.dfPrinterSettingsPaperSource.Editable = False
        Me.dfPrinterSettingsPaperSource.ErrorProvider = True
        Me.dfPrinterSettingsPaperSource.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfPrinterSettingsPaperSource.FitToGrid = False
        Me.dfPrinterSettingsPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsPaperSource.FixLanguage = False
        Me.dfPrinterSettingsPaperSource.Format = ""
        Me.dfPrinterSettingsPaperSource.HelpKeyword = Nothing
        Me.dfPrinterSettingsPaperSource.HelpNamespace = Nothing
        Me.dfPrinterSettingsPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsPaperSource.HelpString = Nothing
        Me.dfPrinterSettingsPaperSource.Location = New System.Drawing.Point(142, 53)
        Me.dfPrinterSettingsPaperSource.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterSettingsPaperSource.Mark = False
        Me.dfPrinterSettingsPaperSource.Mask = ""
        Me.dfPrinterSettingsPaperSource.MaxValue = 0.0R
        Me.dfPrinterSettingsPaperSource.MinValue = 0.0R
        Me.dfPrinterSettingsPaperSource.Name = "dfPrinterSettingsPaperSource"
        Me.dfPrinterSettingsPaperSource.OldName = ""
        Me.dfPrinterSettingsPaperSource.PrimaryKey = False
        Me.dfPrinterSettingsPaperSource.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsPaperSource.ReadOnly = True
        Me.dfPrinterSettingsPaperSource.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterSettingsPaperSource.ReadOnlyField = True
        Me.dfPrinterSettingsPaperSource.ReducedEditable = False
        Me.dfPrinterSettingsPaperSource.ShowHelp = False
        Me.dfPrinterSettingsPaperSource.Size = New System.Drawing.Size(271, 23)
        Me.dfPrinterSettingsPaperSource.SubMask = ""
        Me.dfPrinterSettingsPaperSource.TabIndex = 3
        Me.dfPrinterSettingsPaperSource.TabStop = False
        Me.dfPrinterSettingsPaperSource.TextOnlyEditable = False
        Me.dfPrinterSettingsPaperSource.ToolTipText = ""
        Me.dfPrinterSettingsPaperSource.Valence = 0
        Me.dfPrinterSettingsPaperSource.Value = ""
        '
        'frPrinterSettingsMargins
        '
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsRight)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsLeft)
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsBottom)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsRight)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsTop)
        Me.frPrinterSettingsMargins.Controls.Add(Me.lbPrinterSettingsMarginsBottom)
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsLeft)
        Me.frPrinterSettingsMargins.Controls.Add(Me.dfPrinterSettingsMarginsTop)
        Me.frPrinterSettingsMargins.Editable = False
        Me.frPrinterSettingsMargins.FitToGrid = False
        Me.frPrinterSettingsMargins.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterSettingsMargins.FixLanguage = False
        Me.frPrinterSettingsMargins.Glass = False
        Me.frPrinterSettingsMargins.Location = New System.Drawing.Point(620, 61)
        Me.frPrinterSettingsMargins.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterSettingsMargins.Mark = False
        Me.frPrinterSettingsMargins.Name = "frPrinterSettingsMargins"
        Me.frPrinterSettingsMargins.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterSettingsMargins.ReducedEditable = False
        Me.frPrinterSettingsMargins.Root = False
        Me.frPrinterSettingsMargins.Size = New System.Drawing.Size(352, 93)
        Me.frPrinterSettingsMargins.TabIndex = 8
        Me.frPrinterSettingsMargins.TabStop = False
        Me.frPrinterSettingsMargins.Text = "Ränder (mm)"
        Me.frPrinterSettingsMargins.TextOnlyEditable = False
        Me.frPrinterSettingsMargins.TranslateDeleteQuestion = ""
        '
        'dfPrinterSettingsMarginsRight
        '
        Me.dfPrinterSettingsMarginsRight.AutoTime = False
        Me.dfPrinterSettingsMarginsRight.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsRight.Code = Nothing
        Me.dfPrinterSettingsMarginsRight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsRight.DataFieldType = Controls1.DataField.eFieldType.Normal
        Me.dfPrinterSettingsMarginsRight.Editable = False
        Me.dfPrinterSettingsMarginsRight.ErrorProvider = True
        Me.dfPrinterSettingsMarginsRight.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfPrinterSettingsMarginsRight.FitToGrid = False
        Me.dfPrinterSettingsMarginsRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsRight.FixLanguage = False
        Me.dfPrinterSettingsMarginsRight.Format = ""
        Me.dfPrinterSettingsMarginsRight.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsRight.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsRight.HelpString = Nothing
        Me.dfPrinterSettingsMarginsRight.Location = New System.Drawing.Point(250, 27)
        Me.dfPrinterSettingsMarginsRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterSettingsMarginsRight.Mark = False
        Me.dfPrinterSettingsMarginsRight.Mask = ""
        Me.dfPrinterSettingsMarginsRight.MaxValue = 0.0R
        Me.dfPrinterSettingsMarginsRight.MinValue = 0.0R
        Me.dfPrinterSettingsMarginsRight.Name = "dfPrinterSettingsMarginsRight"
        Me.dfPrinterSettingsMarginsRight.OldName = ""
        Me.dfPrinterSettingsMarginsRight.PrimaryKey = False
        Me.dfPrinterSettingsMarginsRight.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsRight.ReadOnly = True
        Me.dfPrinterSettingsMarginsRight.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterSettingsMarginsRight.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsRight.ReducedEditable = False
        Me.dfPrinterSettingsMarginsRight.ShowHelp = False
        Me.dfPrinterSettingsMarginsRight.Size = New System.Drawing.Size(82, 23)
        Me.dfPrinterSettingsMarginsRight.SubMask = ""
        Me.dfPrinterSettingsMarginsRight.TabIndex = 3
        Me.dfPrinterSettingsMarginsRight.TabStop = False
        Me.dfPrinterSettingsMarginsRight.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsRight.ToolTipText = ""
        Me.dfPrinterSettingsMarginsRight.Valence = 0
        Me.dfPrinterSettingsMarginsRight.Value = ""
        '
        'lbPrinterSettingsMarginsLeft
        '
        Me.lbPrinterSettingsMarginsLeft.Editable = False
        Me.lbPrinterSettingsMarginsLeft.FitToGrid = False
        Me.lbPrinterSettingsMarginsLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsLeft.FixLanguage = False
        Me.lbPrinterSettingsMarginsLeft.Glass = False
        Me.lbPrinterSettingsMarginsLeft.Heading = False
        Me.lbPrinterSettingsMarginsLeft.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsLeft.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsLeft.HelpString = Nothing
        Me.lbPrinterSettingsMarginsLeft.Location = New System.Drawing.Point(23, 28)
        Me.lbPrinterSettingsMarginsLeft.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsMarginsLeft.Mark = False
        Me.lbPrinterSettingsMarginsLeft.Name = "lbPrinterSettingsMarginsLeft"
        Me.lbPrinterSettingsMarginsLeft.ReducedEditable = False
        Me.lbPrinterSettingsMarginsLeft.ShowHelp = False
        Me.lbPrinterSettingsMarginsLeft.Size = New System.Drawing.Size(44, 18)
        Me.lbPrinterSettingsMarginsLeft.TabIndex = 0
        Me.lbPrinterSettingsMarginsLeft.Text = "Links"
        Me.lbPrinterSettingsMarginsLeft.TextOnlyEditable = False
        '
        'dfPrinterSettingsMarginsBottom
        '
        Me.dfPrinterSettingsMarginsBottom.AutoTime = False
        Me.dfPrinterSettingsMarginsBottom.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsBottom.Code = Nothing
        Me.dfPrinterSettingsMarginsBottom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsBottom.DataFieldType = Controls1.DataField.eFieldType.Normal
        Me.dfPrinterSettingsMarginsBottom.Editable = False
        Me.dfPrinterSettingsMarginsBottom.ErrorProvider = True
        Me.dfPrinterSettingsMarginsBottom.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfPrinterSettingsMarginsBottom.FitToGrid = False
        Me.dfPrinterSettingsMarginsBottom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsBottom.FixLanguage = False
        Me.dfPrinterSettingsMarginsBottom.Format = ""
        Me.dfPrinterSettingsMarginsBottom.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsBottom.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsBottom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsBottom.HelpString = Nothing
        Me.dfPrinterSettingsMarginsBottom.Location = New System.Drawing.Point(250, 57)
        Me.dfPrinterSettingsMarginsBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterSettingsMarginsBottom.Mark = False
        Me.dfPrinterSettingsMarginsBottom.Mask = ""
        Me.dfPrinterSettingsMarginsBottom.MaxValue = 0.0R
        Me.dfPrinterSettingsMarginsBottom.MinValue = 0.0R
        Me.dfPrinterSettingsMarginsBottom.Name = "dfPrinterSettingsMarginsBottom"
        Me.dfPrinterSettingsMarginsBottom.OldName = ""
        Me.dfPrinterSettingsMarginsBottom.PrimaryKey = False
        Me.dfPrinterSettingsMarginsBottom.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsBottom.ReadOnly = True
        Me.dfPrinterSettingsMarginsBottom.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterSettingsMarginsBottom.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsBottom.ReducedEditable = False
        Me.dfPrinterSettingsMarginsBottom.ShowHelp = False
        Me.dfPrinterSettingsMarginsBottom.Size = New System.Drawing.Size(82, 23)
        Me.dfPrinterSettingsMarginsBottom.SubMask = ""
        Me.dfPrinterSettingsMarginsBottom.TabIndex = 7
        Me.dfPrinterSettingsMarginsBottom.TabStop = False
        Me.dfPrinterSettingsMarginsBottom.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsBottom.ToolTipText = ""
        Me.dfPrinterSettingsMarginsBottom.Valence = 0
        Me.dfPrinterSettingsMarginsBottom.Value = ""
        '
        'lbPrinterSettingsMarginsRight
        '
        Me.lbPrinterSettingsMarginsRight.Editable = False
        Me.lbPrinterSettingsMarginsRight.FitToGrid = False
        Me.lbPrinterSettingsMarginsRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsRight.FixLanguage = False
        Me.lbPrinterSettingsMarginsRight.Glass = False
        Me.lbPrinterSettingsMarginsRight.Heading = False
        Me.lbPrinterSettingsMarginsRight.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsRight.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsRight.HelpString = Nothing
        Me.lbPrinterSettingsMarginsRight.Location = New System.Drawing.Point(189, 28)
        Me.lbPrinterSettingsMarginsRight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsMarginsRight.Mark = False
        Me.lbPrinterSettingsMarginsRight.Name = "lbPrinterSettingsMarginsRight"
        Me.lbPrinterSettingsMarginsRight.ReducedEditable = False
        Me.lbPrinterSettingsMarginsRight.ShowHelp = False
        Me.lbPrinterSettingsMarginsRight.Size = New System.Drawing.Size(54, 18)
        Me.lbPrinterSettingsMarginsRight.TabIndex = 2
        Me.lbPrinterSettingsMarginsRight.Text = "Rechts"
        Me.lbPrinterSettingsMarginsRight.TextOnlyEditable = False
        '
        'lbPrinterSettingsMarginsTop
        '
        Me.lbPrinterSettingsMarginsTop.Editable = False
        Me.lbPrinterSettingsMarginsTop.FitToGrid = False
        Me.lbPrinterSettingsMarginsTop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsTop.FixLanguage = False
        Me.lbPrinterSettingsMarginsTop.Glass = False
        Me.lbPrinterSettingsMarginsTop.Heading = False
        Me.lbPrinterSettingsMarginsTop.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsTop.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsTop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsTop.HelpString = Nothing
        Me.lbPrinterSettingsMarginsTop.Location = New System.Drawing.Point(23, 58)
        Me.lbPrinterSettingsMarginsTop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsMarginsTop.Mark = False
        Me.lbPrinterSettingsMarginsTop.Name = "lbPrinterSettingsMarginsTop"
        Me.lbPrinterSettingsMarginsTop.ReducedEditable = False
        Me.lbPrinterSettingsMarginsTop.ShowHelp = False
        Me.lbPrinterSettingsMarginsTop.Size = New System.Drawing.Size(44, 18)
        Me.lbPrinterSettingsMarginsTop.TabIndex = 4
        Me.lbPrinterSettingsMarginsTop.Text = "Oben"
        Me.lbPrinterSettingsMarginsTop.TextOnlyEditable = False
        '
        'lbPrinterSettingsMarginsBottom
        '
        Me.lbPrinterSettingsMarginsBottom.Editable = False
        Me.lbPrinterSettingsMarginsBottom.FitToGrid = False
        Me.lbPrinterSettingsMarginsBottom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsMarginsBottom.FixLanguage = False
        Me.lbPrinterSettingsMarginsBottom.Glass = False
        Me.lbPrinterSettingsMarginsBottom.Heading = False
        Me.lbPrinterSettingsMarginsBottom.HelpKeyword = Nothing
        Me.lbPrinterSettingsMarginsBottom.HelpNamespace = Nothing
        Me.lbPrinterSettingsMarginsBottom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsMarginsBottom.HelpString = Nothing
        Me.lbPrinterSettingsMarginsBottom.Location = New System.Drawing.Point(189, 58)
        Me.lbPrinterSettingsMarginsBottom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsMarginsBottom.Mark = False
        Me.lbPrinterSettingsMarginsBottom.Name = "lbPrinterSettingsMarginsBottom"
        Me.lbPrinterSettingsMarginsBottom.ReducedEditable = False
        Me.lbPrinterSettingsMarginsBottom.ShowHelp = False
        Me.lbPrinterSettingsMarginsBottom.Size = New System.Drawing.Size(54, 18)
        Me.lbPrinterSettingsMarginsBottom.TabIndex = 6
        Me.lbPrinterSettingsMarginsBottom.Text = "Unten"
        Me.lbPrinterSettingsMarginsBottom.TextOnlyEditable = False
        '
        'dfPrinterSettingsMarginsLeft
        '
        Me.dfPrinterSettingsMarginsLeft.AutoTime = False
        Me.dfPrinterSettingsMarginsLeft.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsLeft.Code = Nothing
        Me.dfPrinterSettingsMarginsLeft.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsLeft.DataFieldType = Controls1.DataField.eFieldType.Normal
        Me.dfPrinterSettingsMarginsLeft.Editable = False
        Me.dfPrinterSettingsMarginsLeft.ErrorProvider = True
        Me.dfPrinterSettingsMarginsLeft.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfPrinterSettingsMarginsLeft.FitToGrid = False
        Me.dfPrinterSettingsMarginsLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsLeft.FixLanguage = False
        Me.dfPrinterSettingsMarginsLeft.Format = ""
        Me.dfPrinterSettingsMarginsLeft.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsLeft.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsLeft.HelpString = Nothing
        Me.dfPrinterSettingsMarginsLeft.Location = New System.Drawing.Point(84, 25)
        Me.dfPrinterSettingsMarginsLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterSettingsMarginsLeft.Mark = False
        Me.dfPrinterSettingsMarginsLeft.Mask = ""
        Me.dfPrinterSettingsMarginsLeft.MaxValue = 0.0R
        Me.dfPrinterSettingsMarginsLeft.MinValue = 0.0R
        Me.dfPrinterSettingsMarginsLeft.Name = "dfPrinterSettingsMarginsLeft"
        Me.dfPrinterSettingsMarginsLeft.OldName = ""
        Me.dfPrinterSettingsMarginsLeft.PrimaryKey = False
        Me.dfPrinterSettingsMarginsLeft.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsLeft.ReadOnly = True
        Me.dfPrinterSettingsMarginsLeft.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterSettingsMarginsLeft.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsLeft.ReducedEditable = False
        Me.dfPrinterSettingsMarginsLeft.ShowHelp = False
        Me.dfPrinterSettingsMarginsLeft.Size = New System.Drawing.Size(82, 23)
        Me.dfPrinterSettingsMarginsLeft.SubMask = ""
        Me.dfPrinterSettingsMarginsLeft.TabIndex = 1
        Me.dfPrinterSettingsMarginsLeft.TabStop = False
        Me.dfPrinterSettingsMarginsLeft.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsLeft.ToolTipText = ""
        Me.dfPrinterSettingsMarginsLeft.Valence = 0
        Me.dfPrinterSettingsMarginsLeft.Value = ""
        '
        'dfPrinterSettingsMarginsTop
        '
        Me.dfPrinterSettingsMarginsTop.AutoTime = False
        Me.dfPrinterSettingsMarginsTop.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsMarginsTop.Code = Nothing
        Me.dfPrinterSettingsMarginsTop.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsMarginsTop.DataFieldType = Controls1.DataField.eFieldType.Normal
        Me.dfPrinterSettingsMarginsTop.Editable = False
        Me.dfPrinterSettingsMarginsTop.ErrorProvider = True
        Me.dfPrinterSettingsMarginsTop.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfPrinterSettingsMarginsTop.FitToGrid = False
        Me.dfPrinterSettingsMarginsTop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsMarginsTop.FixLanguage = False
        Me.dfPrinterSettingsMarginsTop.Format = ""
        Me.dfPrinterSettingsMarginsTop.HelpKeyword = Nothing
        Me.dfPrinterSettingsMarginsTop.HelpNamespace = Nothing
        Me.dfPrinterSettingsMarginsTop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsMarginsTop.HelpString = Nothing
        Me.dfPrinterSettingsMarginsTop.Location = New System.Drawing.Point(84, 55)
        Me.dfPrinterSettingsMarginsTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterSettingsMarginsTop.Mark = False
        Me.dfPrinterSettingsMarginsTop.Mask = ""
        Me.dfPrinterSettingsMarginsTop.MaxValue = 0.0R
        Me.dfPrinterSettingsMarginsTop.MinValue = 0.0R
        Me.dfPrinterSettingsMarginsTop.Name = "dfPrinterSettingsMarginsTop"
        Me.dfPrinterSettingsMarginsTop.OldName = ""
        Me.dfPrinterSettingsMarginsTop.PrimaryKey = False
        Me.dfPrinterSettingsMarginsTop.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsMarginsTop.ReadOnly = True
        Me.dfPrinterSettingsMarginsTop.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterSettingsMarginsTop.ReadOnlyField = True
        Me.dfPrinterSettingsMarginsTop.ReducedEditable = False
        Me.dfPrinterSettingsMarginsTop.ShowHelp = False
        Me.dfPrinterSettingsMarginsTop.Size = New System.Drawing.Size(82, 23)
        Me.dfPrinterSettingsMarginsTop.SubMask = ""
        Me.dfPrinterSettingsMarginsTop.TabIndex = 5
        Me.dfPrinterSettingsMarginsTop.TabStop = False
        Me.dfPrinterSettingsMarginsTop.TextOnlyEditable = False
        Me.dfPrinterSettingsMarginsTop.ToolTipText = ""
        Me.dfPrinterSettingsMarginsTop.Valence = 0
        Me.dfPrinterSettingsMarginsTop.Value = ""
        '
        'frPrinterSettingsLandscape
        '
        Me.frPrinterSettingsLandscape.Controls.Add(Me.rbPrinterSettingsLandscape1)
        Me.frPrinterSettingsLandscape.Controls.Add(Me.rbPrinterSettingsLandscape2)
        Me.frPrinterSettingsLandscape.Editable = False
        Me.frPrinterSettingsLandscape.FitToGrid = False
        Me.frPrinterSettingsLandscape.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterSettingsLandscape.FixLanguage = False
        Me.frPrinterSettingsLandscape.Glass = False
        Me.frPrinterSettingsLandscape.Location = New System.Drawing.Point(460, 61)
        Me.frPrinterSettingsLandscape.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterSettingsLandscape.Mark = False
        Me.frPrinterSettingsLandscape.Name = "frPrinterSettingsLandscape"
        Me.frPrinterSettingsLandscape.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterSettingsLandscape.ReducedEditable = False
        Me.frPrinterSettingsLandscape.Root = False
        Me.frPrinterSettingsLandscape.Size = New System.Drawing.Size(153, 93)
        Me.frPrinterSettingsLandscape.TabIndex = 7
        Me.frPrinterSettingsLandscape.TabStop = False
        Me.frPrinterSettingsLandscape.Text = "Ausrichtung"
        Me.frPrinterSettingsLandscape.TextOnlyEditable = False
        Me.frPrinterSettingsLandscape.TranslateDeleteQuestion = ""
        '
        'rbPrinterSettingsLandscape1
        '
        Me.rbPrinterSettingsLandscape1.AutoCheck = False
        Me.rbPrinterSettingsLandscape1.AutoSize = True
        Me.rbPrinterSettingsLandscape1.Checked = True
        Me.rbPrinterSettingsLandscape1.Code = Nothing
        Me.rbPrinterSettingsLandscape1.Editable = False
        Me.rbPrinterSettingsLandscape1.FitToGrid = False
        Me.rbPrinterSettingsLandscape1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsLandscape1.FixLanguage = False
        Me.rbPrinterSettingsLandscape1.Glass = False
        Me.rbPrinterSettingsLandscape1.GroupName = Nothing
        Me.rbPrinterSettingsLandscape1.HelpKeyword = Nothing
        Me.rbPrinterSettingsLandscape1.HelpNamespace = Nothing
        Me.rbPrinterSettingsLandscape1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsLandscape1.HelpString = Nothing
        Me.rbPrinterSettingsLandscape1.Location = New System.Drawing.Point(22, 28)
        Me.rbPrinterSettingsLandscape1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterSettingsLandscape1.Mark = False
        Me.rbPrinterSettingsLandscape1.Name = "rbPrinterSettingsLandscape1"
        Me.rbPrinterSettingsLandscape1.OldName = ""
        Me.rbPrinterSettingsLandscape1.ReducedEditable = False
        Me.rbPrinterSettingsLandscape1.ShowHelp = False
        Me.rbPrinterSettingsLandscape1.Size = New System.Drawing.Size(90, 19)
        Me.rbPrinterSettingsLandscape1.TabIndex = 0
        Me.rbPrinterSettingsLandscape1.TabStop = True
        Me.rbPrinterSettingsLandscape1.Text = "Hochformat"
        Me.rbPrinterSettingsLandscape1.TextOnlyEditable = False
        Me.rbPrinterSettingsLandscape1.ToolTipText = ""
        Me.rbPrinterSettingsLandscape1.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsLandscape1.Valence = 0
        '
        'rbPrinterSettingsLandscape2
        '
        Me.rbPrinterSettingsLandscape2.AutoCheck = False
        Me.rbPrinterSettingsLandscape2.AutoSize = True
        Me.rbPrinterSettingsLandscape2.Code = Nothing
        Me.rbPrinterSettingsLandscape2.Editable = False
        Me.rbPrinterSettingsLandscape2.FitToGrid = False
        Me.rbPrinterSettingsLandscape2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsLandscape2.FixLanguage = False
        Me.rbPrinterSettingsLandscape2.Glass = False
        Me.rbPrinterSettingsLandscape2.GroupName = Nothing
        Me.rbPrinterSettingsLandscape2.HelpKeyword = Nothing
        Me.rbPrinterSettingsLandscape2.HelpNamespace = Nothing
        Me.rbPrinterSettingsLandscape2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsLandscape2.HelpString = Nothing
        Me.rbPrinterSettingsLandscape2.Location = New System.Drawing.Point(22, 58)
        Me.rbPrinterSettingsLandscape2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterSettingsLandscape2.Mark = False
        Me.rbPrinterSettingsLandscape2.Name = "rbPrinterSettingsLandscape2"
        Me.rbPrinterSettingsLandscape2.OldName = ""
        Me.rbPrinterSettingsLandscape2.ReducedEditable = False
        Me.rbPrinterSettingsLandscape2.ShowHelp = False
        Me.rbPrinterSettingsLandscape2.Size = New System.Drawing.Size(87, 19)
        Me.rbPrinterSettingsLandscape2.TabIndex = 1
        Me.rbPrinterSettingsLandscape2.Text = "Querformat"
        Me.rbPrinterSettingsLandscape2.TextOnlyEditable = False
        Me.rbPrinterSettingsLandscape2.ToolTipText = ""
        Me.rbPrinterSettingsLandscape2.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsLandscape2.Valence = 0
        '
        'dfPrinterSettingsResolution
        '
        Me.dfPrinterSettingsResolution.AutoTime = False
        Me.dfPrinterSettingsResolution.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsResolution.Code = Nothing
        Me.dfPrinterSettingsResolution.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsResolution.DataFieldType = Controls1.DataField.eFieldType.Normal
        Me.dfPrinterSettingsResolution.Editable = False
        Me.dfPrinterSettingsResolution.ErrorProvider = True
        Me.dfPrinterSettingsResolution.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfPrinterSettingsResolution.FitToGrid = False
        Me.dfPrinterSettingsResolution.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsResolution.FixLanguage = False
        Me.dfPrinterSettingsResolution.Format = ""
        Me.dfPrinterSettingsResolution.HelpKeyword = Nothing
        Me.dfPrinterSettingsResolution.HelpNamespace = Nothing
        Me.dfPrinterSettingsResolution.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsResolution.HelpString = Nothing
        Me.dfPrinterSettingsResolution.Location = New System.Drawing.Point(646, 25)
        Me.dfPrinterSettingsResolution.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterSettingsResolution.Mark = False
        Me.dfPrinterSettingsResolution.Mask = ""
        Me.dfPrinterSettingsResolution.MaxValue = 0.0R
        Me.dfPrinterSettingsResolution.MinValue = 0.0R
        Me.dfPrinterSettingsResolution.Name = "dfPrinterSettingsResolution"
        Me.dfPrinterSettingsResolution.OldName = ""
        Me.dfPrinterSettingsResolution.PrimaryKey = False
        Me.dfPrinterSettingsResolution.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsResolution.ReadOnly = True
        Me.dfPrinterSettingsResolution.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterSettingsResolution.ReadOnlyField = True
        Me.dfPrinterSettingsResolution.ReducedEditable = False
        Me.dfPrinterSettingsResolution.ShowHelp = False
        Me.dfPrinterSettingsResolution.Size = New System.Drawing.Size(209, 23)
        Me.dfPrinterSettingsResolution.SubMask = ""
        Me.dfPrinterSettingsResolution.TabIndex = 5
        Me.dfPrinterSettingsResolution.TabStop = False
        Me.dfPrinterSettingsResolution.TextOnlyEditable = False
        Me.dfPrinterSettingsResolution.ToolTipText = ""
        Me.dfPrinterSettingsResolution.Valence = 0
        Me.dfPrinterSettingsResolution.Value = ""
        '
        'lbPrinterSettingsResolution
        '
        Me.lbPrinterSettingsResolution.Editable = False
        Me.lbPrinterSettingsResolution.FitToGrid = False
        Me.lbPrinterSettingsResolution.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsResolution.FixLanguage = False
        Me.lbPrinterSettingsResolution.Glass = False
        Me.lbPrinterSettingsResolution.Heading = False
        Me.lbPrinterSettingsResolution.HelpKeyword = Nothing
        Me.lbPrinterSettingsResolution.HelpNamespace = Nothing
        Me.lbPrinterSettingsResolution.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsResolution.HelpString = Nothing
        Me.lbPrinterSettingsResolution.Location = New System.Drawing.Point(498, 28)
        Me.lbPrinterSettingsResolution.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsResolution.Mark = False
        Me.lbPrinterSettingsResolution.Name = "lbPrinterSettingsResolution"
        Me.lbPrinterSettingsResolution.ReducedEditable = False
        Me.lbPrinterSettingsResolution.ShowHelp = False
        Me.lbPrinterSettingsResolution.Size = New System.Drawing.Size(108, 18)
        Me.lbPrinterSettingsResolution.TabIndex = 4
        Me.lbPrinterSettingsResolution.Text = "Auflösungen"
        Me.lbPrinterSettingsResolution.TextOnlyEditable = False
        '
        'lbPrinterSettingsColor
        '
        Me.lbPrinterSettingsColor.Editable = False
        Me.lbPrinterSettingsColor.FitToGrid = False
        Me.lbPrinterSettingsColor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsColor.FixLanguage = False
        Me.lbPrinterSettingsColor.Glass = False
        Me.lbPrinterSettingsColor.Heading = False
        Me.lbPrinterSettingsColor.HelpKeyword = Nothing
        Me.lbPrinterSettingsColor.HelpNamespace = Nothing
        Me.lbPrinterSettingsColor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsColor.HelpString = Nothing
        Me.lbPrinterSettingsColor.Location = New System.Drawing.Point(257, 28)
        Me.lbPrinterSettingsColor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsColor.Mark = False
        Me.lbPrinterSettingsColor.Name = "lbPrinterSettingsColor"
        Me.lbPrinterSettingsColor.ReducedEditable = False
        Me.lbPrinterSettingsColor.ShowHelp = False
        Me.lbPrinterSettingsColor.Size = New System.Drawing.Size(79, 18)
        Me.lbPrinterSettingsColor.TabIndex = 2
        Me.lbPrinterSettingsColor.Text = "Farbdruck"
        Me.lbPrinterSettingsColor.TextOnlyEditable = False
        '
        'lbPrinterSettingsDublex
        '
        Me.lbPrinterSettingsDublex.Editable = False
        Me.lbPrinterSettingsDublex.FitToGrid = False
        Me.lbPrinterSettingsDublex.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterSettingsDublex.FixLanguage = False
        Me.lbPrinterSettingsDublex.Glass = False
        Me.lbPrinterSettingsDublex.Heading = False
        Me.lbPrinterSettingsDublex.HelpKeyword = Nothing
        Me.lbPrinterSettingsDublex.HelpNamespace = Nothing
        Me.lbPrinterSettingsDublex.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterSettingsDublex.HelpString = Nothing
        Me.lbPrinterSettingsDublex.Location = New System.Drawing.Point(6, 28)
        Me.lbPrinterSettingsDublex.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterSettingsDublex.Mark = False
        Me.lbPrinterSettingsDublex.Name = "lbPrinterSettingsDublex"
        Me.lbPrinterSettingsDublex.ReducedEditable = False
        Me.lbPrinterSettingsDublex.ShowHelp = False
        Me.lbPrinterSettingsDublex.Size = New System.Drawing.Size(118, 18)
        Me.lbPrinterSettingsDublex.TabIndex = 0
        Me.lbPrinterSettingsDublex.Text = "Beidseitiger Druck"
        Me.lbPrinterSettingsDublex.TextOnlyEditable = False
        '
        'frPrintOptions
        '
        Me.frPrintOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrintOptions.Controls.Add(Me.panPrinterColor)
        Me.frPrintOptions.Controls.Add(Me.panPrinterDublex)
        Me.frPrintOptions.Controls.Add(Me.coPrinterPaperSource)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterPaperSource)
        Me.frPrintOptions.Controls.Add(Me.coPrinterResolutions)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterResolutions)
        Me.frPrintOptions.Controls.Add(Me.coPrinterPaperSizes)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterPaperSizes)
        Me.frPrintOptions.Controls.Add(Me.dfPrinterMaxCopies)
        Me.frPrintOptions.Controls.Add(Me.lbMaxCopies)
        Me.frPrintOptions.Controls.Add(Me.dfPrinterLandscapeAngle)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterLandscapeAngle)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterColor)
        Me.frPrintOptions.Controls.Add(Me.lbPrinterDublex)
        Me.frPrintOptions.Editable = False
        Me.frPrintOptions.FitToGrid = False
        Me.frPrintOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrintOptions.FixLanguage = False
        Me.frPrintOptions.Glass = False
        Me.frPrintOptions.Location = New System.Drawing.Point(7, 213)
        Me.frPrintOptions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrintOptions.Mark = False
        Me.frPrintOptions.Name = "frPrintOptions"
        Me.frPrintOptions.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrintOptions.ReducedEditable = False
        Me.frPrintOptions.Root = False
        Me.frPrintOptions.Size = New System.Drawing.Size(980, 115)
        Me.frPrintOptions.TabIndex = 2
        Me.frPrintOptions.TabStop = False
        Me.frPrintOptions.Text = "Eigenschaften"
        Me.frPrintOptions.TextOnlyEditable = False
        Me.frPrintOptions.TranslateDeleteQuestion = ""
        '
        'panPrinterColor
        '
        Me.panPrinterColor.Controls.Add(Me.rbPrinterColorNo)
        Me.panPrinterColor.Controls.Add(Me.rbPrinterColorYes)
        Me.panPrinterColor.Location = New System.Drawing.Point(343, 25)
        Me.panPrinterColor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panPrinterColor.Name = "panPrinterColor"
        Me.panPrinterColor.Size = New System.Drawing.Size(122, 32)
        Me.panPrinterColor.TabIndex = 3
        '
        'rbPrinterColorNo
        '
        Me.rbPrinterColorNo.AutoCheck = False
        Me.rbPrinterColorNo.AutoSize = True
        Me.rbPrinterColorNo.Checked = True
        Me.rbPrinterColorNo.Code = Nothing
        Me.rbPrinterColorNo.Editable = False
        Me.rbPrinterColorNo.FitToGrid = False
        Me.rbPrinterColorNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterColorNo.FixLanguage = False
        Me.rbPrinterColorNo.Glass = False
        Me.rbPrinterColorNo.GroupName = Nothing
        Me.rbPrinterColorNo.HelpKeyword = Nothing
        Me.rbPrinterColorNo.HelpNamespace = Nothing
        Me.rbPrinterColorNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterColorNo.HelpString = Nothing
        Me.rbPrinterColorNo.Location = New System.Drawing.Point(64, 6)
        Me.rbPrinterColorNo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterColorNo.Mark = False
        Me.rbPrinterColorNo.Name = "rbPrinterColorNo"
        Me.rbPrinterColorNo.OldName = ""
        Me.rbPrinterColorNo.ReducedEditable = False
        Me.rbPrinterColorNo.ShowHelp = False
        Me.rbPrinterColorNo.Size = New System.Drawing.Size(48, 19)
        Me.rbPrinterColorNo.TabIndex = 1
        Me.rbPrinterColorNo.TabStop = True
        Me.rbPrinterColorNo.Text = "nein"
        Me.rbPrinterColorNo.TextOnlyEditable = False
        Me.rbPrinterColorNo.ToolTipText = ""
        Me.rbPrinterColorNo.UseVisualStyleBackColor = True
        Me.rbPrinterColorNo.Valence = 0
        '
        'rbPrinterColorYes
        '
        Me.rbPrinterColorYes.AutoCheck = False
        Me.rbPrinterColorYes.AutoSize = True
        Me.rbPrinterColorYes.Code = Nothing
        Me.rbPrinterColorYes.Editable = False
        Me.rbPrinterColorYes.FitToGrid = False
        Me.rbPrinterColorYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterColorYes.FixLanguage = False
        Me.rbPrinterColorYes.Glass = False
        Me.rbPrinterColorYes.GroupName = Nothing
        Me.rbPrinterColorYes.HelpKeyword = Nothing
        Me.rbPrinterColorYes.HelpNamespace = Nothing
        Me.rbPrinterColorYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterColorYes.HelpString = Nothing
        Me.rbPrinterColorYes.Location = New System.Drawing.Point(6, 6)
        Me.rbPrinterColorYes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterColorYes.Mark = False
        Me.rbPrinterColorYes.Name = "rbPrinterColorYes"
        Me.rbPrinterColorYes.OldName = ""
        Me.rbPrinterColorYes.ReducedEditable = False
        Me.rbPrinterColorYes.ShowHelp = False
        Me.rbPrinterColorYes.Size = New System.Drawing.Size(34, 19)
        Me.rbPrinterColorYes.TabIndex = 0
        Me.rbPrinterColorYes.TabStop = True
        Me.rbPrinterColorYes.Text = "ja"
        Me.rbPrinterColorYes.TextOnlyEditable = False
        Me.rbPrinterColorYes.ToolTipText = ""
        Me.rbPrinterColorYes.UseVisualStyleBackColor = True
        Me.rbPrinterColorYes.Valence = 0
        '
        'panPrinterDublex
        '
        Me.panPrinterDublex.Controls.Add(Me.rbPrinterDublexNo)
        Me.panPrinterDublex.Controls.Add(Me.rbPrinterDublexYes)
        Me.panPrinterDublex.Location = New System.Drawing.Point(126, 25)
        Me.panPrinterDublex.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panPrinterDublex.Name = "panPrinterDublex"
        Me.panPrinterDublex.Size = New System.Drawing.Size(122, 32)
        Me.panPrinterDublex.TabIndex = 1
        '
        'rbPrinterDublexNo
        '
        Me.rbPrinterDublexNo.AutoCheck = False
        Me.rbPrinterDublexNo.AutoSize = True
        Me.rbPrinterDublexNo.Checked = True
        Me.rbPrinterDublexNo.Code = Nothing
        Me.rbPrinterDublexNo.Editable = False
        Me.rbPrinterDublexNo.FitToGrid = False
        Me.rbPrinterDublexNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterDublexNo.FixLanguage = False
        Me.rbPrinterDublexNo.Glass = False
        Me.rbPrinterDublexNo.GroupName = Nothing
        Me.rbPrinterDublexNo.HelpKeyword = Nothing
        Me.rbPrinterDublexNo.HelpNamespace = Nothing
        Me.rbPrinterDublexNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterDublexNo.HelpString = Nothing
        Me.rbPrinterDublexNo.Location = New System.Drawing.Point(64, 6)
        Me.rbPrinterDublexNo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterDublexNo.Mark = False
        Me.rbPrinterDublexNo.Name = "rbPrinterDublexNo"
        Me.rbPrinterDublexNo.OldName = ""
        Me.rbPrinterDublexNo.ReducedEditable = False
        Me.rbPrinterDublexNo.ShowHelp = False
        Me.rbPrinterDublexNo.Size = New System.Drawing.Size(48, 19)
        Me.rbPrinterDublexNo.TabIndex = 1
        Me.rbPrinterDublexNo.TabStop = True
        Me.rbPrinterDublexNo.Text = "nein"
        Me.rbPrinterDublexNo.TextOnlyEditable = False
        Me.rbPrinterDublexNo.ToolTipText = ""
        Me.rbPrinterDublexNo.UseVisualStyleBackColor = True
        Me.rbPrinterDublexNo.Valence = 0
        '
        'rbPrinterDublexYes
        '
        Me.rbPrinterDublexYes.AutoCheck = False
        Me.rbPrinterDublexYes.AutoSize = True
        Me.rbPrinterDublexYes.Code = Nothing
        Me.rbPrinterDublexYes.Editable = False
        Me.rbPrinterDublexYes.FitToGrid = False
        Me.rbPrinterDublexYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterDublexYes.FixLanguage = False
        Me.rbPrinterDublexYes.Glass = False
        Me.rbPrinterDublexYes.GroupName = Nothing
        Me.rbPrinterDublexYes.HelpKeyword = Nothing
        Me.rbPrinterDublexYes.HelpNamespace = Nothing
        Me.rbPrinterDublexYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterDublexYes.HelpString = Nothing
        Me.rbPrinterDublexYes.Location = New System.Drawing.Point(6, 6)
        Me.rbPrinterDublexYes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterDublexYes.Mark = False
        Me.rbPrinterDublexYes.Name = "rbPrinterDublexYes"
        Me.rbPrinterDublexYes.OldName = ""
        Me.rbPrinterDublexYes.ReducedEditable = False
        Me.rbPrinterDublexYes.ShowHelp = False
        Me.rbPrinterDublexYes.Size = New System.Drawing.Size(34, 19)
        Me.rbPrinterDublexYes.TabIndex = 0
        Me.rbPrinterDublexYes.TabStop = True
        Me.rbPrinterDublexYes.Text = "ja"
        Me.rbPrinterDublexYes.TextOnlyEditable = False
        Me.rbPrinterDublexYes.ToolTipText = ""
        Me.rbPrinterDublexYes.UseVisualStyleBackColor = True
        Me.rbPrinterDublexYes.Valence = 0
        '
        'coPrinterPaperSource
        '
        Me.coPrinterPaperSource.AutoCompleteInList = False
        Me.coPrinterPaperSource.BackColor = System.Drawing.SystemColors.Window
        Me.coPrinterPaperSource.Code = Nothing
        Me.coPrinterPaperSource.DropDownListAlternativeDrawMode = False
        Me.coPrinterPaperSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinterPaperSource.Editable = False
        Me.coPrinterPaperSource.FitToGrid = False
        Me.coPrinterPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinterPaperSource.FixLanguage = False
        Me.coPrinterPaperSource.HelpKeyword = Nothing
        Me.coPrinterPaperSource.HelpNamespace = Nothing
        Me.coPrinterPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinterPaperSource.HelpString = Nothing
        Me.coPrinterPaperSource.LanguageBox = False
        Me.coPrinterPaperSource.Location = New System.Drawing.Point(761, 75)
        Me.coPrinterPaperSource.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coPrinterPaperSource.Mark = False
        Me.coPrinterPaperSource.Name = "coPrinterPaperSource"
        Me.coPrinterPaperSource.NoTextSearchPatch = False
        Me.coPrinterPaperSource.OldName = ""
        Me.coPrinterPaperSource.PrimaryKey = False
        Me.coPrinterPaperSource.PrimaryKeyIndex = 0
        Me.coPrinterPaperSource.PrimayKeyList = False
        Me.coPrinterPaperSource.PrimayKeyListEmptyEntry = False
        Me.coPrinterPaperSource.ReadOnly = False
        Me.coPrinterPaperSource.ReducedEditable = False
        Me.coPrinterPaperSource.ShowHelp = False
        Me.coPrinterPaperSource.Size = New System.Drawing.Size(210, 23)
        Me.coPrinterPaperSource.SqlStatement = Nothing
        Me.coPrinterPaperSource.TabIndex = 13
        Me.coPrinterPaperSource.TextOnlyEditable = False
        Me.coPrinterPaperSource.ToolTipText = ""
        '
        'lbPrinterPaperSource
        '
        Me.lbPrinterPaperSource.Editable = False
        Me.lbPrinterPaperSource.FitToGrid = False
        Me.lbPrinterPaperSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterPaperSource.FixLanguage = False
        Me.lbPrinterPaperSource.Glass = False
        Me.lbPrinterPaperSource.Heading = False
        Me.lbPrinterPaperSource.HelpKeyword = Nothing
        Me.lbPrinterPaperSource.HelpNamespace = Nothing
        Me.lbPrinterPaperSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterPaperSource.HelpString = Nothing
        Me.lbPrinterPaperSource.Location = New System.Drawing.Point(645, 77)
        Me.lbPrinterPaperSource.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterPaperSource.Mark = False
        Me.lbPrinterPaperSource.Name = "lbPrinterPaperSource"
        Me.lbPrinterPaperSource.ReducedEditable = False
        Me.lbPrinterPaperSource.ShowHelp = False
        Me.lbPrinterPaperSource.Size = New System.Drawing.Size(108, 18)
        Me.lbPrinterPaperSource.TabIndex = 12
        Me.lbPrinterPaperSource.Text = "Papiereinzüge"
        Me.lbPrinterPaperSource.TextOnlyEditable = False
        '
        'coPrinterResolutions
        '
        Me.coPrinterResolutions.AutoCompleteInList = False
        Me.coPrinterResolutions.BackColor = System.Drawing.SystemColors.Window
        Me.coPrinterResolutions.Code = Nothing
        Me.coPrinterResolutions.DropDownListAlternativeDrawMode = False
        Me.coPrinterResolutions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinterResolutions.Editable = False
        Me.coPrinterResolutions.FitToGrid = False
        Me.coPrinterResolutions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinterResolutions.FixLanguage = False
        Me.coPrinterResolutions.HelpKeyword = Nothing
        Me.coPrinterResolutions.HelpNamespace = Nothing
        Me.coPrinterResolutions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinterResolutions.HelpString = Nothing
        Me.coPrinterResolutions.LanguageBox = False
        Me.coPrinterResolutions.Location = New System.Drawing.Point(458, 75)
        Me.coPrinterResolutions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coPrinterResolutions.Mark = False
        Me.coPrinterResolutions.Name = "coPrinterResolutions"
        Me.coPrinterResolutions.NoTextSearchPatch = False
        Me.coPrinterResolutions.OldName = ""
        Me.coPrinterResolutions.PrimaryKey = False
        Me.coPrinterResolutions.PrimaryKeyIndex = 0
        Me.coPrinterResolutions.PrimayKeyList = False
        Me.coPrinterResolutions.PrimayKeyListEmptyEntry = False
        Me.coPrinterResolutions.ReadOnly = False
        Me.coPrinterResolutions.ReducedEditable = False
        Me.coPrinterResolutions.ShowHelp = False
        Me.coPrinterResolutions.Size = New System.Drawing.Size(152, 23)
        Me.coPrinterResolutions.SqlStatement = Nothing
        Me.coPrinterResolutions.TabIndex = 11
        Me.coPrinterResolutions.TextOnlyEditable = False
        Me.coPrinterResolutions.ToolTipText = ""
        '
        'lbPrinterResolutions
        '
        Me.lbPrinterResolutions.Editable = False
        Me.lbPrinterResolutions.FitToGrid = False
        Me.lbPrinterResolutions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrinterResolutions.FixLanguage = False
        Me.lbPrinterResolutions.Glass = False
        Me.lbPrinterResolutions.Heading = False
        Me.lbPrinterResolutions.HelpKeyword = Nothing
        Me.lbPrinterResolutions.HelpNamespace = Nothing
        Me.lbPrinterResolutions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrinterResolutions.HelpString = Nothing
        Me.lbPrinterResolutions.Location = New System.Drawing.Point(334, 77)
        Me.lbPrinterResolutions.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrinterResolutions.Mark = False
        Me.lbPrinterResolutions.Name = "lbPrinterResolutions"
        Me.lbPrinterResolutions.ReducedEditable = False
        Me.lbPrinterResolutions.ShowHelp = False
        Me.lbPrinterResolutions.Size = New System.Drawing.Size(108, 18)
        Me.lbPrinterResolutions.TabIndex = 10
        Me.lbPrinterResolutions.Text = "Auflösungen"
        Me.lbPrinterResolutions.TextOnlyEditable = False
        '
        'coPrinterPaperSizes
        '
        Me.coPrinterPaperSizes.AutoCompleteInList = False
        Me.coPrinterPaperSizes.BackColor = System.Drawing.SystemColors.Window
        Me.coPrinterPaperSizes.Code = Nothing
        Me.coPrinterPaperSizes.DropDownListAlternativeDrawMode = False
        Me.coPrinterPaperSizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coPrinterPaperSizes.Editable = False
        Me.coPrinterPaperSizes.FitToGrid = False
        Me.coPrinterPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPrinterPaperSizes.FixLanguage = False
        Me.coPrinterPaperSizes.HelpKeyword = Nothing
        Me.coPrinterPaperSizes.HelpNamespace = Nothing
        Me.coPrinterPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPrinterPaperSizes.HelpString = Nothing
        Me.coPrinterPaperSizes.LanguageBox = False
        Me.coPrinterPaperSizes.Location = New System.Drawing.Point(154, 75)
        Me.coPrinterPaperSizes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coPrinterPaperSizes.Mark = False
        Me.coPrinterPaperSizes.Name = "coPrinterPaperSizes"
        Me.coPrinterPaperSizes.NoTextSearchPatch = False
        Me.coPrinterPaperSizes.OldName = ""
        Me.coPrinterPaperSizes.PrimaryKey = False
        Me.coPrinterPaperSizes.PrimaryKeyIndex = 0
        Me.coPrinterPaperSizes.PrimayKeyList = False
        Me.coPrinterPaperSizes.PrimayKeyListEmptyEntry = False
        Me.coPrinterPaperSizes.ReadOnly = False
        Me.coPrinterPaperSizes.ReducedEditable = False
        Me.coPrinterPaperSizes.ShowHelp = False
        Me.coPrinterPaperSizes.Size = New System.Drawing.Size(152, 23)
        Me.coPrinterPaperSizes.SqlStatement = Nothing
        Me.coPrinterPaperSizes.TabIndex = 9
        Me.coPrinterPaperSizes.TextOnlyEditable = False
        Me.coPrinterPaperSizes.ToolTipText = ""
    End Sub

End Class
