Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.lbSettings.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSettings.Mark = False
        Me.lbSettings.Name = "lbSettings"
        Me.lbSettings.ReducedEditable = False
        Me.lbSettings.ShowHelp = False
        Me.lbSettings.Size = New System.Drawing.Size(141, 18)
        Me.lbSettings.TabIndex = 12
        Me.lbSettings.Text = "Verfügbare Auflösungen"
        Me.lbSettings.TextOnlyEditable = False
        '
        'dfMaxRefresh
        '
        Me.dfMaxRefresh.AcceptsTab = True
        Me.dfMaxRefresh.AutoTime = False
        Me.dfMaxRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.dfMaxRefresh.Code = Nothing
        Me.dfMaxRefresh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMaxRefresh.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfMaxRefresh.Editable = False
        Me.dfMaxRefresh.ErrorProvider = True
        Me.dfMaxRefresh.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfMaxRefresh.FitToGrid = False
        Me.dfMaxRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMaxRefresh.FixLanguage = False
        Me.dfMaxRefresh.Format = ""
        Me.dfMaxRefresh.HelpKeyword = Nothing
        Me.dfMaxRefresh.HelpNamespace = Nothing
        Me.dfMaxRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMaxRefresh.HelpString = Nothing
        Me.dfMaxRefresh.Location = New System.Drawing.Point(650, 208)
        Me.dfMaxRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMaxRefresh.Mark = False
        Me.dfMaxRefresh.Mask = ""
        Me.dfMaxRefresh.MaxValue = 0R
        Me.dfMaxRefresh.MinValue = 0R
        Me.dfMaxRefresh.Name = "dfMaxRefresh"
        Me.dfMaxRefresh.OldName = ""
        Me.dfMaxRefresh.PrimaryKey = False
        Me.dfMaxRefresh.PrimaryKeyIndex = 0
        Me.dfMaxRefresh.ReadOnly = True
        Me.dfMaxRefresh.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMaxRefresh.ReadOnlyField = True
        Me.dfMaxRefresh.ReducedEditable = False
        Me.dfMaxRefresh.ShowHelp = False
        Me.dfMaxRefresh.Size = New System.Drawing.Size(322, 23)
        Me.dfMaxRefresh.SubMask = ""
        Me.dfMaxRefresh.TabIndex = 27
        Me.dfMaxRefresh.TabStop = False
        Me.dfMaxRefresh.TextOnlyEditable = False
        Me.dfMaxRefresh.ToolTipText = ""
        Me.dfMaxRefresh.Valence = 0
        Me.dfMaxRefresh.Value = ""
        '
        'lbMaxRefresh
        '
        Me.lbMaxRefresh.Editable = False
        Me.lbMaxRefresh.FitToGrid = False
        Me.lbMaxRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxRefresh.FixLanguage = False
        Me.lbMaxRefresh.Glass = False
        Me.lbMaxRefresh.Heading = False
        Me.lbMaxRefresh.HelpKeyword = Nothing
        Me.lbMaxRefresh.HelpNamespace = Nothing
        Me.lbMaxRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxRefresh.HelpString = Nothing
        Me.lbMaxRefresh.Location = New System.Drawing.Point(499, 211)
        Me.lbMaxRefresh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMaxRefresh.Mark = False
        Me.lbMaxRefresh.Name = "lbMaxRefresh"
        Me.lbMaxRefresh.ReducedEditable = False
        Me.lbMaxRefresh.ShowHelp = False
        Me.lbMaxRefresh.Size = New System.Drawing.Size(144, 18)
        Me.lbMaxRefresh.TabIndex = 26
        Me.lbMaxRefresh.Text = "Max. Aktualisierungsrate"
        Me.lbMaxRefresh.TextOnlyEditable = False
        '
        'dfMinRefresh
        '
        Me.dfMinRefresh.AcceptsTab = True
        Me.dfMinRefresh.AutoTime = False
        Me.dfMinRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.dfMinRefresh.Code = Nothing
        Me.dfMinRefresh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMinRefresh.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfMinRefresh.Editable = False
        Me.dfMinRefresh.ErrorProvider = True
        Me.dfMinRefresh.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfMinRefresh.FitToGrid = False
        Me.dfMinRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMinRefresh.FixLanguage = False
        Me.dfMinRefresh.Format = ""
        Me.dfMinRefresh.HelpKeyword = Nothing
        Me.dfMinRefresh.HelpNamespace = Nothing
        Me.dfMinRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMinRefresh.HelpString = Nothing
        Me.dfMinRefresh.Location = New System.Drawing.Point(650, 178)
        Me.dfMinRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMinRefresh.Mark = False
        Me.dfMinRefresh.Mask = ""
        Me.dfMinRefresh.MaxValue = 0R
        Me.dfMinRefresh.MinValue = 0R
        Me.dfMinRefresh.Name = "dfMinRefresh"
        Me.dfMinRefresh.OldName = ""
        Me.dfMinRefresh.PrimaryKey = False
        Me.dfMinRefresh.PrimaryKeyIndex = 0
        Me.dfMinRefresh.ReadOnly = True
        Me.dfMinRefresh.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMinRefresh.ReadOnlyField = True
        Me.dfMinRefresh.ReducedEditable = False
        Me.dfMinRefresh.ShowHelp = False
        Me.dfMinRefresh.Size = New System.Drawing.Size(322, 23)
        Me.dfMinRefresh.SubMask = ""
        Me.dfMinRefresh.TabIndex = 25
        Me.dfMinRefresh.TabStop = False
        Me.dfMinRefresh.TextOnlyEditable = False
        Me.dfMinRefresh.ToolTipText = ""
        Me.dfMinRefresh.Valence = 0
        Me.dfMinRefresh.Value = ""
        '
        'lbMinRefresh
        '
        Me.lbMinRefresh.Editable = False
        Me.lbMinRefresh.FitToGrid = False
        Me.lbMinRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMinRefresh.FixLanguage = False
        Me.lbMinRefresh.Glass = False
        Me.lbMinRefresh.Heading = False
        Me.lbMinRefresh.HelpKeyword = Nothing
        Me.lbMinRefresh.HelpNamespace = Nothing
        Me.lbMinRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMinRefresh.HelpString = Nothing
        Me.lbMinRefresh.Location = New System.Drawing.Point(499, 181)
        Me.lbMinRefresh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMinRefresh.Mark = False
        Me.lbMinRefresh.Name = "lbMinRefresh"
        Me.lbMinRefresh.ReducedEditable = False
        Me.lbMinRefresh.ShowHelp = False
        Me.lbMinRefresh.Size = New System.Drawing.Size(144, 18)
        Me.lbMinRefresh.TabIndex = 24
        Me.lbMinRefresh.Text = "Min. Aktualisierungsrate"
        Me.lbMinRefresh.TextOnlyEditable = False
        '
        'dfCurrentRefresh
        '
        Me.dfCurrentRefresh.AutoTime = False
        Me.dfCurrentRefresh.BackColor = System.Drawing.SystemColors.Control
        Me.dfCurrentRefresh.Code = Nothing
        Me.dfCurrentRefresh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCurrentRefresh.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfCurrentRefresh.Editable = False
        Me.dfCurrentRefresh.ErrorProvider = True
        Me.dfCurrentRefresh.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfCurrentRefresh.FitToGrid = False
        Me.dfCurrentRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCurrentRefresh.FixLanguage = False
        Me.dfCurrentRefresh.Format = ""
        Me.dfCurrentRefresh.HelpKeyword = Nothing
        Me.dfCurrentRefresh.HelpNamespace = Nothing
        Me.dfCurrentRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCurrentRefresh.HelpString = Nothing
        Me.dfCurrentRefresh.Location = New System.Drawing.Point(650, 148)
        Me.dfCurrentRefresh.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCurrentRefresh.Mark = False
        Me.dfCurrentRefresh.Mask = ""
        Me.dfCurrentRefresh.MaxValue = 0R
        Me.dfCurrentRefresh.MinValue = 0R
        Me.dfCurrentRefresh.Name = "dfCurrentRefresh"
        Me.dfCurrentRefresh.OldName = ""
        Me.dfCurrentRefresh.PrimaryKey = False
        Me.dfCurrentRefresh.PrimaryKeyIndex = 0
        Me.dfCurrentRefresh.ReadOnly = True
        Me.dfCurrentRefresh.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCurrentRefresh.ReadOnlyField = True
        Me.dfCurrentRefresh.ReducedEditable = False
        Me.dfCurrentRefresh.ShowHelp = False
        Me.dfCurrentRefresh.Size = New System.Drawing.Size(322, 23)
        Me.dfCurrentRefresh.SubMask = ""
        Me.dfCurrentRefresh.TabIndex = 23
        Me.dfCurrentRefresh.TabStop = False
        Me.dfCurrentRefresh.TextOnlyEditable = False
        Me.dfCurrentRefresh.ToolTipText = ""
        Me.dfCurrentRefresh.Valence = 0
        Me.dfCurrentRefresh.Value = ""
        '
        'lbCurrentRefresh
        '
        Me.lbCurrentRefresh.Editable = False
        Me.lbCurrentRefresh.FitToGrid = False
        Me.lbCurrentRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCurrentRefresh.FixLanguage = False
        Me.lbCurrentRefresh.Glass = False
        Me.lbCurrentRefresh.Heading = False
        Me.lbCurrentRefresh.HelpKeyword = Nothing
        Me.lbCurrentRefresh.HelpNamespace = Nothing
        Me.lbCurrentRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCurrentRefresh.HelpString = Nothing
        Me.lbCurrentRefresh.Location = New System.Drawing.Point(499, 151)
        Me.lbCurrentRefresh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCurrentRefresh.Mark = False
        Me.lbCurrentRefresh.Name = "lbCurrentRefresh"
        Me.lbCurrentRefresh.ReducedEditable = False
        Me.lbCurrentRefresh.ShowHelp = False
        Me.lbCurrentRefresh.Size = New System.Drawing.Size(144, 18)
        Me.lbCurrentRefresh.TabIndex = 22
        Me.lbCurrentRefresh.Text = "Aktualisierungsrate"
        Me.lbCurrentRefresh.TextOnlyEditable = False
        '
        'coName
        '
        Me.coName.AutoCompleteInList = False
        Me.coName.BackColor = System.Drawing.SystemColors.Window
        Me.coName.Code = Nothing
        Me.coName.DropDownListAlternativeDrawMode = False
        Me.coName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coName.Editable = False
        Me.coName.FitToGrid = False
        Me.coName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coName.FixLanguage = False
        Me.coName.HelpKeyword = Nothing
        Me.coName.HelpNamespace = Nothing
        Me.coName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coName.HelpString = Nothing
        Me.coName.LanguageBox = False
        Me.coName.Location = New System.Drawing.Point(155, 27)
        Me.coName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coName.Mark = False
        Me.coName.Name = "coName"
        Me.coName.NoTextSearchPatch = False
        Me.coName.OldName = ""
        Me.coName.PrimaryKey = False
        Me.coName.PrimaryKeyIndex = 0
        Me.coName.PrimayKeyList = False
        Me.coName.PrimayKeyListEmptyEntry = False
        Me.coName.ReadOnly = False
        Me.coName.ReducedEditable = False
        Me.coName.ShowHelp = False
        Me.coName.Size = New System.Drawing.Size(322, 23)
        Me.coName.SqlStatement = Nothing
        Me.coName.TabIndex = 1
        Me.coName.TextOnlyEditable = False
        Me.coName.ToolTipText = ""
        '
        'dfAdapterDACType1
        '
        Me.dfAdapterDACType1.AutoTime = False
        Me.dfAdapterDACType1.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdapterDACType1.Code = Nothing
        Me.dfAdapterDACType1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdapterDACType1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfAdapterDACType1.Editable = False
        Me.dfAdapterDACType1.ErrorProvider = True
        Me.dfAdapterDACType1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfAdapterDACType1.FitToGrid = False
        Me.dfAdapterDACType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdapterDACType1.FixLanguage = False
        Me.dfAdapterDACType1.Format = ""
        Me.dfAdapterDACType1.HelpKeyword = Nothing
        Me.dfAdapterDACType1.HelpNamespace = Nothing
        Me.dfAdapterDACType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdapterDACType1.HelpString = Nothing
        Me.dfAdapterDACType1.Location = New System.Drawing.Point(650, 88)
        Me.dfAdapterDACType1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdapterDACType1.Mark = False
        Me.dfAdapterDACType1.Mask = ""
        Me.dfAdapterDACType1.MaxValue = 0R
        Me.dfAdapterDACType1.MinValue = 0R
        Me.dfAdapterDACType1.Name = "dfAdapterDACType1"
        Me.dfAdapterDACType1.OldName = ""
        Me.dfAdapterDACType1.PrimaryKey = False
        Me.dfAdapterDACType1.PrimaryKeyIndex = 0
        Me.dfAdapterDACType1.ReadOnly = True
        Me.dfAdapterDACType1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdapterDACType1.ReadOnlyField = True
        Me.dfAdapterDACType1.ReducedEditable = False
        Me.dfAdapterDACType1.ShowHelp = False
        Me.dfAdapterDACType1.Size = New System.Drawing.Size(322, 23)
        Me.dfAdapterDACType1.SubMask = ""
        Me.dfAdapterDACType1.TabIndex = 19
        Me.dfAdapterDACType1.TabStop = False
        Me.dfAdapterDACType1.TextOnlyEditable = False
        Me.dfAdapterDACType1.ToolTipText = ""
        Me.dfAdapterDACType1.Valence = 0
        Me.dfAdapterDACType1.Value = ""
        '
        'lbAdapterDACType1
        '
        Me.lbAdapterDACType1.Editable = False
        Me.lbAdapterDACType1.FitToGrid = False
        Me.lbAdapterDACType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdapterDACType1.FixLanguage = False
        Me.lbAdapterDACType1.Glass = False
        Me.lbAdapterDACType1.Heading = False
        Me.lbAdapterDACType1.HelpKeyword = Nothing
        Me.lbAdapterDACType1.HelpNamespace = Nothing
        Me.lbAdapterDACType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdapterDACType1.HelpString = Nothing
        Me.lbAdapterDACType1.Location = New System.Drawing.Point(499, 91)
        Me.lbAdapterDACType1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAdapterDACType1.Mark = False
        Me.lbAdapterDACType1.Name = "lbAdapterDACType1"
        Me.lbAdapterDACType1.ReducedEditable = False
        Me.lbAdapterDACType1.ShowHelp = False
        Me.lbAdapterDACType1.Size = New System.Drawing.Size(144, 18)
        Me.lbAdapterDACType1.TabIndex = 18
        Me.lbAdapterDACType1.Text = "RAM DAC"
        Me.lbAdapterDACType1.TextOnlyEditable = False
        '
        'dfVideoProcessor1
        '
        Me.dfVideoProcessor1.AutoTime = False
        Me.dfVideoProcessor1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoProcessor1.Code = Nothing
        Me.dfVideoProcessor1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoProcessor1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfVideoProcessor1.Editable = False
        Me.dfVideoProcessor1.ErrorProvider = True
        Me.dfVideoProcessor1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfVideoProcessor1.FitToGrid = False
        Me.dfVideoProcessor1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoProcessor1.FixLanguage = False
        Me.dfVideoProcessor1.Format = ""
        Me.dfVideoProcessor1.HelpKeyword = Nothing
        Me.dfVideoProcessor1.HelpNamespace = Nothing
        Me.dfVideoProcessor1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoProcessor1.HelpString = Nothing
        Me.dfVideoProcessor1.Location = New System.Drawing.Point(155, 89)
        Me.dfVideoProcessor1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVideoProcessor1.Mark = False
        Me.dfVideoProcessor1.Mask = ""
        Me.dfVideoProcessor1.MaxValue = 0R
        Me.dfVideoProcessor1.MinValue = 0R
        Me.dfVideoProcessor1.Name = "dfVideoProcessor1"
        Me.dfVideoProcessor1.OldName = ""
        Me.dfVideoProcessor1.PrimaryKey = False
        Me.dfVideoProcessor1.PrimaryKeyIndex = 0
        Me.dfVideoProcessor1.ReadOnly = True
        Me.dfVideoProcessor1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVideoProcessor1.ReadOnlyField = True
        Me.dfVideoProcessor1.ReducedEditable = False
        Me.dfVideoProcessor1.ShowHelp = False
        Me.dfVideoProcessor1.Size = New System.Drawing.Size(322, 23)
        Me.dfVideoProcessor1.SubMask = ""
        Me.dfVideoProcessor1.TabIndex = 5
        Me.dfVideoProcessor1.TabStop = False
        Me.dfVideoProcessor1.TextOnlyEditable = False
        Me.dfVideoProcessor1.ToolTipText = ""
        Me.dfVideoProcessor1.Valence = 0
        Me.dfVideoProcessor1.Value = ""
        '
        'lbVideoProcessor1
        '
        Me.lbVideoProcessor1.Editable = False
        Me.lbVideoProcessor1.FitToGrid = False
        Me.lbVideoProcessor1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoProcessor1.FixLanguage = False
        Me.lbVideoProcessor1.Glass = False
        Me.lbVideoProcessor1.Heading = False
        Me.lbVideoProcessor1.HelpKeyword = Nothing
        Me.lbVideoProcessor1.HelpNamespace = Nothing
        Me.lbVideoProcessor1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoProcessor1.HelpString = Nothing
        Me.lbVideoProcessor1.Location = New System.Drawing.Point(7, 92)
        Me.lbVideoProcessor1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVideoProcessor1.Mark = False
        Me.lbVideoProcessor1.Name = "lbVideoProcessor1"
        Me.lbVideoProcessor1.ReducedEditable = False
        Me.lbVideoProcessor1.ShowHelp = False
        Me.lbVideoProcessor1.Size = New System.Drawing.Size(141, 18)
        Me.lbVideoProcessor1.TabIndex = 4
        Me.lbVideoProcessor1.Text = "Video-Prozessor"
        Me.lbVideoProcessor1.TextOnlyEditable = False
        '
        'dfVideoArchitecture1
        '
        Me.dfVideoArchitecture1.AcceptsTab = True
        Me.dfVideoArchitecture1.AutoTime = False
        Me.dfVideoArchitecture1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoArchitecture1.Code = Nothing
        Me.dfVideoArchitecture1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoArchitecture1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfVideoArchitecture1.Editable = False
        Me.dfVideoArchitecture1.ErrorProvider = True
        Me.dfVideoArchitecture1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfVideoArchitecture1.FitToGrid = False
        Me.dfVideoArchitecture1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoArchitecture1.FixLanguage = False
        Me.dfVideoArchitecture1.Format = ""
        Me.dfVideoArchitecture1.HelpKeyword = Nothing
        Me.dfVideoArchitecture1.HelpNamespace = Nothing
        Me.dfVideoArchitecture1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoArchitecture1.HelpString = Nothing
        Me.dfVideoArchitecture1.Location = New System.Drawing.Point(155, 149)
        Me.dfVideoArchitecture1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVideoArchitecture1.Mark = False
        Me.dfVideoArchitecture1.Mask = ""
        Me.dfVideoArchitecture1.MaxValue = 0R
        Me.dfVideoArchitecture1.MinValue = 0R
        Me.dfVideoArchitecture1.Name = "dfVideoArchitecture1"
        Me.dfVideoArchitecture1.OldName = ""
        Me.dfVideoArchitecture1.PrimaryKey = False
        Me.dfVideoArchitecture1.PrimaryKeyIndex = 0
        Me.dfVideoArchitecture1.ReadOnly = True
        Me.dfVideoArchitecture1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVideoArchitecture1.ReadOnlyField = True
        Me.dfVideoArchitecture1.ReducedEditable = False
        Me.dfVideoArchitecture1.ShowHelp = False
        Me.dfVideoArchitecture1.Size = New System.Drawing.Size(322, 23)
        Me.dfVideoArchitecture1.SubMask = ""
        Me.dfVideoArchitecture1.TabIndex = 9
        Me.dfVideoArchitecture1.TabStop = False
        Me.dfVideoArchitecture1.TextOnlyEditable = False
        Me.dfVideoArchitecture1.ToolTipText = ""
        Me.dfVideoArchitecture1.Valence = 0
        Me.dfVideoArchitecture1.Value = ""
        '
        'lbVideoArchitecture1
        '
        Me.lbVideoArchitecture1.Editable = False
        Me.lbVideoArchitecture1.FitToGrid = False
        Me.lbVideoArchitecture1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoArchitecture1.FixLanguage = False
        Me.lbVideoArchitecture1.Glass = False
        Me.lbVideoArchitecture1.Heading = False
        Me.lbVideoArchitecture1.HelpKeyword = Nothing
        Me.lbVideoArchitecture1.HelpNamespace = Nothing
        Me.lbVideoArchitecture1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoArchitecture1.HelpString = Nothing
        Me.lbVideoArchitecture1.Location = New System.Drawing.Point(7, 152)
        Me.lbVideoArchitecture1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVideoArchitecture1.Mark = False
        Me.lbVideoArchitecture1.Name = "lbVideoArchitecture1"
        Me.lbVideoArchitecture1.ReducedEditable = False
        Me.lbVideoArchitecture1.ShowHelp = False
        Me.lbVideoArchitecture1.Size = New System.Drawing.Size(141, 18)
        Me.lbVideoArchitecture1.TabIndex = 8
        Me.lbVideoArchitecture1.Text = "Video-Mode"
        Me.lbVideoArchitecture1.TextOnlyEditable = False
        '
        'dfVideoModeDescription1
        '
        Me.dfVideoModeDescription1.AutoTime = False
        Me.dfVideoModeDescription1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoModeDescription1.Code = Nothing
        Me.dfVideoModeDescription1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoModeDescription1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfVideoModeDescription1.Editable = False
        Me.dfVideoModeDescription1.ErrorProvider = True
        Me.dfVideoModeDescription1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfVideoModeDescription1.FitToGrid = False
        Me.dfVideoModeDescription1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoModeDescription1.FixLanguage = False
        Me.dfVideoModeDescription1.Format = ""
        Me.dfVideoModeDescription1.HelpKeyword = Nothing
        Me.dfVideoModeDescription1.HelpNamespace = Nothing
        Me.dfVideoModeDescription1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoModeDescription1.HelpString = Nothing
        Me.dfVideoModeDescription1.Location = New System.Drawing.Point(155, 178)
        Me.dfVideoModeDescription1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVideoModeDescription1.Mark = False
        Me.dfVideoModeDescription1.Mask = ""
        Me.dfVideoModeDescription1.MaxValue = 0R
        Me.dfVideoModeDescription1.MinValue = 0R
        Me.dfVideoModeDescription1.Name = "dfVideoModeDescription1"
        Me.dfVideoModeDescription1.OldName = ""
        Me.dfVideoModeDescription1.PrimaryKey = False
        Me.dfVideoModeDescription1.PrimaryKeyIndex = 0
        Me.dfVideoModeDescription1.ReadOnly = True
        Me.dfVideoModeDescription1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVideoModeDescription1.ReadOnlyField = True
        Me.dfVideoModeDescription1.ReducedEditable = False
        Me.dfVideoModeDescription1.ShowHelp = False
        Me.dfVideoModeDescription1.Size = New System.Drawing.Size(322, 23)
        Me.dfVideoModeDescription1.SubMask = ""
        Me.dfVideoModeDescription1.TabIndex = 11
        Me.dfVideoModeDescription1.TabStop = False
        Me.dfVideoModeDescription1.TextOnlyEditable = False
        Me.dfVideoModeDescription1.ToolTipText = ""
        Me.dfVideoModeDescription1.Valence = 0
        Me.dfVideoModeDescription1.Value = ""
        '
        'lbVideoModeDescription1
        '
        Me.lbVideoModeDescription1.Editable = False
        Me.lbVideoModeDescription1.FitToGrid = False
        Me.lbVideoModeDescription1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoModeDescription1.FixLanguage = False
        Me.lbVideoModeDescription1.Glass = False
        Me.lbVideoModeDescription1.Heading = False
        Me.lbVideoModeDescription1.HelpKeyword = Nothing
        Me.lbVideoModeDescription1.HelpNamespace = Nothing
        Me.lbVideoModeDescription1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoModeDescription1.HelpString = Nothing
        Me.lbVideoModeDescription1.Location = New System.Drawing.Point(7, 181)
        Me.lbVideoModeDescription1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVideoModeDescription1.Mark = False
        Me.lbVideoModeDescription1.Name = "lbVideoModeDescription1"
        Me.lbVideoModeDescription1.ReducedEditable = False
        Me.lbVideoModeDescription1.ShowHelp = False
        Me.lbVideoModeDescription1.Size = New System.Drawing.Size(141, 18)
        Me.lbVideoModeDescription1.TabIndex = 10
        Me.lbVideoModeDescription1.Text = "Aktuelle Auflösung"
        Me.lbVideoModeDescription1.TextOnlyEditable = False
        '
        'dfVideoMemoryType1
        '
        Me.dfVideoMemoryType1.AutoTime = False
        Me.dfVideoMemoryType1.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoMemoryType1.Code = Nothing
        Me.dfVideoMemoryType1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoMemoryType1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfVideoMemoryType1.Editable = False
        Me.dfVideoMemoryType1.ErrorProvider = True
        Me.dfVideoMemoryType1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfVideoMemoryType1.FitToGrid = False
        Me.dfVideoMemoryType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoMemoryType1.FixLanguage = False
        Me.dfVideoMemoryType1.Format = ""
        Me.dfVideoMemoryType1.HelpKeyword = Nothing
        Me.dfVideoMemoryType1.HelpNamespace = Nothing
        Me.dfVideoMemoryType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoMemoryType1.HelpString = Nothing
        Me.dfVideoMemoryType1.Location = New System.Drawing.Point(650, 118)
        Me.dfVideoMemoryType1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVideoMemoryType1.Mark = False
        Me.dfVideoMemoryType1.Mask = ""
        Me.dfVideoMemoryType1.MaxValue = 0R
        Me.dfVideoMemoryType1.MinValue = 0R
        Me.dfVideoMemoryType1.Name = "dfVideoMemoryType1"
        Me.dfVideoMemoryType1.OldName = ""
        Me.dfVideoMemoryType1.PrimaryKey = False
        Me.dfVideoMemoryType1.PrimaryKeyIndex = 0
        Me.dfVideoMemoryType1.ReadOnly = True
        Me.dfVideoMemoryType1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVideoMemoryType1.ReadOnlyField = True
        Me.dfVideoMemoryType1.ReducedEditable = False
        Me.dfVideoMemoryType1.ShowHelp = False
        Me.dfVideoMemoryType1.Size = New System.Drawing.Size(322, 23)
        Me.dfVideoMemoryType1.SubMask = ""
        Me.dfVideoMemoryType1.TabIndex = 21
        Me.dfVideoMemoryType1.TabStop = False
        Me.dfVideoMemoryType1.TextOnlyEditable = False
        Me.dfVideoMemoryType1.ToolTipText = ""
        Me.dfVideoMemoryType1.Valence = 0
        Me.dfVideoMemoryType1.Value = ""
        '
        'lbVideoMemoryType1
        '
        Me.lbVideoMemoryType1.Editable = False
        Me.lbVideoMemoryType1.FitToGrid = False
        Me.lbVideoMemoryType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoMemoryType1.FixLanguage = False
        Me.lbVideoMemoryType1.Glass = False
        Me.lbVideoMemoryType1.Heading = False
        Me.lbVideoMemoryType1.HelpKeyword = Nothing
        Me.lbVideoMemoryType1.HelpNamespace = Nothing
        Me.lbVideoMemoryType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoMemoryType1.HelpString = Nothing
        Me.lbVideoMemoryType1.Location = New System.Drawing.Point(499, 121)
        Me.lbVideoMemoryType1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVideoMemoryType1.Mark = False
        Me.lbVideoMemoryType1.Name = "lbVideoMemoryType1"
        Me.lbVideoMemoryType1.ReducedEditable = False
        Me.lbVideoMemoryType1.ShowHelp = False
        Me.lbVideoMemoryType1.Size = New System.Drawing.Size(144, 18)
        Me.lbVideoMemoryType1.TabIndex = 20
        Me.lbVideoMemoryType1.Text = "RAM-Type"
        Me.lbVideoMemoryType1.TextOnlyEditable = False
        '
        'dfAdapterRAM1
        '
        Me.dfAdapterRAM1.AutoTime = False
        Me.dfAdapterRAM1.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdapterRAM1.Code = Nothing
        Me.dfAdapterRAM1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdapterRAM1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfAdapterRAM1.Editable = False
        Me.dfAdapterRAM1.ErrorProvider = True
        Me.dfAdapterRAM1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfAdapterRAM1.FitToGrid = False
        Me.dfAdapterRAM1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdapterRAM1.FixLanguage = False
        Me.dfAdapterRAM1.Format = ""
        Me.dfAdapterRAM1.HelpKeyword = Nothing
        Me.dfAdapterRAM1.HelpNamespace = Nothing
        Me.dfAdapterRAM1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdapterRAM1.HelpString = Nothing
        Me.dfAdapterRAM1.Location = New System.Drawing.Point(155, 119)
        Me.dfAdapterRAM1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdapterRAM1.Mark = False
        Me.dfAdapterRAM1.Mask = ""
        Me.dfAdapterRAM1.MaxValue = 0R
        Me.dfAdapterRAM1.MinValue = 0R
        Me.dfAdapterRAM1.Name = "dfAdapterRAM1"
        Me.dfAdapterRAM1.OldName = ""
        Me.dfAdapterRAM1.PrimaryKey = False
        Me.dfAdapterRAM1.PrimaryKeyIndex = 0
        Me.dfAdapterRAM1.ReadOnly = True
        Me.dfAdapterRAM1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdapterRAM1.ReadOnlyField = True
        Me.dfAdapterRAM1.ReducedEditable = False
        Me.dfAdapterRAM1.ShowHelp = False
        Me.dfAdapterRAM1.Size = New System.Drawing.Size(322, 23)
        Me.dfAdapterRAM1.SubMask = ""
        Me.dfAdapterRAM1.TabIndex = 7
        Me.dfAdapterRAM1.TabStop = False
        Me.dfAdapterRAM1.TextOnlyEditable = False
        Me.dfAdapterRAM1.ToolTipText = ""
        Me.dfAdapterRAM1.Valence = 0
        Me.dfAdapterRAM1.Value = ""
        '
        'lbAdapterRAM1
        '
        Me.lbAdapterRAM1.Editable = False
        Me.lbAdapterRAM1.FitToGrid = False
        Me.lbAdapterRAM1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdapterRAM1.FixLanguage = False
        Me.lbAdapterRAM1.Glass = False
        Me.lbAdapterRAM1.Heading = False
        Me.lbAdapterRAM1.HelpKeyword = Nothing
        Me.lbAdapterRAM1.HelpNamespace = Nothing
        Me.lbAdapterRAM1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdapterRAM1.HelpString = Nothing
        Me.lbAdapterRAM1.Location = New System.Drawing.Point(7, 122)
        Me.lbAdapterRAM1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAdapterRAM1.Mark = False
        Me.lbAdapterRAM1.Name = "lbAdapterRAM1"
        Me.lbAdapterRAM1.ReducedEditable = False
        Me.lbAdapterRAM1.ShowHelp = False
        Me.lbAdapterRAM1.Size = New System.Drawing.Size(141, 18)
        Me.lbAdapterRAM1.TabIndex = 6
        Me.lbAdapterRAM1.Text = "Video-Speicher"
        Me.lbAdapterRAM1.TextOnlyEditable = False
        '
        'dfDriverDate1
        '
        Me.dfDriverDate1.AutoTime = False
        Me.dfDriverDate1.BackColor = System.Drawing.SystemColors.Control
        Me.dfDriverDate1.Code = Nothing
        Me.dfDriverDate1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDriverDate1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfDriverDate1.Editable = False
        Me.dfDriverDate1.ErrorProvider = True
        Me.dfDriverDate1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfDriverDate1.FitToGrid = False
        Me.dfDriverDate1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDriverDate1.FixLanguage = False
        Me.dfDriverDate1.Format = ""
        Me.dfDriverDate1.HelpKeyword = Nothing
        Me.dfDriverDate1.HelpNamespace = Nothing
        Me.dfDriverDate1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDriverDate1.HelpString = Nothing
        Me.dfDriverDate1.Location = New System.Drawing.Point(650, 58)
        Me.dfDriverDate1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDriverDate1.Mark = False
        Me.dfDriverDate1.Mask = ""
        Me.dfDriverDate1.MaxValue = 0R
        Me.dfDriverDate1.MinValue = 0R
        Me.dfDriverDate1.Name = "dfDriverDate1"
        Me.dfDriverDate1.OldName = ""
        Me.dfDriverDate1.PrimaryKey = False
        Me.dfDriverDate1.PrimaryKeyIndex = 0
        Me.dfDriverDate1.ReadOnly = True
        Me.dfDriverDate1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDriverDate1.ReadOnlyField = True
        Me.dfDriverDate1.ReducedEditable = False
        Me.dfDriverDate1.ShowHelp = False
        Me.dfDriverDate1.Size = New System.Drawing.Size(322, 23)
        Me.dfDriverDate1.SubMask = ""
        Me.dfDriverDate1.TabIndex = 17
        Me.dfDriverDate1.TabStop = False
        Me.dfDriverDate1.TextOnlyEditable = False
        Me.dfDriverDate1.ToolTipText = ""
        Me.dfDriverDate1.Valence = 0
        Me.dfDriverDate1.Value = ""
        '
        'lbDriverDate1
        '
        Me.lbDriverDate1.Editable = False
        Me.lbDriverDate1.FitToGrid = False
        Me.lbDriverDate1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDriverDate1.FixLanguage = False
        Me.lbDriverDate1.Glass = False
        Me.lbDriverDate1.Heading = False
        Me.lbDriverDate1.HelpKeyword = Nothing
        Me.lbDriverDate1.HelpNamespace = Nothing
        Me.lbDriverDate1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDriverDate1.HelpString = Nothing
        Me.lbDriverDate1.Location = New System.Drawing.Point(499, 61)
        Me.lbDriverDate1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDriverDate1.Mark = False
        Me.lbDriverDate1.Name = "lbDriverDate1"
        Me.lbDriverDate1.ReducedEditable = False
        Me.lbDriverDate1.ShowHelp = False
        Me.lbDriverDate1.Size = New System.Drawing.Size(144, 18)
        Me.lbDriverDate1.TabIndex = 16
        Me.lbDriverDate1.Text = "Treiber-Datum"
        Me.lbDriverDate1.TextOnlyEditable = False
        '
        'dfDriverVersion1
        '
        Me.dfDriverVersion1.AutoTime = False
        Me.dfDriverVersion1.BackColor = System.Drawing.SystemColors.Control
        Me.dfDriverVersion1.Code = Nothing
        Me.dfDriverVersion1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDriverVersion1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfDriverVersion1.Editable = False
        Me.dfDriverVersion1.ErrorProvider = True
        Me.dfDriverVersion1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfDriverVersion1.FitToGrid = False
        Me.dfDriverVersion1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDriverVersion1.FixLanguage = False
        Me.dfDriverVersion1.Format = ""
        Me.dfDriverVersion1.HelpKeyword = Nothing
        Me.dfDriverVersion1.HelpNamespace = Nothing
        Me.dfDriverVersion1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDriverVersion1.HelpString = Nothing
        Me.dfDriverVersion1.Location = New System.Drawing.Point(155, 59)
        Me.dfDriverVersion1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDriverVersion1.Mark = False
        Me.dfDriverVersion1.Mask = ""
        Me.dfDriverVersion1.MaxValue = 0R
        Me.dfDriverVersion1.MinValue = 0R
        Me.dfDriverVersion1.Name = "dfDriverVersion1"
        Me.dfDriverVersion1.OldName = ""
        Me.dfDriverVersion1.PrimaryKey = False
        Me.dfDriverVersion1.PrimaryKeyIndex = 0
        Me.dfDriverVersion1.ReadOnly = True
        Me.dfDriverVersion1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDriverVersion1.ReadOnlyField = True
        Me.dfDriverVersion1.ReducedEditable = False
        Me.dfDriverVersion1.ShowHelp = False
        Me.dfDriverVersion1.Size = New System.Drawing.Size(322, 23)
        Me.dfDriverVersion1.SubMask = ""
        Me.dfDriverVersion1.TabIndex = 3
        Me.dfDriverVersion1.TabStop = False
        Me.dfDriverVersion1.TextOnlyEditable = False
        Me.dfDriverVersion1.ToolTipText = ""
        Me.dfDriverVersion1.Valence = 0
        Me.dfDriverVersion1.Value = ""
        '
        'lbDriverVersion1
        '
        Me.lbDriverVersion1.Editable = False
        Me.lbDriverVersion1.FitToGrid = False
        Me.lbDriverVersion1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDriverVersion1.FixLanguage = False
        Me.lbDriverVersion1.Glass = False
        Me.lbDriverVersion1.Heading = False
        Me.lbDriverVersion1.HelpKeyword = Nothing
        Me.lbDriverVersion1.HelpNamespace = Nothing
        Me.lbDriverVersion1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDriverVersion1.HelpString = Nothing
        Me.lbDriverVersion1.Location = New System.Drawing.Point(7, 62)
        Me.lbDriverVersion1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDriverVersion1.Mark = False
        Me.lbDriverVersion1.Name = "lbDriverVersion1"
        Me.lbDriverVersion1.ReducedEditable = False
        Me.lbDriverVersion1.ShowHelp = False
        Me.lbDriverVersion1.Size = New System.Drawing.Size(141, 18)
        Me.lbDriverVersion1.TabIndex = 2
        Me.lbDriverVersion1.Text = "Treiber-Version"
        Me.lbDriverVersion1.TextOnlyEditable = False
        '
        'dfAdapterCompatibility1
        '
        Me.dfAdapterCompatibility1.AutoTime = False
        Me.dfAdapterCompatibility1.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdapterCompatibility1.Code = Nothing
        Me.dfAdapterCompatibility1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdapterCompatibility1.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfAdapterCompatibility1.Editable = False
        Me.dfAdapterCompatibility1.ErrorProvider = True
        Me.dfAdapterCompatibility1.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfAdapterCompatibility1.FitToGrid = False
        Me.dfAdapterCompatibility1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdapterCompatibility1.FixLanguage = False
        Me.dfAdapterCompatibility1.Format = ""
        Me.dfAdapterCompatibility1.HelpKeyword = Nothing
        Me.dfAdapterCompatibility1.HelpNamespace = Nothing
        Me.dfAdapterCompatibility1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdapterCompatibility1.HelpString = Nothing
        Me.dfAdapterCompatibility1.Location = New System.Drawing.Point(650, 28)
        Me.dfAdapterCompatibility1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdapterCompatibility1.Mark = False
        Me.dfAdapterCompatibility1.Mask = ""
        Me.dfAdapterCompatibility1.MaxValue = 0R
        Me.dfAdapterCompatibility1.MinValue = 0R
        Me.dfAdapterCompatibility1.Name = "dfAdapterCompatibility1"
        Me.dfAdapterCompatibility1.OldName = ""
        Me.dfAdapterCompatibility1.PrimaryKey = False
        Me.dfAdapterCompatibility1.PrimaryKeyIndex = 0
        Me.dfAdapterCompatibility1.ReadOnly = True
        Me.dfAdapterCompatibility1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdapterCompatibility1.ReadOnlyField = True
        Me.dfAdapterCompatibility1.ReducedEditable = False
        Me.dfAdapterCompatibility1.ShowHelp = False
        Me.dfAdapterCompatibility1.Size = New System.Drawing.Size(322, 23)
        Me.dfAdapterCompatibility1.SubMask = ""
        Me.dfAdapterCompatibility1.TabIndex = 15
        Me.dfAdapterCompatibility1.TabStop = False
        Me.dfAdapterCompatibility1.TextOnlyEditable = False
        Me.dfAdapterCompatibility1.ToolTipText = ""
        Me.dfAdapterCompatibility1.Valence = 0
        Me.dfAdapterCompatibility1.Value = ""
        '
        'lbAdapterCompatibility1
        '
        Me.lbAdapterCompatibility1.Editable = False
        Me.lbAdapterCompatibility1.FitToGrid = False
        Me.lbAdapterCompatibility1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdapterCompatibility1.FixLanguage = False
        Me.lbAdapterCompatibility1.Glass = False
        Me.lbAdapterCompatibility1.Heading = False
        Me.lbAdapterCompatibility1.HelpKeyword = Nothing
        Me.lbAdapterCompatibility1.HelpNamespace = Nothing
        Me.lbAdapterCompatibility1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdapterCompatibility1.HelpString = Nothing
        Me.lbAdapterCompatibility1.Location = New System.Drawing.Point(499, 31)
        Me.lbAdapterCompatibility1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAdapterCompatibility1.Mark = False
        Me.lbAdapterCompatibility1.Name = "lbAdapterCompatibility1"
        Me.lbAdapterCompatibility1.ReducedEditable = False
        Me.lbAdapterCompatibility1.ShowHelp = False
        Me.lbAdapterCompatibility1.Size = New System.Drawing.Size(144, 18)
        Me.lbAdapterCompatibility1.TabIndex = 14
        Me.lbAdapterCompatibility1.Text = "Kompatibilität"
        Me.lbAdapterCompatibility1.TextOnlyEditable = False
        '
        'lbName1
        '
        Me.lbName1.Editable = False
        Me.lbName1.FitToGrid = False
        Me.lbName1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbName1.FixLanguage = False
        Me.lbName1.Glass = False
        Me.lbName1.Heading = False
        Me.lbName1.HelpKeyword = Nothing
        Me.lbName1.HelpNamespace = Nothing
        Me.lbName1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbName1.HelpString = Nothing
        Me.lbName1.Location = New System.Drawing.Point(7, 32)
        Me.lbName1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbName1.Mark = False
        Me.lbName1.Name = "lbName1"
        Me.lbName1.ReducedEditable = False
        Me.lbName1.ShowHelp = False
        Me.lbName1.Size = New System.Drawing.Size(141, 18)
        Me.lbName1.TabIndex = 0
        Me.lbName1.Text = "Grafikkarte"
        Me.lbName1.TextOnlyEditable = False
        '
        'tpInternet
        '
        Me.tpInternet.Controls.Add(Me.frNetworkInterface)
        Me.tpInternet.Controls.Add(Me.frNetworkTcp6)
        Me.tpInternet.Controls.Add(Me.frNetworkTcp4)
        Me.tpInternet.Controls.Add(Me.frInternet)
        Me.tpInternet.Controls.Add(Me.frNetwork)
        Me.tpInternet.Location = New System.Drawing.Point(4, 24)
        Me.tpInternet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpInternet.Name = "tpInternet"
        Me.tpInternet.Size = New System.Drawing.Size(992, 518)
        Me.tpInternet.TabIndex = 2
        Me.tpInternet.Text = "Netzwerk, Internetverbindung"
        Me.tpInternet.UseVisualStyleBackColor = True
        '
        'frNetworkInterface
        '
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxReceived2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterReceived2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxSent2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxReceived2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterSent2)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxSent2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterReceived2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterSent2)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterSentErrors)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterReceivedErrors)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterReceivedErrors)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterSentErrors)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterCurrentBandwidthPercent)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterCurrentBandwidthPercent)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterCurrentBandwidth)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterCurrentBandwidth)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterReceived)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterSent)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterReceived)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterSent)
        Me.frNetworkInterface.Controls.Add(Me.coNetworkAdapter)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapter)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxReceived)
        Me.frNetworkInterface.Controls.Add(Me.dfNetworkAdapterMaxSent)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxReceived)
        Me.frNetworkInterface.Controls.Add(Me.lbNetworkAdapterMaxSent)
        Me.frNetworkInterface.Editable = False
        Me.frNetworkInterface.FitToGrid = False
        Me.frNetworkInterface.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frNetworkInterface.FixLanguage = False
        Me.frNetworkInterface.Glass = False
        Me.frNetworkInterface.Location = New System.Drawing.Point(6, 170)
        Me.frNetworkInterface.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetworkInterface.Mark = False
        Me.frNetworkInterface.Name = "frNetworkInterface"
        Me.frNetworkInterface.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetworkInterface.ReducedEditable = False
        Me.frNetworkInterface.Root = False
        Me.frNetworkInterface.Size = New System.Drawing.Size(980, 149)
        Me.frNetworkInterface.TabIndex = 1
        Me.frNetworkInterface.TabStop = False
        Me.frNetworkInterface.Text = "Netzwerkschnittstelle"
        Me.frNetworkInterface.TextOnlyEditable = False
        Me.frNetworkInterface.TranslateDeleteQuestion = ""
        '
        'dfNetworkAdapterMaxReceived2
        '
        Me.dfNetworkAdapterMaxReceived2.AutoTime = False
        Me.dfNetworkAdapterMaxReceived2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxReceived2.Code = Nothing
        Me.dfNetworkAdapterMaxReceived2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxReceived2.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfNetworkAdapterMaxReceived2.Editable = False
        Me.dfNetworkAdapterMaxReceived2.ErrorProvider = True
        Me.dfNetworkAdapterMaxReceived2.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfNetworkAdapterMaxReceived2.FitToGrid = False
        Me.dfNetworkAdapterMaxReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxReceived2.FixLanguage = False
        Me.dfNetworkAdapterMaxReceived2.Format = ""
        Me.dfNetworkAdapterMaxReceived2.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxReceived2.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxReceived2.HelpString = Nothing
        Me.dfNetworkAdapterMaxReceived2.Location = New System.Drawing.Point(396, 54)
        Me.dfNetworkAdapterMaxReceived2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterMaxReceived2.Mark = False
        Me.dfNetworkAdapterMaxReceived2.Mask = ""
        Me.dfNetworkAdapterMaxReceived2.MaxValue = 0R
        Me.dfNetworkAdapterMaxReceived2.MinValue = 0R
        Me.dfNetworkAdapterMaxReceived2.Name = "dfNetworkAdapterMaxReceived2"
        Me.dfNetworkAdapterMaxReceived2.OldName = ""
        Me.dfNetworkAdapterMaxReceived2.PrimaryKey = False
        Me.dfNetworkAdapterMaxReceived2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxReceived2.ReadOnly = True
        Me.dfNetworkAdapterMaxReceived2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterMaxReceived2.ReadOnlyField = True
        Me.dfNetworkAdapterMaxReceived2.ReducedEditable = False
        Me.dfNetworkAdapterMaxReceived2.ShowHelp = False
        Me.dfNetworkAdapterMaxReceived2.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterMaxReceived2.SubMask = ""
        Me.dfNetworkAdapterMaxReceived2.TabIndex = 9
        Me.dfNetworkAdapterMaxReceived2.TabStop = False
        Me.dfNetworkAdapterMaxReceived2.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxReceived2.ToolTipText = ""
        Me.dfNetworkAdapterMaxReceived2.Valence = 0
        Me.dfNetworkAdapterMaxReceived2.Value = ""
        '
        'lbNetworkAdapterReceived2
        '
        Me.lbNetworkAdapterReceived2.Editable = False
        Me.lbNetworkAdapterReceived2.FitToGrid = False
        Me.lbNetworkAdapterReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterReceived2.FixLanguage = False
        Me.lbNetworkAdapterReceived2.Glass = False
        Me.lbNetworkAdapterReceived2.Heading = False
        Me.lbNetworkAdapterReceived2.HelpKeyword = Nothing
        Me.lbNetworkAdapterReceived2.HelpNamespace = Nothing
        Me.lbNetworkAdapterReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterReceived2.HelpString = Nothing
        Me.lbNetworkAdapterReceived2.Location = New System.Drawing.Point(7, 57)
        Me.lbNetworkAdapterReceived2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterReceived2.Mark = False
        Me.lbNetworkAdapterReceived2.Name = "lbNetworkAdapterReceived2"
        Me.lbNetworkAdapterReceived2.ReducedEditable = False
        Me.lbNetworkAdapterReceived2.ShowHelp = False
        Me.lbNetworkAdapterReceived2.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkAdapterReceived2.TabIndex = 6
        Me.lbNetworkAdapterReceived2.Text = "Eingehende Pakete/s"
        Me.lbNetworkAdapterReceived2.TextOnlyEditable = False
        '
        'dfNetworkAdapterMaxSent2
        '
        Me.dfNetworkAdapterMaxSent2.AutoTime = False
        Me.dfNetworkAdapterMaxSent2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxSent2.Code = Nothing
        Me.dfNetworkAdapterMaxSent2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxSent2.DataFieldType = Controls1.DataField.eFieldType.ftString
        Me.dfNetworkAdapterMaxSent2.Editable = False
        Me.dfNetworkAdapterMaxSent2.ErrorProvider = True
        Me.dfNetworkAdapterMaxSent2.FieldType = Controls1.DataField.eFieldType2.ftNone
        Me.dfNetworkAdapterMaxSent2.FitToGrid = False
        Me.dfNetworkAdapterMaxSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxSent2.FixLanguage = False
        Me.dfNetworkAdapterMaxSent2.Format = ""
        Me.dfNetworkAdapterMaxSent2.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxSent2.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxSent2.HelpString = Nothing
        Me.dfNetworkAdapterMaxSent2.Location = New System.Drawing.Point(396, 84)
        Me.dfNetworkAdapterMaxSent2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterMaxSent2.Mark = False
        Me.dfNetworkAdapterMaxSent2.Mask = ""
        Me.dfNetworkAdapterMaxSent2.MaxValue = 0R
        Me.dfNetworkAdapterMaxSent2.MinValue = 0R
        Me.dfNetworkAdapterMaxSent2.Name = "dfNetworkAdapterMaxSent2"
        Me.dfNetworkAdapterMaxSent2.OldName = ""
        Me.dfNetworkAdapterMaxSent2.PrimaryKey = False
        Me.dfNetworkAdapterMaxSent2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxSent2.ReadOnly = True
        Me.dfNetworkAdapterMaxSent2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterMaxSent2.ReadOnlyField = True
        Me.dfNetworkAdapterMaxSent2.ReducedEditable = False
        Me.dfNetworkAdapterMaxSent2.ShowHelp = False
        Me.dfNetworkAdapterMaxSent2.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterMaxSent2.SubMask = ""
        Me.dfNetworkAdapterMaxSent2.TabIndex = 13
    End Sub
End Class
