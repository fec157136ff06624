Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'coDesktop
        '
        Me.coDesktop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDesktop.FixLanguage = False
        Me.coDesktop.HelpKeyword = Nothing
        Me.coDesktop.HelpNamespace = Nothing
        Me.coDesktop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDesktop.HelpString = Nothing
        Me.coDesktop.LanguageBox = False
        Me.coDesktop.Location = New System.Drawing.Point(155, 212)
        Me.coDesktop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coDesktop.Mark = False
        Me.coDesktop.Name = "coDesktop"
        Me.coDesktop.NoTextSearchPatch = False
        Me.coDesktop.OldName = ""
        Me.coDesktop.PrimaryKey = False
        Me.coDesktop.PrimaryKeyIndex = 0
        Me.coDesktop.PrimayKeyList = False
        Me.coDesktop.PrimayKeyListEmptyEntry = False
        Me.coDesktop.ReadOnly = False
        Me.coDesktop.ReducedEditable = False
        Me.coDesktop.ShowHelp = False
        Me.coDesktop.Size = New System.Drawing.Size(322, 23)
        Me.coDesktop.SqlStatement = Nothing
        Me.coDesktop.TabIndex = 17
        Me.coDesktop.TextOnlyEditable = False
        Me.coDesktop.ToolTipText = ""
        '
        'lbFontCount
        '
        Me.lbFontCount.Editable = False
        Me.lbFontCount.FitToGrid = False
        Me.lbFontCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFontCount.FixLanguage = False
        Me.lbFontCount.Glass = False
        Me.lbFontCount.Heading = False
        Me.lbFontCount.HelpKeyword = Nothing
        Me.lbFontCount.HelpNamespace = Nothing
        Me.lbFontCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFontCount.HelpString = Nothing
        Me.lbFontCount.Location = New System.Drawing.Point(499, 186)
        Me.lbFontCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFontCount.Mark = False
        Me.lbFontCount.Name = "lbFontCount"
        Me.lbFontCount.ReducedEditable = False
        Me.lbFontCount.ShowHelp = False
        Me.lbFontCount.Size = New System.Drawing.Size(141, 18)
        Me.lbFontCount.TabIndex = 30
        Me.lbFontCount.Text = "Anzahl Schriften"
        Me.lbFontCount.TextOnlyEditable = False
        '
        'dfFontCount
        '
        Me.dfFontCount.AutoTime = False
        Me.dfFontCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfFontCount.Code = Nothing
        Me.dfFontCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFontCount.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfFontCount.Editable = False
        Me.dfFontCount.ErrorProvider = True
        Me.dfFontCount.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfFontCount.FitToGrid = False
        Me.dfFontCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFontCount.FixLanguage = False
        Me.dfFontCount.Format = ""
        Me.dfFontCount.HelpKeyword = Nothing
        Me.dfFontCount.HelpNamespace = Nothing
        Me.dfFontCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFontCount.HelpString = Nothing
        Me.dfFontCount.Location = New System.Drawing.Point(650, 181)
        Me.dfFontCount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfFontCount.Mark = False
        Me.dfFontCount.Mask = ""
        Me.dfFontCount.MaxValue = 0R
        Me.dfFontCount.MinValue = 0R
        Me.dfFontCount.Name = "dfFontCount"
        Me.dfFontCount.OldName = ""
        Me.dfFontCount.PrimaryKey = False
        Me.dfFontCount.PrimaryKeyIndex = 0
        Me.dfFontCount.ReadOnly = True
        Me.dfFontCount.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfFontCount.ReadOnlyField = True
        Me.dfFontCount.ReducedEditable = False
        Me.dfFontCount.ShowHelp = False
        Me.dfFontCount.Size = New System.Drawing.Size(123, 23)
        Me.dfFontCount.SubMask = ""
        Me.dfFontCount.TabIndex = 31
        Me.dfFontCount.TabStop = False
        Me.dfFontCount.TextOnlyEditable = False
        Me.dfFontCount.ToolTipText = ""
        Me.dfFontCount.Valence = 0
        Me.dfFontCount.Value = ""
        '
        'lbFonts
        '
        Me.lbFonts.Editable = False
        Me.lbFonts.FitToGrid = False
        Me.lbFonts.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFonts.FixLanguage = False
        Me.lbFonts.Glass = False
        Me.lbFonts.Heading = False
        Me.lbFonts.HelpKeyword = Nothing
        Me.lbFonts.HelpNamespace = Nothing
        Me.lbFonts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFonts.HelpString = Nothing
        Me.lbFonts.Location = New System.Drawing.Point(7, 186)
        Me.lbFonts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFonts.Mark = False
        Me.lbFonts.Name = "lbFonts"
        Me.lbFonts.ReducedEditable = False
        Me.lbFonts.ShowHelp = False
        Me.lbFonts.Size = New System.Drawing.Size(141, 18)
        Me.lbFonts.TabIndex = 14
        Me.lbFonts.Text = "Installierte Schriften"
        Me.lbFonts.TextOnlyEditable = False
        '
        'coFonts
        '
        Me.coFonts.AutoCompleteInList = False
        Me.coFonts.BackColor = System.Drawing.SystemColors.Window
        Me.coFonts.Code = Nothing
        Me.coFonts.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.coFonts.DropDownListAlternativeDrawMode = False
        Me.coFonts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coFonts.Editable = False
        Me.coFonts.FitToGrid = False
        Me.coFonts.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFonts.FixLanguage = False
        Me.coFonts.HelpKeyword = Nothing
        Me.coFonts.HelpNamespace = Nothing
        Me.coFonts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFonts.HelpString = Nothing
        Me.coFonts.LanguageBox = False
        Me.coFonts.Location = New System.Drawing.Point(155, 181)
        Me.coFonts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coFonts.Mark = False
        Me.coFonts.Name = "coFonts"
        Me.coFonts.NoTextSearchPatch = False
        Me.coFonts.OldName = ""
        Me.coFonts.PrimaryKey = False
        Me.coFonts.PrimaryKeyIndex = 0
        Me.coFonts.PrimayKeyList = False
        Me.coFonts.PrimayKeyListEmptyEntry = False
        Me.coFonts.ReadOnly = False
        Me.coFonts.ReducedEditable = False
        Me.coFonts.ShowHelp = False
        Me.coFonts.Size = New System.Drawing.Size(322, 24)
        Me.coFonts.SqlStatement = Nothing
        Me.coFonts.TabIndex = 15
        Me.coFonts.TextOnlyEditable = False
        Me.coFonts.ToolTipText = ""
        '
        'cbGlass
        '
        Me.cbGlass.AutoCheck = False
        Me.cbGlass.AutoSize = True
        Me.cbGlass.Code = Nothing
        Me.cbGlass.Editable = False
        Me.cbGlass.FitToGrid = False
        Me.cbGlass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbGlass.FixLanguage = False
        Me.cbGlass.Glass = False
        Me.cbGlass.HelpKeyword = Nothing
        Me.cbGlass.HelpNamespace = Nothing
        Me.cbGlass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbGlass.HelpString = Nothing
        Me.cbGlass.Location = New System.Drawing.Point(155, 158)
        Me.cbGlass.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbGlass.Mark = False
        Me.cbGlass.Name = "cbGlass"
        Me.cbGlass.OldName = ""
        Me.cbGlass.ReducedEditable = False
        Me.cbGlass.ShowHelp = False
        Me.cbGlass.Size = New System.Drawing.Size(15, 14)
        Me.cbGlass.TabIndex = 11
        Me.cbGlass.TextOnlyEditable = False
        Me.cbGlass.ToolTipText = ""
        Me.cbGlass.UseVisualStyleBackColor = True
        '
        'lbGlass
        '
        Me.lbGlass.Editable = False
        Me.lbGlass.FitToGrid = False
        Me.lbGlass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbGlass.FixLanguage = False
        Me.lbGlass.Glass = False
        Me.lbGlass.Heading = False
        Me.lbGlass.HelpKeyword = Nothing
        Me.lbGlass.HelpNamespace = Nothing
        Me.lbGlass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbGlass.HelpString = Nothing
        Me.lbGlass.Location = New System.Drawing.Point(7, 158)
        Me.lbGlass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbGlass.Mark = False
        Me.lbGlass.Name = "lbGlass"
        Me.lbGlass.ReducedEditable = False
        Me.lbGlass.ShowHelp = False
        Me.lbGlass.Size = New System.Drawing.Size(141, 18)
        Me.lbGlass.TabIndex = 10
        Me.lbGlass.Text = "Glas-Effekt"
        Me.lbGlass.TextOnlyEditable = False
        '
        'dfPixelPerYLogicalInch
        '
        Me.dfPixelPerYLogicalInch.AutoTime = False
        Me.dfPixelPerYLogicalInch.BackColor = System.Drawing.SystemColors.Control
        Me.dfPixelPerYLogicalInch.Code = Nothing
        Me.dfPixelPerYLogicalInch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPixelPerYLogicalInch.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfPixelPerYLogicalInch.Editable = False
        Me.dfPixelPerYLogicalInch.ErrorProvider = True
        Me.dfPixelPerYLogicalInch.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfPixelPerYLogicalInch.FitToGrid = False
        Me.dfPixelPerYLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPixelPerYLogicalInch.FixLanguage = False
        Me.dfPixelPerYLogicalInch.Format = ""
        Me.dfPixelPerYLogicalInch.HelpKeyword = Nothing
        Me.dfPixelPerYLogicalInch.HelpNamespace = Nothing
        Me.dfPixelPerYLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPixelPerYLogicalInch.HelpString = Nothing
        Me.dfPixelPerYLogicalInch.Location = New System.Drawing.Point(396, 92)
        Me.dfPixelPerYLogicalInch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPixelPerYLogicalInch.Mark = False
        Me.dfPixelPerYLogicalInch.Mask = ""
        Me.dfPixelPerYLogicalInch.MaxValue = 0R
        Me.dfPixelPerYLogicalInch.MinValue = 0R
        Me.dfPixelPerYLogicalInch.Name = "dfPixelPerYLogicalInch"
        Me.dfPixelPerYLogicalInch.OldName = ""
        Me.dfPixelPerYLogicalInch.PrimaryKey = False
        Me.dfPixelPerYLogicalInch.PrimaryKeyIndex = 0
        Me.dfPixelPerYLogicalInch.ReadOnly = True
        Me.dfPixelPerYLogicalInch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPixelPerYLogicalInch.ReadOnlyField = True
        Me.dfPixelPerYLogicalInch.ReducedEditable = False
        Me.dfPixelPerYLogicalInch.ShowHelp = False
        Me.dfPixelPerYLogicalInch.Size = New System.Drawing.Size(82, 23)
        Me.dfPixelPerYLogicalInch.SubMask = ""
        Me.dfPixelPerYLogicalInch.TabIndex = 7
        Me.dfPixelPerYLogicalInch.TabStop = False
        Me.dfPixelPerYLogicalInch.TextOnlyEditable = False
        Me.dfPixelPerYLogicalInch.ToolTipText = "Logische Pixel pro Inch"
        Me.dfPixelPerYLogicalInch.Valence = 0
        Me.dfPixelPerYLogicalInch.Value = ""
        '
        'lbPixelPerYLogicalInch
        '
        Me.lbPixelPerYLogicalInch.Editable = False
        Me.lbPixelPerYLogicalInch.FitToGrid = False
        Me.lbPixelPerYLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPixelPerYLogicalInch.FixLanguage = False
        Me.lbPixelPerYLogicalInch.Glass = False
        Me.lbPixelPerYLogicalInch.Heading = False
        Me.lbPixelPerYLogicalInch.HelpKeyword = Nothing
        Me.lbPixelPerYLogicalInch.HelpNamespace = Nothing
        Me.lbPixelPerYLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPixelPerYLogicalInch.HelpString = Nothing
        Me.lbPixelPerYLogicalInch.Location = New System.Drawing.Point(247, 96)
        Me.lbPixelPerYLogicalInch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPixelPerYLogicalInch.Mark = False
        Me.lbPixelPerYLogicalInch.Name = "lbPixelPerYLogicalInch"
        Me.lbPixelPerYLogicalInch.ReducedEditable = False
        Me.lbPixelPerYLogicalInch.ShowHelp = False
        Me.lbPixelPerYLogicalInch.Size = New System.Drawing.Size(141, 18)
        Me.lbPixelPerYLogicalInch.TabIndex = 6
        Me.lbPixelPerYLogicalInch.Text = "Pixel pro Inch Höhe"
        Me.lbPixelPerYLogicalInch.TextOnlyEditable = False
        '
        'dfPixelPerXLogicalInch
        '
        Me.dfPixelPerXLogicalInch.AutoTime = False
        Me.dfPixelPerXLogicalInch.BackColor = System.Drawing.SystemColors.Control
        Me.dfPixelPerXLogicalInch.Code = Nothing
        Me.dfPixelPerXLogicalInch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPixelPerXLogicalInch.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfPixelPerXLogicalInch.Editable = False
        Me.dfPixelPerXLogicalInch.ErrorProvider = True
        Me.dfPixelPerXLogicalInch.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfPixelPerXLogicalInch.FitToGrid = False
        Me.dfPixelPerXLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPixelPerXLogicalInch.FixLanguage = False
        Me.dfPixelPerXLogicalInch.Format = ""
        Me.dfPixelPerXLogicalInch.HelpKeyword = Nothing
        Me.dfPixelPerXLogicalInch.HelpNamespace = Nothing
        Me.dfPixelPerXLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPixelPerXLogicalInch.HelpString = Nothing
        Me.dfPixelPerXLogicalInch.Location = New System.Drawing.Point(155, 92)
        Me.dfPixelPerXLogicalInch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPixelPerXLogicalInch.Mark = False
        Me.dfPixelPerXLogicalInch.Mask = ""
        Me.dfPixelPerXLogicalInch.MaxValue = 0R
        Me.dfPixelPerXLogicalInch.MinValue = 0R
        Me.dfPixelPerXLogicalInch.Name = "dfPixelPerXLogicalInch"
        Me.dfPixelPerXLogicalInch.OldName = ""
        Me.dfPixelPerXLogicalInch.PrimaryKey = False
        Me.dfPixelPerXLogicalInch.PrimaryKeyIndex = 0
        Me.dfPixelPerXLogicalInch.ReadOnly = True
        Me.dfPixelPerXLogicalInch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPixelPerXLogicalInch.ReadOnlyField = True
        Me.dfPixelPerXLogicalInch.ReducedEditable = False
        Me.dfPixelPerXLogicalInch.ShowHelp = False
        Me.dfPixelPerXLogicalInch.Size = New System.Drawing.Size(82, 23)
        Me.dfPixelPerXLogicalInch.SubMask = ""
        Me.dfPixelPerXLogicalInch.TabIndex = 5
        Me.dfPixelPerXLogicalInch.TabStop = False
        Me.dfPixelPerXLogicalInch.TextOnlyEditable = False
        Me.dfPixelPerXLogicalInch.ToolTipText = "Logische Pixel pro Inch"
        Me.dfPixelPerXLogicalInch.Valence = 0
        Me.dfPixelPerXLogicalInch.Value = ""
        '
        'lbPixelPerXLogicalInch
        '
        Me.lbPixelPerXLogicalInch.Editable = False
        Me.lbPixelPerXLogicalInch.FitToGrid = False
        Me.lbPixelPerXLogicalInch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPixelPerXLogicalInch.FixLanguage = False
        Me.lbPixelPerXLogicalInch.Glass = False
        Me.lbPixelPerXLogicalInch.Heading = False
        Me.lbPixelPerXLogicalInch.HelpKeyword = Nothing
        Me.lbPixelPerXLogicalInch.HelpNamespace = Nothing
        Me.lbPixelPerXLogicalInch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPixelPerXLogicalInch.HelpString = Nothing
        Me.lbPixelPerXLogicalInch.Location = New System.Drawing.Point(7, 96)
        Me.lbPixelPerXLogicalInch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPixelPerXLogicalInch.Mark = False
        Me.lbPixelPerXLogicalInch.Name = "lbPixelPerXLogicalInch"
        Me.lbPixelPerXLogicalInch.ReducedEditable = False
        Me.lbPixelPerXLogicalInch.ShowHelp = False
        Me.lbPixelPerXLogicalInch.Size = New System.Drawing.Size(141, 18)
        Me.lbPixelPerXLogicalInch.TabIndex = 4
        Me.lbPixelPerXLogicalInch.Text = "Pixel pro Inch Breite"
        Me.lbPixelPerXLogicalInch.TextOnlyEditable = False
        '
        'dfMonitorManufacturer
        '
        Me.dfMonitorManufacturer.AutoTime = False
        Me.dfMonitorManufacturer.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorManufacturer.Code = Nothing
        Me.dfMonitorManufacturer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorManufacturer.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfMonitorManufacturer.Editable = False
        Me.dfMonitorManufacturer.ErrorProvider = True
        Me.dfMonitorManufacturer.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfMonitorManufacturer.FitToGrid = False
        Me.dfMonitorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorManufacturer.FixLanguage = False
        Me.dfMonitorManufacturer.Format = ""
        Me.dfMonitorManufacturer.HelpKeyword = Nothing
        Me.dfMonitorManufacturer.HelpNamespace = Nothing
        Me.dfMonitorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorManufacturer.HelpString = Nothing
        Me.dfMonitorManufacturer.Location = New System.Drawing.Point(650, 62)
        Me.dfMonitorManufacturer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMonitorManufacturer.Mark = False
        Me.dfMonitorManufacturer.Mask = ""
        Me.dfMonitorManufacturer.MaxValue = 0R
        Me.dfMonitorManufacturer.MinValue = 0R
        Me.dfMonitorManufacturer.Name = "dfMonitorManufacturer"
        Me.dfMonitorManufacturer.OldName = ""
        Me.dfMonitorManufacturer.PrimaryKey = False
        Me.dfMonitorManufacturer.PrimaryKeyIndex = 0
        Me.dfMonitorManufacturer.ReadOnly = True
        Me.dfMonitorManufacturer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMonitorManufacturer.ReadOnlyField = True
        Me.dfMonitorManufacturer.ReducedEditable = False
        Me.dfMonitorManufacturer.ShowHelp = False
        Me.dfMonitorManufacturer.Size = New System.Drawing.Size(322, 23)
        Me.dfMonitorManufacturer.SubMask = ""
        Me.dfMonitorManufacturer.TabIndex = 21
        Me.dfMonitorManufacturer.TabStop = False
        Me.dfMonitorManufacturer.TextOnlyEditable = False
        Me.dfMonitorManufacturer.ToolTipText = ""
        Me.dfMonitorManufacturer.Valence = 0
        Me.dfMonitorManufacturer.Value = ""
        '
        'lbMonitorManufacturer
        '
        Me.lbMonitorManufacturer.Editable = False
        Me.lbMonitorManufacturer.FitToGrid = False
        Me.lbMonitorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorManufacturer.FixLanguage = False
        Me.lbMonitorManufacturer.Glass = False
        Me.lbMonitorManufacturer.Heading = False
        Me.lbMonitorManufacturer.HelpKeyword = Nothing
        Me.lbMonitorManufacturer.HelpNamespace = Nothing
        Me.lbMonitorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorManufacturer.HelpString = Nothing
        Me.lbMonitorManufacturer.Location = New System.Drawing.Point(499, 66)
        Me.lbMonitorManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMonitorManufacturer.Mark = False
        Me.lbMonitorManufacturer.Name = "lbMonitorManufacturer"
        Me.lbMonitorManufacturer.ReducedEditable = False
        Me.lbMonitorManufacturer.ShowHelp = False
        Me.lbMonitorManufacturer.Size = New System.Drawing.Size(144, 18)
        Me.lbMonitorManufacturer.TabIndex = 20
        Me.lbMonitorManufacturer.Text = "Hersteller"
        Me.lbMonitorManufacturer.TextOnlyEditable = False
        '
        'dfMonitorType
        '
        Me.dfMonitorType.AutoTime = False
        Me.dfMonitorType.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorType.Code = Nothing
        Me.dfMonitorType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorType.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfMonitorType.Editable = False
        Me.dfMonitorType.ErrorProvider = True
        Me.dfMonitorType.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfMonitorType.FitToGrid = False
        Me.dfMonitorType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorType.FixLanguage = False
        Me.dfMonitorType.Format = ""
        Me.dfMonitorType.HelpKeyword = Nothing
        Me.dfMonitorType.HelpNamespace = Nothing
        Me.dfMonitorType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorType.HelpString = Nothing
        Me.dfMonitorType.Location = New System.Drawing.Point(155, 62)
        Me.dfMonitorType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMonitorType.Mark = False
        Me.dfMonitorType.Mask = ""
        Me.dfMonitorType.MaxValue = 0R
        Me.dfMonitorType.MinValue = 0R
        Me.dfMonitorType.Name = "dfMonitorType"
        Me.dfMonitorType.OldName = ""
        Me.dfMonitorType.PrimaryKey = False
        Me.dfMonitorType.PrimaryKeyIndex = 0
        Me.dfMonitorType.ReadOnly = True
        Me.dfMonitorType.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMonitorType.ReadOnlyField = True
        Me.dfMonitorType.ReducedEditable = False
        Me.dfMonitorType.ShowHelp = False
        Me.dfMonitorType.Size = New System.Drawing.Size(322, 23)
        Me.dfMonitorType.SubMask = ""
        Me.dfMonitorType.TabIndex = 3
        Me.dfMonitorType.TabStop = False
        Me.dfMonitorType.TextOnlyEditable = False
        Me.dfMonitorType.ToolTipText = ""
        Me.dfMonitorType.Valence = 0
        Me.dfMonitorType.Value = ""
        '
        'lbMonitorType
        '
        Me.lbMonitorType.Editable = False
        Me.lbMonitorType.FitToGrid = False
        Me.lbMonitorType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorType.FixLanguage = False
        Me.lbMonitorType.Glass = False
        Me.lbMonitorType.Heading = False
        Me.lbMonitorType.HelpKeyword = Nothing
        Me.lbMonitorType.HelpNamespace = Nothing
        Me.lbMonitorType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorType.HelpString = Nothing
        Me.lbMonitorType.Location = New System.Drawing.Point(7, 66)
        Me.lbMonitorType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMonitorType.Mark = False
        Me.lbMonitorType.Name = "lbMonitorType"
        Me.lbMonitorType.ReducedEditable = False
        Me.lbMonitorType.ShowHelp = False
        Me.lbMonitorType.Size = New System.Drawing.Size(141, 18)
        Me.lbMonitorType.TabIndex = 2
        Me.lbMonitorType.Text = "Typ"
        Me.lbMonitorType.TextOnlyEditable = False
        '
        'dfMonitorDescription
        '
        Me.dfMonitorDescription.AutoTime = False
        Me.dfMonitorDescription.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorDescription.Code = Nothing
        Me.dfMonitorDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorDescription.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfMonitorDescription.Editable = False
        Me.dfMonitorDescription.ErrorProvider = True
        Me.dfMonitorDescription.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfMonitorDescription.FitToGrid = False
        Me.dfMonitorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorDescription.FixLanguage = False
        Me.dfMonitorDescription.Format = ""
        Me.dfMonitorDescription.HelpKeyword = Nothing
        Me.dfMonitorDescription.HelpNamespace = Nothing
        Me.dfMonitorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorDescription.HelpString = Nothing
        Me.dfMonitorDescription.Location = New System.Drawing.Point(650, 32)
        Me.dfMonitorDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMonitorDescription.Mark = False
        Me.dfMonitorDescription.Mask = ""
        Me.dfMonitorDescription.MaxValue = 0R
        Me.dfMonitorDescription.MinValue = 0R
        Me.dfMonitorDescription.Name = "dfMonitorDescription"
        Me.dfMonitorDescription.OldName = ""
        Me.dfMonitorDescription.PrimaryKey = False
        Me.dfMonitorDescription.PrimaryKeyIndex = 0
        Me.dfMonitorDescription.ReadOnly = True
        Me.dfMonitorDescription.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMonitorDescription.ReadOnlyField = True
        Me.dfMonitorDescription.ReducedEditable = False
        Me.dfMonitorDescription.ShowHelp = False
        Me.dfMonitorDescription.Size = New System.Drawing.Size(322, 23)
        Me.dfMonitorDescription.SubMask = ""
        Me.dfMonitorDescription.TabIndex = 19
        Me.dfMonitorDescription.TabStop = False
        Me.dfMonitorDescription.TextOnlyEditable = False
        Me.dfMonitorDescription.ToolTipText = ""
        Me.dfMonitorDescription.Valence = 0
        Me.dfMonitorDescription.Value = ""
        '
        'lbMonitorDescription
        '
        Me.lbMonitorDescription.Editable = False
        Me.lbMonitorDescription.FitToGrid = False
        Me.lbMonitorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorDescription.FixLanguage = False
        Me.lbMonitorDescription.Glass = False
        Me.lbMonitorDescription.Heading = False
        Me.lbMonitorDescription.HelpKeyword = Nothing
        Me.lbMonitorDescription.HelpNamespace = Nothing
        Me.lbMonitorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorDescription.HelpString = Nothing
        Me.lbMonitorDescription.Location = New System.Drawing.Point(499, 36)
        Me.lbMonitorDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMonitorDescription.Mark = False
        Me.lbMonitorDescription.Name = "lbMonitorDescription"
        Me.lbMonitorDescription.ReducedEditable = False
        Me.lbMonitorDescription.ShowHelp = False
        Me.lbMonitorDescription.Size = New System.Drawing.Size(144, 18)
        Me.lbMonitorDescription.TabIndex = 18
        Me.lbMonitorDescription.Text = "Beschreibung"
        Me.lbMonitorDescription.TextOnlyEditable = False
        '
        'dfDisplayFormat
        '
        Me.dfDisplayFormat.AutoTime = False
        Me.dfDisplayFormat.BackColor = System.Drawing.SystemColors.Control
        Me.dfDisplayFormat.Code = Nothing
        Me.dfDisplayFormat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDisplayFormat.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfDisplayFormat.Editable = False
        Me.dfDisplayFormat.ErrorProvider = True
        Me.dfDisplayFormat.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfDisplayFormat.FitToGrid = False
        Me.dfDisplayFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDisplayFormat.FixLanguage = False
        Me.dfDisplayFormat.Format = ""
        Me.dfDisplayFormat.HelpKeyword = Nothing
        Me.dfDisplayFormat.HelpNamespace = Nothing
        Me.dfDisplayFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDisplayFormat.HelpString = Nothing
        Me.dfDisplayFormat.Location = New System.Drawing.Point(650, 122)
        Me.dfDisplayFormat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDisplayFormat.Mark = False
        Me.dfDisplayFormat.Mask = ""
        Me.dfDisplayFormat.MaxValue = 0R
        Me.dfDisplayFormat.MinValue = 0R
        Me.dfDisplayFormat.Name = "dfDisplayFormat"
        Me.dfDisplayFormat.OldName = ""
        Me.dfDisplayFormat.PrimaryKey = False
        Me.dfDisplayFormat.PrimaryKeyIndex = 0
        Me.dfDisplayFormat.ReadOnly = True
        Me.dfDisplayFormat.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDisplayFormat.ReadOnlyField = True
        Me.dfDisplayFormat.ReducedEditable = False
        Me.dfDisplayFormat.ShowHelp = False
        Me.dfDisplayFormat.Size = New System.Drawing.Size(322, 23)
        Me.dfDisplayFormat.SubMask = ""
        Me.dfDisplayFormat.TabIndex = 25
        Me.dfDisplayFormat.TabStop = False
        Me.dfDisplayFormat.TextOnlyEditable = False
        Me.dfDisplayFormat.ToolTipText = ""
        Me.dfDisplayFormat.Valence = 0
        Me.dfDisplayFormat.Value = ""
        '
        'lbDisplayFormat
        '
        Me.lbDisplayFormat.Editable = False
        Me.lbDisplayFormat.FitToGrid = False
        Me.lbDisplayFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDisplayFormat.FixLanguage = False
        Me.lbDisplayFormat.Glass = False
        Me.lbDisplayFormat.Heading = False
        Me.lbDisplayFormat.HelpKeyword = Nothing
        Me.lbDisplayFormat.HelpNamespace = Nothing
        Me.lbDisplayFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDisplayFormat.HelpString = Nothing
        Me.lbDisplayFormat.Location = New System.Drawing.Point(499, 126)
        Me.lbDisplayFormat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDisplayFormat.Mark = False
        Me.lbDisplayFormat.Name = "lbDisplayFormat"
        Me.lbDisplayFormat.ReducedEditable = False
        Me.lbDisplayFormat.ShowHelp = False
        Me.lbDisplayFormat.Size = New System.Drawing.Size(144, 18)
        Me.lbDisplayFormat.TabIndex = 24
        Me.lbDisplayFormat.Text = "Bildschirmformat"
        Me.lbDisplayFormat.TextOnlyEditable = False
        '
        'lbVideoMode
        '
        Me.lbVideoMode.Editable = False
        Me.lbVideoMode.FitToGrid = False
        Me.lbVideoMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVideoMode.FixLanguage = False
        Me.lbVideoMode.Glass = False
        Me.lbVideoMode.Heading = False
        Me.lbVideoMode.HelpKeyword = Nothing
        Me.lbVideoMode.HelpNamespace = Nothing
        Me.lbVideoMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVideoMode.HelpString = Nothing
        Me.lbVideoMode.Location = New System.Drawing.Point(7, 127)
        Me.lbVideoMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVideoMode.Mark = False
        Me.lbVideoMode.Name = "lbVideoMode"
        Me.lbVideoMode.ReducedEditable = False
        Me.lbVideoMode.ShowHelp = False
        Me.lbVideoMode.Size = New System.Drawing.Size(144, 18)
        Me.lbVideoMode.TabIndex = 8
        Me.lbVideoMode.Text = "Video-Mode Anzeige"
        Me.lbVideoMode.TextOnlyEditable = False
        '
        'dfVideoMode
        '
        Me.dfVideoMode.AcceptsTab = True
        Me.dfVideoMode.AutoTime = False
        Me.dfVideoMode.BackColor = System.Drawing.SystemColors.Control
        Me.dfVideoMode.Code = Nothing
        Me.dfVideoMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVideoMode.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfVideoMode.Editable = False
        Me.dfVideoMode.ErrorProvider = True
        Me.dfVideoMode.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfVideoMode.FitToGrid = False
        Me.dfVideoMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVideoMode.FixLanguage = False
        Me.dfVideoMode.Format = ""
        Me.dfVideoMode.HelpKeyword = Nothing
        Me.dfVideoMode.HelpNamespace = Nothing
        Me.dfVideoMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVideoMode.HelpString = Nothing
        Me.dfVideoMode.Location = New System.Drawing.Point(155, 123)
        Me.dfVideoMode.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVideoMode.Mark = False
        Me.dfVideoMode.Mask = ""
        Me.dfVideoMode.MaxValue = 0R
        Me.dfVideoMode.MinValue = 0R
        Me.dfVideoMode.Name = "dfVideoMode"
        Me.dfVideoMode.OldName = ""
        Me.dfVideoMode.PrimaryKey = False
        Me.dfVideoMode.PrimaryKeyIndex = 0
        Me.dfVideoMode.ReadOnly = True
        Me.dfVideoMode.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVideoMode.ReadOnlyField = True
        Me.dfVideoMode.ReducedEditable = False
        Me.dfVideoMode.ShowHelp = False
        Me.dfVideoMode.Size = New System.Drawing.Size(322, 23)
        Me.dfVideoMode.SubMask = ""
        Me.dfVideoMode.TabIndex = 9
        Me.dfVideoMode.TabStop = False
        Me.dfVideoMode.TextOnlyEditable = False
        Me.dfVideoMode.ToolTipText = ""
        Me.dfVideoMode.Valence = 0
        Me.dfVideoMode.Value = ""
        '
        'cbWidthscreen
        '
        Me.cbWidthscreen.AutoCheck = False
        Me.cbWidthscreen.AutoSize = True
        Me.cbWidthscreen.Code = Nothing
        Me.cbWidthscreen.Editable = False
        Me.cbWidthscreen.FitToGrid = False
        Me.cbWidthscreen.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbWidthscreen.FixLanguage = False
        Me.cbWidthscreen.Glass = False
        Me.cbWidthscreen.HelpKeyword = Nothing
        Me.cbWidthscreen.HelpNamespace = Nothing
        Me.cbWidthscreen.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbWidthscreen.HelpString = Nothing
        Me.cbWidthscreen.Location = New System.Drawing.Point(955, 158)
        Me.cbWidthscreen.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbWidthscreen.Mark = False
        Me.cbWidthscreen.Name = "cbWidthscreen"
        Me.cbWidthscreen.OldName = ""
        Me.cbWidthscreen.ReducedEditable = False
        Me.cbWidthscreen.ShowHelp = False
        Me.cbWidthscreen.Size = New System.Drawing.Size(15, 14)
        Me.cbWidthscreen.TabIndex = 29
        Me.cbWidthscreen.TextOnlyEditable = False
        Me.cbWidthscreen.ToolTipText = ""
        Me.cbWidthscreen.UseVisualStyleBackColor = True
        '
        'lbWidthscreen
        '
        Me.lbWidthscreen.Editable = False
        Me.lbWidthscreen.FitToGrid = False
        Me.lbWidthscreen.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbWidthscreen.FixLanguage = False
        Me.lbWidthscreen.Glass = False
        Me.lbWidthscreen.Heading = False
        Me.lbWidthscreen.HelpKeyword = Nothing
        Me.lbWidthscreen.HelpNamespace = Nothing
        Me.lbWidthscreen.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbWidthscreen.HelpString = Nothing
        Me.lbWidthscreen.Location = New System.Drawing.Point(780, 158)
        Me.lbWidthscreen.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbWidthscreen.Mark = False
        Me.lbWidthscreen.Name = "lbWidthscreen"
        Me.lbWidthscreen.ReducedEditable = False
        Me.lbWidthscreen.ShowHelp = False
        Me.lbWidthscreen.Size = New System.Drawing.Size(92, 18)
        Me.lbWidthscreen.TabIndex = 28
        Me.lbWidthscreen.Text = "Breitbild"
        Me.lbWidthscreen.TextOnlyEditable = False
        '
        'cbEffects
        '
        Me.cbEffects.AutoCheck = False
        Me.cbEffects.AutoSize = True
        Me.cbEffects.Code = Nothing
        Me.cbEffects.Editable = False
        Me.cbEffects.FitToGrid = False
        Me.cbEffects.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbEffects.FixLanguage = False
        Me.cbEffects.Glass = False
        Me.cbEffects.HelpKeyword = Nothing
        Me.cbEffects.HelpNamespace = Nothing
        Me.cbEffects.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEffects.HelpString = Nothing
        Me.cbEffects.Location = New System.Drawing.Point(461, 158)
        Me.cbEffects.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbEffects.Mark = False
        Me.cbEffects.Name = "cbEffects"
        Me.cbEffects.OldName = ""
        Me.cbEffects.ReducedEditable = False
        Me.cbEffects.ShowHelp = False
        Me.cbEffects.Size = New System.Drawing.Size(15, 14)
        Me.cbEffects.TabIndex = 13
        Me.cbEffects.TextOnlyEditable = False
        Me.cbEffects.ToolTipText = ""
        Me.cbEffects.UseVisualStyleBackColor = True
        '
        'lbEffects
        '
        Me.lbEffects.Editable = False
        Me.lbEffects.FitToGrid = False
        Me.lbEffects.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEffects.FixLanguage = False
        Me.lbEffects.Glass = False
        Me.lbEffects.Heading = False
        Me.lbEffects.HelpKeyword = Nothing
        Me.lbEffects.HelpNamespace = Nothing
        Me.lbEffects.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEffects.HelpString = Nothing
        Me.lbEffects.Location = New System.Drawing.Point(247, 158)
        Me.lbEffects.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbEffects.Mark = False
        Me.lbEffects.Name = "lbEffects"
        Me.lbEffects.ReducedEditable = False
        Me.lbEffects.ShowHelp = False
        Me.lbEffects.Size = New System.Drawing.Size(141, 18)
        Me.lbEffects.TabIndex = 12
        Me.lbEffects.Text = "Oberflächeneffekte"
        Me.lbEffects.TextOnlyEditable = False
        '
        'cbFont
        '
        Me.cbFont.AutoCheck = False
        Me.cbFont.AutoSize = True
        Me.cbFont.Code = Nothing
        Me.cbFont.Editable = False
        Me.cbFont.FitToGrid = False
        Me.cbFont.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbFont.FixLanguage = False
        Me.cbFont.Glass = False
        Me.cbFont.HelpKeyword = Nothing
        Me.cbFont.HelpNamespace = Nothing
        Me.cbFont.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbFont.HelpString = Nothing
        Me.cbFont.Location = New System.Drawing.Point(955, 185)
        Me.cbFont.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbFont.Mark = False
        Me.cbFont.Name = "cbFont"
        Me.cbFont.OldName = ""
        Me.cbFont.ReducedEditable = False
        Me.cbFont.ShowHelp = False
        Me.cbFont.Size = New System.Drawing.Size(15, 14)
        Me.cbFont.TabIndex = 33
        Me.cbFont.TextOnlyEditable = False
        Me.cbFont.ToolTipText = ""
        Me.cbFont.UseVisualStyleBackColor = True
        '
        'lbFont
        '
        Me.lbFont.Editable = False
        Me.lbFont.FitToGrid = False
        Me.lbFont.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFont.FixLanguage = False
        Me.lbFont.Glass = False
        Me.lbFont.Heading = False
        Me.lbFont.HelpKeyword = Nothing
        Me.lbFont.HelpNamespace = Nothing
        Me.lbFont.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFont.HelpString = Nothing
        Me.lbFont.Location = New System.Drawing.Point(780, 186)
        Me.lbFont.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFont.Mark = False
        Me.lbFont.Name = "lbFont"
        Me.lbFont.ReducedEditable = False
        Me.lbFont.ShowHelp = False
        Me.lbFont.Size = New System.Drawing.Size(102, 18)
        Me.lbFont.TabIndex = 32
        Me.lbFont.Text = "Schriftglättung"
        Me.lbFont.TextOnlyEditable = False
        '
        'cbHighContrast
        '
        Me.cbHighContrast.AutoCheck = False
        Me.cbHighContrast.AutoSize = True
        Me.cbHighContrast.Code = Nothing
        Me.cbHighContrast.Editable = False
        Me.cbHighContrast.FitToGrid = False
        Me.cbHighContrast.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbHighContrast.FixLanguage = False
        Me.cbHighContrast.Glass = False
        Me.cbHighContrast.HelpKeyword = Nothing
        Me.cbHighContrast.HelpNamespace = Nothing
        Me.cbHighContrast.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbHighContrast.HelpString = Nothing
        Me.cbHighContrast.Location = New System.Drawing.Point(650, 158)
        Me.cbHighContrast.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbHighContrast.Mark = False
        Me.cbHighContrast.Name = "cbHighContrast"
        Me.cbHighContrast.OldName = ""
        Me.cbHighContrast.ReducedEditable = False
        Me.cbHighContrast.ShowHelp = False
        Me.cbHighContrast.Size = New System.Drawing.Size(15, 14)
        Me.cbHighContrast.TabIndex = 27
        Me.cbHighContrast.TextOnlyEditable = False
        Me.cbHighContrast.ToolTipText = ""
        Me.cbHighContrast.UseVisualStyleBackColor = True
        '
        'lbHighContrast
        '
        Me.lbHighContrast.Editable = False
        Me.lbHighContrast.FitToGrid = False
        Me.lbHighContrast.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHighContrast.FixLanguage = False
        Me.lbHighContrast.Glass = False
        Me.lbHighContrast.Heading = False
        Me.lbHighContrast.HelpKeyword = Nothing
        Me.lbHighContrast.HelpNamespace = Nothing
        Me.lbHighContrast.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHighContrast.HelpString = Nothing
        Me.lbHighContrast.Location = New System.Drawing.Point(499, 158)
        Me.lbHighContrast.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbHighContrast.Mark = False
        Me.lbHighContrast.Name = "lbHighContrast"
        Me.lbHighContrast.ReducedEditable = False
        Me.lbHighContrast.ShowHelp = False
        Me.lbHighContrast.Size = New System.Drawing.Size(141, 18)
        Me.lbHighContrast.TabIndex = 26
        Me.lbHighContrast.Text = "Hoher Kontrast"
        Me.lbHighContrast.TextOnlyEditable = False
        '
        'dfVirtual
        '
        Me.dfVirtual.AutoTime = False
        Me.dfVirtual.BackColor = System.Drawing.SystemColors.Control
        Me.dfVirtual.Code = Nothing
        Me.dfVirtual.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVirtual.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfVirtual.Editable = False
        Me.dfVirtual.ErrorProvider = True
        Me.dfVirtual.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfVirtual.FitToGrid = False
        Me.dfVirtual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVirtual.FixLanguage = False
        Me.dfVirtual.Format = ""
        Me.dfVirtual.HelpKeyword = Nothing
        Me.dfVirtual.HelpNamespace = Nothing
        Me.dfVirtual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVirtual.HelpString = Nothing
        Me.dfVirtual.Location = New System.Drawing.Point(650, 92)
        Me.dfVirtual.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVirtual.Mark = False
        Me.dfVirtual.Mask = ""
        Me.dfVirtual.MaxValue = 0R
        Me.dfVirtual.MinValue = 0R
        Me.dfVirtual.Name = "dfVirtual"
        Me.dfVirtual.OldName = ""
        Me.dfVirtual.PrimaryKey = False
        Me.dfVirtual.PrimaryKeyIndex = 0
        Me.dfVirtual.ReadOnly = True
        Me.dfVirtual.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVirtual.ReadOnlyField = True
        Me.dfVirtual.ReducedEditable = False
        Me.dfVirtual.ShowHelp = False
        Me.dfVirtual.Size = New System.Drawing.Size(322, 23)
        Me.dfVirtual.SubMask = ""
        Me.dfVirtual.TabIndex = 23
        Me.dfVirtual.TabStop = False
        Me.dfVirtual.TextOnlyEditable = False
        Me.dfVirtual.ToolTipText = ""
        Me.dfVirtual.Valence = 0
        Me.dfVirtual.Value = ""
        '
        'lbVirtual
        '
        Me.lbVirtual.Editable = False
        Me.lbVirtual.FitToGrid = False
        Me.lbVirtual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVirtual.FixLanguage = False
        Me.lbVirtual.Glass = False
        Me.lbVirtual.Heading = False
        Me.lbVirtual.HelpKeyword = Nothing
        Me.lbVirtual.HelpNamespace = Nothing
        Me.lbVirtual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVirtual.HelpString = Nothing
        Me.lbVirtual.Location = New System.Drawing.Point(499, 96)
        Me.lbVirtual.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVirtual.Mark = False
        Me.lbVirtual.Name = "lbVirtual"
        Me.lbVirtual.ReducedEditable = False
        Me.lbVirtual.ShowHelp = False
        Me.lbVirtual.Size = New System.Drawing.Size(144, 18)
        Me.lbVirtual.TabIndex = 22
        Me.lbVirtual.Text = "Virtuelle Auflösung "
        Me.lbVirtual.TextOnlyEditable = False
        '
        'dfMonitorCount
        '
        Me.dfMonitorCount.AutoTime = False
        Me.dfMonitorCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfMonitorCount.Code = Nothing
        Me.dfMonitorCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMonitorCount.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfMonitorCount.Editable = False
        Me.dfMonitorCount.ErrorProvider = True
        Me.dfMonitorCount.FieldType = Controls1.DataField.eFieldType2.none
        Me.dfMonitorCount.FitToGrid = False
        Me.dfMonitorCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMonitorCount.FixLanguage = False
        Me.dfMonitorCount.Format = ""
        Me.dfMonitorCount.HelpKeyword = Nothing
        Me.dfMonitorCount.HelpNamespace = Nothing
        Me.dfMonitorCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMonitorCount.HelpString = Nothing
        Me.dfMonitorCount.Location = New System.Drawing.Point(155, 32)
        Me.dfMonitorCount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMonitorCount.Mark = False
        Me.dfMonitorCount.Mask = ""
        Me.dfMonitorCount.MaxValue = 0R
        Me.dfMonitorCount.MinValue = 0R
        Me.dfMonitorCount.Name = "dfMonitorCount"
        Me.dfMonitorCount.OldName = ""
        Me.dfMonitorCount.PrimaryKey = False
        Me.dfMonitorCount.PrimaryKeyIndex = 0
        Me.dfMonitorCount.ReadOnly = True
        Me.dfMonitorCount.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMonitorCount.ReadOnlyField = True
        Me.dfMonitorCount.ReducedEditable = False
        Me.dfMonitorCount.ShowHelp = False
        Me.dfMonitorCount.Size = New System.Drawing.Size(322, 23)
        Me.dfMonitorCount.SubMask = ""
        Me.dfMonitorCount.TabIndex = 1
        Me.dfMonitorCount.TabStop = False
        Me.dfMonitorCount.TextOnlyEditable = False
        Me.dfMonitorCount.ToolTipText = ""
        Me.dfMonitorCount.Valence = 0
        Me.dfMonitorCount.Value = ""
        '
        'lbMonitorCount
        '
        Me.lbMonitorCount.Editable = False
        Me.lbMonitorCount.FitToGrid = False
        Me.lbMonitorCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMonitorCount.FixLanguage = False
        Me.lbMonitorCount.Glass = False
        Me.lbMonitorCount.Heading = False
        Me.lbMonitorCount.HelpKeyword = Nothing
        Me.lbMonitorCount.HelpNamespace = Nothing
        Me.lbMonitorCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMonitorCount.HelpString = Nothing
        Me.lbMonitorCount.Location = New System.Drawing.Point(7, 36)
        Me.lbMonitorCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMonitorCount.Mark = False
        Me.lbMonitorCount.Name = "lbMonitorCount"
        Me.lbMonitorCount.ReducedEditable = False
        Me.lbMonitorCount.ShowHelp = False
        Me.lbMonitorCount.Size = New System.Drawing.Size(141, 18)
        Me.lbMonitorCount.TabIndex = 0
        Me.lbMonitorCount.Text = "Anzahl der Monitore"
        Me.lbMonitorCount.TextOnlyEditable = False
        '
        'frGpu
        '
        Me.frGpu.Controls.Add(Me.coSettings)
        Me.frGpu.Controls.Add(Me.lbSettings)
        Me.frGpu.Controls.Add(Me.dfMaxRefresh)
        Me.frGpu.Controls.Add(Me.lbMaxRefresh)
        Me.frGpu.Controls.Add(Me.dfMinRefresh)
        Me.frGpu.Controls.Add(Me.lbMinRefresh)
        Me.frGpu.Controls.Add(Me.dfCurrentRefresh)
        Me.frGpu.Controls.Add(Me.lbCurrentRefresh)
        Me.frGpu.Controls.Add(Me.coName)
        Me.frGpu.Controls.Add(Me.dfAdapterDACType1)
        Me.frGpu.Controls.Add(Me.lbAdapterDACType1)
        Me.frGpu.Controls.Add(Me.dfVideoProcessor1)
        Me.frGpu.Controls.Add(Me.lbVideoProcessor1)
        Me.frGpu.Controls.Add(Me.dfVideoArchitecture1)
        Me.frGpu.Controls.Add(Me.lbVideoArchitecture1)
        Me.frGpu.Controls.Add(Me.dfVideoModeDescription1)
        Me.frGpu.Controls.Add(Me.lbVideoModeDescription1)
        Me.frGpu.Controls.Add(Me.dfVideoMemoryType1)
        Me.frGpu.Controls.Add(Me.lbVideoMemoryType1)
        Me.frGpu.Controls.Add(Me.dfAdapterRAM1)
        Me.frGpu.Controls.Add(Me.lbAdapterRAM1)
        Me.frGpu.Controls.Add(Me.dfDriverDate1)
        Me.frGpu.Controls.Add(Me.lbDriverDate1)
        Me.frGpu.Controls.Add(Me.dfDriverVersion1)
        Me.frGpu.Controls.Add(Me.lbDriverVersion1)
        Me.frGpu.Controls.Add(Me.dfAdapterCompatibility1)
        Me.frGpu.Controls.Add(Me.lbAdapterCompatibility1)
        Me.frGpu.Controls.Add(Me.lbName1)
        Me.frGpu.Editable = False
        Me.frGpu.FitToGrid = False
        Me.frGpu.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frGpu.FixLanguage = False
        Me.frGpu.Glass = False
        Me.frGpu.Location = New System.Drawing.Point(6, 7)
        Me.frGpu.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frGpu.Mark = False
        Me.frGpu.Name = "frGpu"
        Me.frGpu.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frGpu.ReducedEditable = False
        Me.frGpu.Root = False
        Me.frGpu.Size = New System.Drawing.Size(980, 252)
        Me.frGpu.TabIndex = 0
        Me.frGpu.TabStop = False
        Me.frGpu.Text = "Grafikkarten"
        Me.frGpu.TextOnlyEditable = False
        Me.frGpu.TranslateDeleteQuestion = ""
        '
        'coSettings
        '
        Me.coSettings.AutoCompleteInList = False
        Me.coSettings.BackColor = System.Drawing.SystemColors.Window
        Me.coSettings.Code = Nothing
        Me.coSettings.DropDownListAlternativeDrawMode = False
        Me.coSettings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coSettings.Editable = False
        Me.coSettings.FitToGrid = False
        Me.coSettings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coSettings.FixLanguage = False
        Me.coSettings.HelpKeyword = Nothing
        Me.coSettings.HelpNamespace = Nothing
        Me.coSettings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coSettings.HelpString = Nothing
        Me.coSettings.LanguageBox = False
        Me.coSettings.Location = New System.Drawing.Point(155, 208)
        Me.coSettings.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coSettings.Mark = False
        Me.coSettings.MaxDropDownItems = 15
        Me.coSettings.Name = "coSettings"
        Me.coSettings.NoTextSearchPatch = False
        Me.coSettings.OldName = ""
        Me.coSettings.PrimaryKey = False
        Me.coSettings.PrimaryKeyIndex = 0
        Me.coSettings.PrimayKeyList = False
        Me.coSettings.PrimayKeyListEmptyEntry = False
        Me.coSettings.ReadOnly = False
        Me.coSettings.ReducedEditable = False
        Me.coSettings.ShowHelp = False
        Me.coSettings.Size = New System.Drawing.Size(322, 23)
        Me.coSettings.SqlStatement = Nothing
        Me.coSettings.TabIndex = 13
        Me.coSettings.TextOnlyEditable = False
        Me.coSettings.ToolTipText = ""
        '
        'lbSettings
        '
        Me.lbSettings.Editable = False
        Me.lbSettings.FitToGrid = False
        Me.lbSettings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSettings.FixLanguage = False
        Me.lbSettings.Glass = False
        Me.lbSettings.Heading = False
        Me.lbSettings.HelpKeyword = Nothing
        Me.lbSettings.HelpNamespace = Nothing
        Me.lbSettings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSettings.HelpString = Nothing
        Me.lbSettings.Location = New System.Drawing.Point(7, 213)

    End Sub

End Class
