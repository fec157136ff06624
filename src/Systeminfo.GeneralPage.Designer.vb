Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
    '
    'lbOpticalDrives
    '
    Me.lbOpticalDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbOpticalDrives.HelpString = Nothing
    Me.lbOpticalDrives.Location = New System.Drawing.Point(354, 32)
    Me.lbOpticalDrives.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbOpticalDrives.Mark = False
    Me.lbOpticalDrives.Name = "lbOpticalDrives"
    Me.lbOpticalDrives.ReducedEditable = False
    Me.lbOpticalDrives.ShowHelp = False
    Me.lbOpticalDrives.Size = New System.Drawing.Size(125, 18)
    Me.lbOpticalDrives.TabIndex = 6
    Me.lbOpticalDrives.Text = "Optische Laufwerke"
    Me.lbOpticalDrives.TextAlign = System.Drawing.ContentAlignment.TopRight
    Me.lbOpticalDrives.TextOnlyEditable = False
    '
    'coOpticalDrives
    '
    Me.coOpticalDrives.AutoCompleteInList = False
    Me.coOpticalDrives.BackColor = System.Drawing.SystemColors.Window
    Me.coOpticalDrives.Code = Nothing
    Me.coOpticalDrives.DropDownListAlternativeDrawMode = False
    Me.coOpticalDrives.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coOpticalDrives.Editable = False
    Me.coOpticalDrives.FitToGrid = False
    Me.coOpticalDrives.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coOpticalDrives.FixLanguage = False
    Me.coOpticalDrives.HelpKeyword = Nothing
    Me.coOpticalDrives.HelpNamespace = Nothing
    Me.coOpticalDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coOpticalDrives.HelpString = Nothing
    Me.coOpticalDrives.LanguageBox = False
    Me.coOpticalDrives.Location = New System.Drawing.Point(503, 29)
    Me.coOpticalDrives.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.coOpticalDrives.Mark = False
    Me.coOpticalDrives.Name = "coOpticalDrives"
    Me.coOpticalDrives.NoTextSearchPatch = False
    Me.coOpticalDrives.OldName = ""
    Me.coOpticalDrives.PrimaryKey = False
    Me.coOpticalDrives.PrimaryKeyIndex = 0
    Me.coOpticalDrives.PrimayKeyList = False
    Me.coOpticalDrives.PrimayKeyListEmptyEntry = False
    Me.coOpticalDrives.ReadOnly = False
    Me.coOpticalDrives.ReducedEditable = False
    Me.coOpticalDrives.ShowHelp = False
    Me.coOpticalDrives.Size = New System.Drawing.Size(469, 23)
    Me.coOpticalDrives.SqlStatement = Nothing
    Me.coOpticalDrives.TabIndex = 7
    Me.coOpticalDrives.TextOnlyEditable = False
    Me.coOpticalDrives.ToolTipText = ""
    '
    'lbSerialPorts
    '
    Me.lbSerialPorts.Editable = False
    Me.lbSerialPorts.FitToGrid = False
    Me.lbSerialPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbSerialPorts.FixLanguage = False
    Me.lbSerialPorts.Glass = False
    Me.lbSerialPorts.Heading = False
    Me.lbSerialPorts.HelpKeyword = Nothing
    Me.lbSerialPorts.HelpNamespace = Nothing
    Me.lbSerialPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbSerialPorts.HelpString = Nothing
    Me.lbSerialPorts.Location = New System.Drawing.Point(7, 63)
    Me.lbSerialPorts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbSerialPorts.Mark = False
    Me.lbSerialPorts.Name = "lbSerialPorts"
    Me.lbSerialPorts.ReducedEditable = False
    Me.lbSerialPorts.ShowHelp = False
    Me.lbSerialPorts.Size = New System.Drawing.Size(88, 18)
    Me.lbSerialPorts.TabIndex = 2
    Me.lbSerialPorts.Text = "Serielle Ports"
    Me.lbSerialPorts.TextOnlyEditable = False
    '
    'lbParallelPorts
    '
    Me.lbParallelPorts.Editable = False
    Me.lbParallelPorts.FitToGrid = False
    Me.lbParallelPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbParallelPorts.FixLanguage = False
    Me.lbParallelPorts.Glass = False
    Me.lbParallelPorts.Heading = False
    Me.lbParallelPorts.HelpKeyword = Nothing
    Me.lbParallelPorts.HelpNamespace = Nothing
    Me.lbParallelPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbParallelPorts.HelpString = Nothing
    Me.lbParallelPorts.Location = New System.Drawing.Point(7, 32)
    Me.lbParallelPorts.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbParallelPorts.Mark = False
    Me.lbParallelPorts.Name = "lbParallelPorts"
    Me.lbParallelPorts.ReducedEditable = False
    Me.lbParallelPorts.ShowHelp = False
    Me.lbParallelPorts.Size = New System.Drawing.Size(141, 18)
    Me.lbParallelPorts.TabIndex = 0
    Me.lbParallelPorts.Text = "Parallele Ports"
    Me.lbParallelPorts.TextOnlyEditable = False
    '
    'coSerialPorts
    '
    Me.coSerialPorts.AutoCompleteInList = False
    Me.coSerialPorts.BackColor = System.Drawing.SystemColors.Window
    Me.coSerialPorts.Code = Nothing
    Me.coSerialPorts.DropDownListAlternativeDrawMode = False
    Me.coSerialPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coSerialPorts.Editable = False
    Me.coSerialPorts.FitToGrid = False
    Me.coSerialPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coSerialPorts.FixLanguage = False
    Me.coSerialPorts.HelpKeyword = Nothing
    Me.coSerialPorts.HelpNamespace = Nothing
    Me.coSerialPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coSerialPorts.HelpString = Nothing
    Me.coSerialPorts.LanguageBox = False
    Me.coSerialPorts.Location = New System.Drawing.Point(155, 60)
    Me.coSerialPorts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.coSerialPorts.Mark = False
    Me.coSerialPorts.Name = "coSerialPorts"
    Me.coSerialPorts.NoTextSearchPatch = False
    Me.coSerialPorts.OldName = ""
    Me.coSerialPorts.PrimaryKey = False
    Me.coSerialPorts.PrimaryKeyIndex = 0
    Me.coSerialPorts.PrimayKeyList = False
    Me.coSerialPorts.PrimayKeyListEmptyEntry = False
    Me.coSerialPorts.ReadOnly = False
    Me.coSerialPorts.ReducedEditable = False
    Me.coSerialPorts.ShowHelp = False
    Me.coSerialPorts.Size = New System.Drawing.Size(86, 23)
    Me.coSerialPorts.SqlStatement = Nothing
    Me.coSerialPorts.TabIndex = 3
    Me.coSerialPorts.TextOnlyEditable = False
    Me.coSerialPorts.ToolTipText = ""
    '
    'coParallelPorts
    '
    Me.coParallelPorts.AutoCompleteInList = False
    Me.coParallelPorts.BackColor = System.Drawing.SystemColors.Window
    Me.coParallelPorts.Code = Nothing
    Me.coParallelPorts.DropDownListAlternativeDrawMode = False
    Me.coParallelPorts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coParallelPorts.Editable = False
    Me.coParallelPorts.FitToGrid = False
    Me.coParallelPorts.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coParallelPorts.FixLanguage = False
    Me.coParallelPorts.HelpKeyword = Nothing
    Me.coParallelPorts.HelpNamespace = Nothing
    Me.coParallelPorts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coParallelPorts.HelpString = Nothing
    Me.coParallelPorts.LanguageBox = False
    Me.coParallelPorts.Location = New System.Drawing.Point(155, 29)
    Me.coParallelPorts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.coParallelPorts.Mark = False
    Me.coParallelPorts.Name = "coParallelPorts"
    Me.coParallelPorts.NoTextSearchPatch = False
    Me.coParallelPorts.OldName = ""
    Me.coParallelPorts.PrimaryKey = False
    Me.coParallelPorts.PrimaryKeyIndex = 0
    Me.coParallelPorts.PrimayKeyList = False
    Me.coParallelPorts.PrimayKeyListEmptyEntry = False
    Me.coParallelPorts.ReadOnly = False
    Me.coParallelPorts.ReducedEditable = False
    Me.coParallelPorts.ShowHelp = False
    Me.coParallelPorts.Size = New System.Drawing.Size(86, 23)
    Me.coParallelPorts.SqlStatement = Nothing
    Me.coParallelPorts.TabIndex = 1
    Me.coParallelPorts.TextOnlyEditable = False
    Me.coParallelPorts.ToolTipText = ""
    '
    'tbMain
    '
    Me.tbMain.Controls.Add(Me.tpGenerally)
    Me.tbMain.Controls.Add(Me.tpHardware)
    Me.tbMain.Controls.Add(Me.tpGraphic)
    Me.tbMain.Controls.Add(Me.tpInternet)
    Me.tbMain.Controls.Add(Me.tpPrinter)
    Me.tbMain.Controls.Add(Me.tpCulture)
    Me.tbMain.Controls.Add(Me.tpDatabase)
    Me.tbMain.Controls.Add(Me.tpApplication)
    Me.tbMain.Location = New System.Drawing.Point(4, 37)
    Me.tbMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.tbMain.Name = "tbMain"
    Me.tbMain.SelectedIndex = 0
    Me.tbMain.Size = New System.Drawing.Size(1000, 546)
    Me.tbMain.TabIndex = 1
    '
    'tpGenerally
    '
    Me.tpGenerally.Controls.Add(Me.frMyProgram)
    Me.tpGenerally.Controls.Add(Me.frFrameworks)
    Me.tpGenerally.Controls.Add(Me.frPrograms)
    Me.tpGenerally.Controls.Add(Me.frSysteminfo)
    Me.tpGenerally.Location = New System.Drawing.Point(4, 24)
    Me.tpGenerally.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.tpGenerally.Name = "tpGenerally"
    Me.tpGenerally.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.tpGenerally.Size = New System.Drawing.Size(992, 518)
    Me.tpGenerally.TabIndex = 0
    Me.tpGenerally.Text = "Allgemein"
    Me.tpGenerally.UseVisualStyleBackColor = True
    '
    'frMyProgram
    '
    Me.frMyProgram.Controls.Add(Me.lbProgrammDate)
    Me.frMyProgram.Controls.Add(Me.dfModus)
    Me.frMyProgram.Controls.Add(Me.lbModus)
    Me.frMyProgram.Controls.Add(Me.dfApplicationPath)
    Me.frMyProgram.Controls.Add(Me.lbApplicationPath)
    Me.frMyProgram.Controls.Add(Me.lbProgramm)
    Me.frMyProgram.Controls.Add(Me.dfApplicationName)
    Me.frMyProgram.Controls.Add(Me.lbApplicationName)
    Me.frMyProgram.Controls.Add(Me.dfProgrammDate)
    Me.frMyProgram.Controls.Add(Me.dfProgramm)
    Me.frMyProgram.Editable = False
    Me.frMyProgram.FitToGrid = False
    Me.frMyProgram.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frMyProgram.FixLanguage = False
    Me.frMyProgram.Glass = False
    Me.frMyProgram.Location = New System.Drawing.Point(6, 415)
    Me.frMyProgram.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frMyProgram.Mark = False
    Me.frMyProgram.Name = "frMyProgram"
    Me.frMyProgram.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frMyProgram.ReducedEditable = False
    Me.frMyProgram.Root = False
    Me.frMyProgram.Size = New System.Drawing.Size(980, 93)
    Me.frMyProgram.TabIndex = 3
    Me.frMyProgram.TabStop = False
    Me.frMyProgram.Text = "Dieses Programm"
    Me.frMyProgram.TextOnlyEditable = False
    Me.frMyProgram.TranslateDeleteQuestion = ""
    '
    'lbProgrammDate
    '
    Me.lbProgrammDate.Editable = False
    Me.lbProgrammDate.FitToGrid = False
    Me.lbProgrammDate.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbProgrammDate.FixLanguage = False
    Me.lbProgrammDate.Glass = False
    Me.lbProgrammDate.Heading = False
    Me.lbProgrammDate.HelpKeyword = Nothing
    Me.lbProgrammDate.HelpNamespace = Nothing
    Me.lbProgrammDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbProgrammDate.HelpString = Nothing
    Me.lbProgrammDate.Location = New System.Drawing.Point(788, 30)
    Me.lbProgrammDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbProgrammDate.Mark = False
    Me.lbProgrammDate.Name = "lbProgrammDate"
    Me.lbProgrammDate.ReducedEditable = False
    Me.lbProgrammDate.ShowHelp = False
    Me.lbProgrammDate.Size = New System.Drawing.Size(40, 18)
    Me.lbProgrammDate.TabIndex = 6
    Me.lbProgrammDate.Text = "vom"
    Me.lbProgrammDate.TextOnlyEditable = False
    '
    'dfModus
    '
    Me.dfModus.AutoTime = False
    Me.dfModus.BackColor = System.Drawing.SystemColors.Control
    Me.dfModus.Code = Nothing
    Me.dfModus.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfModus.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfModus.Editable = False
    Me.dfModus.ErrorProvider = True
    Me.dfModus.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfModus.FitToGrid = False
    Me.dfModus.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfModus.FixLanguage = False
    Me.dfModus.Format = ""
    Me.dfModus.HelpKeyword = Nothing
    Me.dfModus.HelpNamespace = Nothing
    Me.dfModus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfModus.HelpString = Nothing
    Me.dfModus.Location = New System.Drawing.Point(650, 55)
    Me.dfModus.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfModus.Mark = False
    Me.dfModus.Mask = ""
    Me.dfModus.MaxValue = 0R
    Me.dfModus.MinValue = 0R
    Me.dfModus.Name = "dfModus"
    Me.dfModus.OldName = ""
    Me.dfModus.PrimaryKey = False
    Me.dfModus.PrimaryKeyIndex = 0
    Me.dfModus.ReadOnly = True
    Me.dfModus.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfModus.ReadOnlyField = True
    Me.dfModus.ReducedEditable = False
    Me.dfModus.ShowHelp = False
    Me.dfModus.Size = New System.Drawing.Size(322, 23)
    Me.dfModus.SubMask = ""
    Me.dfModus.TabIndex = 0
    Me.dfModus.TabStop = False
    Me.dfModus.TextOnlyEditable = False
    Me.dfModus.ToolTipText = ""
    Me.dfModus.Valence = CType(0, Short)
    Me.dfModus.Value = ""
    '
    'lbModus
    '
    Me.lbModus.Editable = False
    Me.lbModus.FitToGrid = False
    Me.lbModus.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbModus.FixLanguage = False
    Me.lbModus.Glass = False
    Me.lbModus.Heading = False
    Me.lbModus.HelpKeyword = Nothing
    Me.lbModus.HelpNamespace = Nothing
    Me.lbModus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbModus.HelpString = Nothing
    Me.lbModus.Location = New System.Drawing.Point(499, 59)
    Me.lbModus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbModus.Mark = False
    Me.lbModus.Name = "lbModus"
    Me.lbModus.ReducedEditable = False
    Me.lbModus.ShowHelp = False
    Me.lbModus.Size = New System.Drawing.Size(70, 18)
    Me.lbModus.TabIndex = 9
    Me.lbModus.Text = "Modus"
    Me.lbModus.TextOnlyEditable = False
    '
    'dfApplicationPath
    '
    Me.dfApplicationPath.AutoTime = False
    Me.dfApplicationPath.BackColor = System.Drawing.SystemColors.Control
    Me.dfApplicationPath.Code = Nothing
    Me.dfApplicationPath.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfApplicationPath.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfApplicationPath.Editable = False
    Me.dfApplicationPath.ErrorProvider = True
    Me.dfApplicationPath.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfApplicationPath.FitToGrid = False
    Me.dfApplicationPath.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfApplicationPath.FixLanguage = False
    Me.dfApplicationPath.Format = ""
    Me.dfApplicationPath.HelpKeyword = Nothing
    Me.dfApplicationPath.HelpNamespace = Nothing
    Me.dfApplicationPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfApplicationPath.HelpString = Nothing
    Me.dfApplicationPath.Location = New System.Drawing.Point(155, 55)
    Me.dfApplicationPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfApplicationPath.Mark = False
    Me.dfApplicationPath.Mask = ""
    Me.dfApplicationPath.MaxValue = 0R
    Me.dfApplicationPath.MinValue = 0R
    Me.dfApplicationPath.Name = "dfApplicationPath"
    Me.dfApplicationPath.OldName = ""
    Me.dfApplicationPath.PrimaryKey = False
    Me.dfApplicationPath.PrimaryKeyIndex = 0
    Me.dfApplicationPath.ReadOnly = True
    Me.dfApplicationPath.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfApplicationPath.ReadOnlyField = True
    Me.dfApplicationPath.ReducedEditable = False
    Me.dfApplicationPath.ShowHelp = False
    Me.dfApplicationPath.Size = New System.Drawing.Size(322, 23)
    Me.dfApplicationPath.SubMask = ""
    Me.dfApplicationPath.TabIndex = 3
    Me.dfApplicationPath.TabStop = False
    Me.dfApplicationPath.TextOnlyEditable = False
    Me.dfApplicationPath.ToolTipText = ""
    Me.dfApplicationPath.Valence = CType(0, Short)
    Me.dfApplicationPath.Value = ""
    '
    'lbApplicationPath
    '
    Me.lbApplicationPath.Editable = False
    Me.lbApplicationPath.FitToGrid = False
    Me.lbApplicationPath.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbApplicationPath.FixLanguage = False
    Me.lbApplicationPath.Glass = False
    Me.lbApplicationPath.Heading = False
    Me.lbApplicationPath.HelpKeyword = Nothing
    Me.lbApplicationPath.HelpNamespace = Nothing
    Me.lbApplicationPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbApplicationPath.HelpString = Nothing
    Me.lbApplicationPath.Location = New System.Drawing.Point(7, 59)
    Me.lbApplicationPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbApplicationPath.Mark = False
    Me.lbApplicationPath.Name = "lbApplicationPath"
    Me.lbApplicationPath.ReducedEditable = False
    Me.lbApplicationPath.ShowHelp = False
    Me.lbApplicationPath.Size = New System.Drawing.Size(105, 18)
    Me.lbApplicationPath.TabIndex = 2
    Me.lbApplicationPath.Text = "Dateipfad"
    Me.lbApplicationPath.TextOnlyEditable = False
    '
    'lbProgramm
    '
    Me.lbProgramm.Editable = False
    Me.lbProgramm.FitToGrid = False
    Me.lbProgramm.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbProgramm.FixLanguage = False
    Me.lbProgramm.Glass = False
    Me.lbProgramm.Heading = False
    Me.lbProgramm.HelpKeyword = Nothing
    Me.lbProgramm.HelpNamespace = Nothing
    Me.lbProgramm.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbProgramm.HelpString = Nothing
    Me.lbProgramm.Location = New System.Drawing.Point(498, 29)
    Me.lbProgramm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbProgramm.Mark = False
    Me.lbProgramm.Name = "lbProgramm"
    Me.lbProgramm.ReducedEditable = False
    Me.lbProgramm.ShowHelp = False
    Me.lbProgramm.Size = New System.Drawing.Size(70, 18)
    Me.lbProgramm.TabIndex = 4
    Me.lbProgramm.Text = "Version"
    Me.lbProgramm.TextOnlyEditable = False
    '
    'dfApplicationName
    '
    Me.dfApplicationName.AutoTime = False
    Me.dfApplicationName.BackColor = System.Drawing.SystemColors.Control
    Me.dfApplicationName.Code = Nothing
    Me.dfApplicationName.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfApplicationName.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfApplicationName.Editable = False
    Me.dfApplicationName.ErrorProvider = True
    Me.dfApplicationName.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfApplicationName.FitToGrid = False
    Me.dfApplicationName.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfApplicationName.FixLanguage = False
    Me.dfApplicationName.Format = ""
    Me.dfApplicationName.HelpKeyword = Nothing
    Me.dfApplicationName.HelpNamespace = Nothing
    Me.dfApplicationName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfApplicationName.HelpString = Nothing
    Me.dfApplicationName.Location = New System.Drawing.Point(155, 25)
    Me.dfApplicationName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfApplicationName.Mark = False
    Me.dfApplicationName.Mask = ""
    Me.dfApplicationName.MaxValue = 0R
    Me.dfApplicationName.MinValue = 0R
    Me.dfApplicationName.Name = "dfApplicationName"
    Me.dfApplicationName.OldName = ""
    Me.dfApplicationName.PrimaryKey = False
    Me.dfApplicationName.PrimaryKeyIndex = 0
    Me.dfApplicationName.ReadOnly = True
    Me.dfApplicationName.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfApplicationName.ReadOnlyField = True
    Me.dfApplicationName.ReducedEditable = False
    Me.dfApplicationName.ShowHelp = False
    Me.dfApplicationName.Size = New System.Drawing.Size(322, 23)
    Me.dfApplicationName.SubMask = ""
    Me.dfApplicationName.TabIndex = 1
    Me.dfApplicationName.TabStop = False
    Me.dfApplicationName.TextOnlyEditable = False
    Me.dfApplicationName.ToolTipText = ""
    Me.dfApplicationName.Valence = CType(0, Short)
    Me.dfApplicationName.Value = ""
    '
    'lbApplicationName
    '
    Me.lbApplicationName.Editable = False
    Me.lbApplicationName.FitToGrid = False
    Me.lbApplicationName.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbApplicationName.FixLanguage = False
    Me.lbApplicationName.Glass = False
    Me.lbApplicationName.Heading = False
    Me.lbApplicationName.HelpKeyword = Nothing
    Me.lbApplicationName.HelpNamespace = Nothing
    Me.lbApplicationName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbApplicationName.HelpString = Nothing
    Me.lbApplicationName.Location = New System.Drawing.Point(7, 29)
    Me.lbApplicationName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbApplicationName.Mark = False
    Me.lbApplicationName.Name = "lbApplicationName"
    Me.lbApplicationName.ReducedEditable = False
    Me.lbApplicationName.ShowHelp = False
    Me.lbApplicationName.Size = New System.Drawing.Size(144, 18)
    Me.lbApplicationName.TabIndex = 0
    Me.lbApplicationName.Text = "Name"
    Me.lbApplicationName.TextOnlyEditable = False
    '
    'dfProgrammDate
    '
    Me.dfProgrammDate.AutoTime = False
    Me.dfProgrammDate.BackColor = System.Drawing.SystemColors.Control
    Me.dfProgrammDate.Code = Nothing
    Me.dfProgrammDate.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfProgrammDate.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfProgrammDate.Editable = False
    Me.dfProgrammDate.ErrorProvider = True
    Me.dfProgrammDate.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfProgrammDate.FitToGrid = False
    Me.dfProgrammDate.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfProgrammDate.FixLanguage = False
    Me.dfProgrammDate.Format = ""
    Me.dfProgrammDate.HelpKeyword = Nothing
    Me.dfProgrammDate.HelpNamespace = Nothing
    Me.dfProgrammDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfProgrammDate.HelpString = Nothing
    Me.dfProgrammDate.Location = New System.Drawing.Point(834, 25)
    Me.dfProgrammDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfProgrammDate.Mark = False
    Me.dfProgrammDate.Mask = ""
    Me.dfProgrammDate.MaxValue = 0R
    Me.dfProgrammDate.MinValue = 0R
    Me.dfProgrammDate.Name = "dfProgrammDate"
    Me.dfProgrammDate.OldName = ""
    Me.dfProgrammDate.PrimaryKey = False
    Me.dfProgrammDate.PrimaryKeyIndex = 0
    Me.dfProgrammDate.ReadOnly = True
    Me.dfProgrammDate.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfProgrammDate.ReadOnlyField = True
    Me.dfProgrammDate.ReducedEditable = False
    Me.dfProgrammDate.ShowHelp = False
    Me.dfProgrammDate.Size = New System.Drawing.Size(138, 23)
    Me.dfProgrammDate.SubMask = ""
    Me.dfProgrammDate.TabIndex = 8
    Me.dfProgrammDate.TabStop = False
    Me.dfProgrammDate.TextOnlyEditable = False
    Me.dfProgrammDate.ToolTipText = ""
    Me.dfProgrammDate.Valence = CType(0, Short)
    Me.dfProgrammDate.Value = ""
    '
    'dfProgramm
    '
    Me.dfProgramm.AutoTime = False
    Me.dfProgramm.BackColor = System.Drawing.SystemColors.Control
    Me.dfProgramm.Code = Nothing
    Me.dfProgramm.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfProgramm.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfProgramm.Editable = False
    Me.dfProgramm.ErrorProvider = True
    Me.dfProgramm.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfProgramm.FitToGrid = False
    Me.dfProgramm.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfProgramm.FixLanguage = False
    Me.dfProgramm.Format = ""
    Me.dfProgramm.HelpKeyword = Nothing
    Me.dfProgramm.HelpNamespace = Nothing
    Me.dfProgramm.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfProgramm.HelpString = Nothing
    Me.dfProgramm.Location = New System.Drawing.Point(650, 25)
    Me.dfProgramm.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfProgramm.Mark = False
    Me.dfProgramm.Mask = ""
    Me.dfProgramm.MaxValue = 0R
    Me.dfProgramm.MinValue = 0R
    Me.dfProgramm.Name = "dfProgramm"
    Me.dfProgramm.OldName = ""
    Me.dfProgramm.PrimaryKey = False
    Me.dfProgramm.PrimaryKeyIndex = 0
    Me.dfProgramm.ReadOnly = True
    Me.dfProgramm.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfProgramm.ReadOnlyField = True
    Me.dfProgramm.ReducedEditable = False
    Me.dfProgramm.ShowHelp = False
    Me.dfProgramm.Size = New System.Drawing.Size(118, 23)
    Me.dfProgramm.SubMask = ""
    Me.dfProgramm.TabIndex = 5
    Me.dfProgramm.TabStop = False
    Me.dfProgramm.TextOnlyEditable = False
    Me.dfProgramm.ToolTipText = ""
    Me.dfProgramm.Valence = CType(0, Short)
    Me.dfProgramm.Value = ""
    '
    'frFrameworks
    '
    Me.frFrameworks.Controls.Add(Me.dfFramework)
    Me.frFrameworks.Controls.Add(Me.lbFramework)
    Me.frFrameworks.Controls.Add(Me.coJava)
    Me.frFrameworks.Controls.Add(Me.lbJava)
    Me.frFrameworks.Controls.Add(Me.coNet)
    Me.frFrameworks.Controls.Add(Me.lbNet)
    Me.frFrameworks.Editable = False
    Me.frFrameworks.FitToGrid = False
    Me.frFrameworks.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frFrameworks.FixLanguage = False
    Me.frFrameworks.Glass = False
    Me.frFrameworks.Location = New System.Drawing.Point(6, 142)
    Me.frFrameworks.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frFrameworks.Mark = False
    Me.frFrameworks.Name = "frFrameworks"
    Me.frFrameworks.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frFrameworks.ReducedEditable = False
    Me.frFrameworks.Root = False
    Me.frFrameworks.Size = New System.Drawing.Size(980, 105)
    Me.frFrameworks.TabIndex = 1
    Me.frFrameworks.TabStop = False
    Me.frFrameworks.Text = "Installierte Laufzeitumgebungen"
    Me.frFrameworks.TextOnlyEditable = False
    Me.frFrameworks.TranslateDeleteQuestion = ""
    '
    'dfFramework
    '
    Me.dfFramework.AutoTime = False
    Me.dfFramework.BackColor = System.Drawing.SystemColors.Control
    Me.dfFramework.Code = Nothing
    Me.dfFramework.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfFramework.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfFramework.Editable = False
    Me.dfFramework.ErrorProvider = True
    Me.dfFramework.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfFramework.FitToGrid = False
    Me.dfFramework.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfFramework.FixLanguage = False
    Me.dfFramework.Format = ""
    Me.dfFramework.HelpKeyword = Nothing
    Me.dfFramework.HelpNamespace = Nothing
    Me.dfFramework.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfFramework.HelpString = Nothing
    Me.dfFramework.Location = New System.Drawing.Point(296, 65)
    Me.dfFramework.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfFramework.Mark = False
    Me.dfFramework.Mask = ""
    Me.dfFramework.MaxValue = 0R
    Me.dfFramework.MinValue = 0R
    Me.dfFramework.Name = "dfFramework"
    Me.dfFramework.OldName = ""
    Me.dfFramework.PrimaryKey = False
    Me.dfFramework.PrimaryKeyIndex = 0
    Me.dfFramework.ReadOnly = True
    Me.dfFramework.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfFramework.ReadOnlyField = True
    Me.dfFramework.ReducedEditable = False
    Me.dfFramework.ShowHelp = False
    Me.dfFramework.Size = New System.Drawing.Size(181, 23)
    Me.dfFramework.SubMask = ""
    Me.dfFramework.TabIndex = 3
    Me.dfFramework.TabStop = False
    Me.dfFramework.TextOnlyEditable = False
    Me.dfFramework.ToolTipText = ""
    Me.dfFramework.Valence = CType(0, Short)
    Me.dfFramework.Value = ""
    '
    'lbFramework
    '
    Me.lbFramework.Editable = False
    Me.lbFramework.FitToGrid = False
    Me.lbFramework.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbFramework.FixLanguage = False
    Me.lbFramework.Glass = False
    Me.lbFramework.Heading = False
    Me.lbFramework.HelpKeyword = Nothing
    Me.lbFramework.HelpNamespace = Nothing
    Me.lbFramework.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbFramework.HelpString = Nothing
    Me.lbFramework.Location = New System.Drawing.Point(7, 68)
    Me.lbFramework.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbFramework.Mark = False
    Me.lbFramework.Name = "lbFramework"
    Me.lbFramework.ReducedEditable = False
    Me.lbFramework.ShowHelp = False
    Me.lbFramework.Size = New System.Drawing.Size(282, 18)
    Me.lbFramework.TabIndex = 2
    Me.lbFramework.Text = "Aktuelle .Net Framework Laufzeitumgebung"
    Me.lbFramework.TextOnlyEditable = False
    '
    'coJava
    '
    Me.coJava.AutoCompleteInList = False
    Me.coJava.BackColor = System.Drawing.SystemColors.Window
    Me.coJava.Code = Nothing
    Me.coJava.DropDownListAlternativeDrawMode = False
    Me.coJava.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coJava.Editable = False
    Me.coJava.FitToGrid = False
    Me.coJava.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coJava.FixLanguage = False
    Me.coJava.HelpKeyword = Nothing
    Me.coJava.HelpNamespace = Nothing
    Me.coJava.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coJava.HelpString = Nothing
    Me.coJava.LanguageBox = False
    Me.coJava.Location = New System.Drawing.Point(650, 32)
    Me.coJava.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.coJava.Mark = False
    Me.coJava.Name = "coJava"
    Me.coJava.NoTextSearchPatch = False
    Me.coJava.OldName = ""
    Me.coJava.PrimaryKey = False
    Me.coJava.PrimaryKeyIndex = 0
    Me.coJava.PrimayKeyList = False
    Me.coJava.PrimayKeyListEmptyEntry = False
    Me.coJava.ReadOnly = False
    Me.coJava.ReducedEditable = False
    Me.coJava.ShowHelp = False
    Me.coJava.Size = New System.Drawing.Size(322, 23)
    Me.coJava.SqlStatement = Nothing
    Me.coJava.TabIndex = 5
    Me.coJava.TextOnlyEditable = False
    Me.coJava.ToolTipText = ""
    '
    'lbJava
    '
    Me.lbJava.Editable = False
    Me.lbJava.FitToGrid = False
    Me.lbJava.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbJava.FixLanguage = False
    Me.lbJava.Glass = False
    Me.lbJava.Heading = False
    Me.lbJava.HelpKeyword = Nothing
    Me.lbJava.HelpNamespace = Nothing
    Me.lbJava.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbJava.HelpString = Nothing
    Me.lbJava.Location = New System.Drawing.Point(498, 35)
    Me.lbJava.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbJava.Mark = False
    Me.lbJava.Name = "lbJava"
    Me.lbJava.ReducedEditable = False
    Me.lbJava.ShowHelp = False
    Me.lbJava.Size = New System.Drawing.Size(108, 18)
    Me.lbJava.TabIndex = 4
    Me.lbJava.Text = "Java"
    Me.lbJava.TextOnlyEditable = False
    '
    'coNet
    '
    Me.coNet.AutoCompleteInList = False
    Me.coNet.BackColor = System.Drawing.SystemColors.Window
    Me.coNet.Code = Nothing
    Me.coNet.DropDownListAlternativeDrawMode = False
    Me.coNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.coNet.Editable = False
    Me.coNet.FitToGrid = False
    Me.coNet.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.coNet.FixLanguage = False
    Me.coNet.HelpKeyword = Nothing
    Me.coNet.HelpNamespace = Nothing
    Me.coNet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.coNet.HelpString = Nothing
    Me.coNet.LanguageBox = False
    Me.coNet.Location = New System.Drawing.Point(155, 33)
    Me.coNet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.coNet.Mark = False
    Me.coNet.Name = "coNet"
    Me.coNet.NoTextSearchPatch = False
    Me.coNet.OldName = ""
    Me.coNet.PrimaryKey = False
    Me.coNet.PrimaryKeyIndex = 0
    Me.coNet.PrimayKeyList = False
    Me.coNet.PrimayKeyListEmptyEntry = False
    Me.coNet.ReadOnly = False
    Me.coNet.ReducedEditable = False
    Me.coNet.ShowHelp = False
    Me.coNet.Size = New System.Drawing.Size(322, 23)
    Me.coNet.SqlStatement = Nothing
    Me.coNet.TabIndex = 1
    Me.coNet.TextOnlyEditable = False
    Me.coNet.ToolTipText = ""
    '
    'lbNet
    '
    Me.lbNet.Editable = False
    Me.lbNet.FitToGrid = False
    Me.lbNet.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbNet.FixLanguage = False
    Me.lbNet.Glass = False
    Me.lbNet.Heading = False
    Me.lbNet.HelpKeyword = Nothing
    Me.lbNet.HelpNamespace = Nothing
    Me.lbNet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbNet.HelpString = Nothing
    Me.lbNet.Location = New System.Drawing.Point(6, 36)
    Me.lbNet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbNet.Mark = False
    Me.lbNet.Name = "lbNet"
    Me.lbNet.ReducedEditable = False
    Me.lbNet.ShowHelp = False
    Me.lbNet.Size = New System.Drawing.Size(108, 18)
    Me.lbNet.TabIndex = 0
    Me.lbNet.Text = ".Net Framework"
    Me.lbNet.TextOnlyEditable = False
    '
    'frPrograms
    '
    Me.frPrograms.Controls.Add(Me.lbEMail)
    Me.frPrograms.Controls.Add(Me.dfEMail)
    Me.frPrograms.Controls.Add(Me.dfZip)
    Me.frPrograms.Controls.Add(Me.lbZip)
    Me.frPrograms.Controls.Add(Me.lbBrowser)
    Me.frPrograms.Controls.Add(Me.dfBrowser)
    Me.frPrograms.Controls.Add(Me.dfInstaller)
    Me.frPrograms.Controls.Add(Me.lbInstaller)
    Me.frPrograms.Controls.Add(Me.dfWordNew)
    Me.frPrograms.Controls.Add(Me.lbWordNew)
    Me.frPrograms.Controls.Add(Me.dfOO)
    Me.frPrograms.Controls.Add(Me.lbOO)
    Me.frPrograms.Controls.Add(Me.dfWord)
    Me.frPrograms.Controls.Add(Me.lbWord)
    Me.frPrograms.Controls.Add(Me.dfPdf)
    Me.frPrograms.Controls.Add(Me.lbPdf)
    Me.frPrograms.Editable = False
    Me.frPrograms.FitToGrid = False
    Me.frPrograms.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frPrograms.FixLanguage = False
    Me.frPrograms.Glass = False
    Me.frPrograms.Location = New System.Drawing.Point(6, 254)
    Me.frPrograms.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frPrograms.Mark = False
    Me.frPrograms.Name = "frPrograms"
    Me.frPrograms.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.frPrograms.ReducedEditable = False
    Me.frPrograms.Root = False
    Me.frPrograms.Size = New System.Drawing.Size(980, 155)
    Me.frPrograms.TabIndex = 2
    Me.frPrograms.TabStop = False
    Me.frPrograms.Text = "Installierte Programme"
    Me.frPrograms.TextOnlyEditable = False
    Me.frPrograms.TranslateDeleteQuestion = ""
    '
    'lbEMail
    '
    Me.lbEMail.Editable = False
    Me.lbEMail.FitToGrid = False
    Me.lbEMail.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbEMail.FixLanguage = False
    Me.lbEMail.Glass = False
    Me.lbEMail.Heading = False
    Me.lbEMail.HelpKeyword = Nothing
    Me.lbEMail.HelpNamespace = Nothing
    Me.lbEMail.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbEMail.HelpString = Nothing
    Me.lbEMail.Location = New System.Drawing.Point(499, 87)
    Me.lbEMail.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbEMail.Mark = False
    Me.lbEMail.Name = "lbEMail"
    Me.lbEMail.ReducedEditable = False
    Me.lbEMail.ShowHelp = False
    Me.lbEMail.Size = New System.Drawing.Size(146, 18)
    Me.lbEMail.TabIndex = 12
    Me.lbEMail.Text = "E-Mail"
    Me.lbEMail.TextOnlyEditable = False
    '
    'dfEMail
    '
    Me.dfEMail.AutoTime = False
    Me.dfEMail.BackColor = System.Drawing.SystemColors.Control
    Me.dfEMail.Code = Nothing
    Me.dfEMail.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfEMail.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfEMail.Editable = False
    Me.dfEMail.ErrorProvider = True
    Me.dfEMail.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfEMail.FitToGrid = False
    Me.dfEMail.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfEMail.FixLanguage = False
    Me.dfEMail.Format = ""
    Me.dfEMail.HelpKeyword = Nothing
    Me.dfEMail.HelpNamespace = Nothing
    Me.dfEMail.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfEMail.HelpString = Nothing
    Me.dfEMail.Location = New System.Drawing.Point(650, 84)
    Me.dfEMail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfEMail.Mark = False
    Me.dfEMail.Mask = ""
    Me.dfEMail.MaxValue = 0R
    Me.dfEMail.MinValue = 0R
    Me.dfEMail.Name = "dfEMail"
    Me.dfEMail.OldName = ""
    Me.dfEMail.PrimaryKey = False
    Me.dfEMail.PrimaryKeyIndex = 0
    Me.dfEMail.ReadOnly = True
    Me.dfEMail.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfEMail.ReadOnlyField = True
    Me.dfEMail.ReducedEditable = False
    Me.dfEMail.ShowHelp = False
    Me.dfEMail.Size = New System.Drawing.Size(322, 23)
    Me.dfEMail.SubMask = ""
    Me.dfEMail.TabIndex = 13
    Me.dfEMail.TabStop = False
    Me.dfEMail.TextOnlyEditable = False
    Me.dfEMail.ToolTipText = ""
    Me.dfEMail.Valence = CType(0, Short)
    Me.dfEMail.Value = ""
    '
    'dfZip
    '
    Me.dfZip.AutoTime = False
    Me.dfZip.BackColor = System.Drawing.SystemColors.Control
    Me.dfZip.Code = Nothing
    Me.dfZip.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfZip.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfZip.Editable = False
    Me.dfZip.ErrorProvider = True
    Me.dfZip.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfZip.FitToGrid = False
    Me.dfZip.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfZip.FixLanguage = False
    Me.dfZip.Format = ""
    Me.dfZip.HelpKeyword = Nothing
    Me.dfZip.HelpNamespace = Nothing
    Me.dfZip.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfZip.HelpString = Nothing
    Me.dfZip.Location = New System.Drawing.Point(650, 25)
    Me.dfZip.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfZip.Mark = False
    Me.dfZip.Mask = ""
    Me.dfZip.MaxValue = 0R
    Me.dfZip.MinValue = 0R
    Me.dfZip.Name = "dfZip"
    Me.dfZip.OldName = ""
    Me.dfZip.PrimaryKey = False
    Me.dfZip.PrimaryKeyIndex = 0
    Me.dfZip.ReadOnly = True
    Me.dfZip.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfZip.ReadOnlyField = True
    Me.dfZip.ReducedEditable = False
    Me.dfZip.ShowHelp = False
    Me.dfZip.Size = New System.Drawing.Size(322, 23)
    Me.dfZip.SubMask = ""
    Me.dfZip.TabIndex = 9
    Me.dfZip.TabStop = False
    Me.dfZip.TextOnlyEditable = False
    Me.dfZip.ToolTipText = ""
    Me.dfZip.Valence = CType(0, Short)
    Me.dfZip.Value = ""
    '
    'lbZip
    '
    Me.lbZip.Editable = False
    Me.lbZip.FitToGrid = False
    Me.lbZip.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbZip.FixLanguage = False
    Me.lbZip.Glass = False
    Me.lbZip.Heading = False
    Me.lbZip.HelpKeyword = Nothing
    Me.lbZip.HelpNamespace = Nothing
    Me.lbZip.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbZip.HelpString = Nothing
    Me.lbZip.Location = New System.Drawing.Point(499, 28)
    Me.lbZip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbZip.Mark = False
    Me.lbZip.Name = "lbZip"
    Me.lbZip.ReducedEditable = False
    Me.lbZip.ShowHelp = False
    Me.lbZip.Size = New System.Drawing.Size(146, 18)
    Me.lbZip.TabIndex = 8
    Me.lbZip.Text = "Zip"
    Me.lbZip.TextOnlyEditable = False
    '
    'lbBrowser
    '
    Me.lbBrowser.Editable = False
    Me.lbBrowser.FitToGrid = False
    Me.lbBrowser.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbBrowser.FixLanguage = False
    Me.lbBrowser.Glass = False
    Me.lbBrowser.Heading = False
    Me.lbBrowser.HelpKeyword = Nothing
    Me.lbBrowser.HelpNamespace = Nothing
    Me.lbBrowser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbBrowser.HelpString = Nothing
    Me.lbBrowser.Location = New System.Drawing.Point(499, 58)
    Me.lbBrowser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbBrowser.Mark = False
    Me.lbBrowser.Name = "lbBrowser"
    Me.lbBrowser.ReducedEditable = False
    Me.lbBrowser.ShowHelp = False
    Me.lbBrowser.Size = New System.Drawing.Size(146, 18)
    Me.lbBrowser.TabIndex = 10
    Me.lbBrowser.Text = "Browser"
    Me.lbBrowser.TextOnlyEditable = False
    '
    'dfBrowser
    '
    Me.dfBrowser.AutoTime = False
    Me.dfBrowser.BackColor = System.Drawing.SystemColors.Control
    Me.dfBrowser.Code = Nothing
    Me.dfBrowser.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfBrowser.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfBrowser.Editable = False
    Me.dfBrowser.ErrorProvider = True
    Me.dfBrowser.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfBrowser.FitToGrid = False
    Me.dfBrowser.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfBrowser.FixLanguage = False
    Me.dfBrowser.Format = ""
    Me.dfBrowser.HelpKeyword = Nothing
    Me.dfBrowser.HelpNamespace = Nothing
    Me.dfBrowser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfBrowser.HelpString = Nothing
    Me.dfBrowser.Location = New System.Drawing.Point(650, 55)
    Me.dfBrowser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfBrowser.Mark = False
    Me.dfBrowser.Mask = ""
    Me.dfBrowser.MaxValue = 0R
    Me.dfBrowser.MinValue = 0R
    Me.dfBrowser.Name = "dfBrowser"
    Me.dfBrowser.OldName = ""
    Me.dfBrowser.PrimaryKey = False
    Me.dfBrowser.PrimaryKeyIndex = 0
    Me.dfBrowser.ReadOnly = True
    Me.dfBrowser.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfBrowser.ReadOnlyField = True
    Me.dfBrowser.ReducedEditable = False
    Me.dfBrowser.ShowHelp = False
    Me.dfBrowser.Size = New System.Drawing.Size(322, 23)
    Me.dfBrowser.SubMask = ""
    Me.dfBrowser.TabIndex = 11
    Me.dfBrowser.TabStop = False
    Me.dfBrowser.TextOnlyEditable = False
    Me.dfBrowser.ToolTipText = ""
    Me.dfBrowser.Valence = CType(0, Short)
    Me.dfBrowser.Value = ""
    '
    'dfInstaller
    '
    Me.dfInstaller.AutoTime = False
    Me.dfInstaller.BackColor = System.Drawing.SystemColors.Control
    Me.dfInstaller.Code = Nothing
    Me.dfInstaller.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfInstaller.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfInstaller.Editable = False
    Me.dfInstaller.ErrorProvider = True
    Me.dfInstaller.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfInstaller.FitToGrid = False
    Me.dfInstaller.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfInstaller.FixLanguage = False
    Me.dfInstaller.Format = ""
    Me.dfInstaller.HelpKeyword = Nothing
    Me.dfInstaller.HelpNamespace = Nothing
    Me.dfInstaller.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfInstaller.HelpString = Nothing
    Me.dfInstaller.Location = New System.Drawing.Point(650, 114)
    Me.dfInstaller.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfInstaller.Mark = False
    Me.dfInstaller.Mask = ""
    Me.dfInstaller.MaxValue = 0R
    Me.dfInstaller.MinValue = 0R
    Me.dfInstaller.Name = "dfInstaller"
    Me.dfInstaller.OldName = ""
    Me.dfInstaller.PrimaryKey = False
    Me.dfInstaller.PrimaryKeyIndex = 0
    Me.dfInstaller.ReadOnly = True
    Me.dfInstaller.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfInstaller.ReadOnlyField = True
    Me.dfInstaller.ReducedEditable = False
    Me.dfInstaller.ShowHelp = False
    Me.dfInstaller.Size = New System.Drawing.Size(322, 23)
    Me.dfInstaller.SubMask = ""
    Me.dfInstaller.TabIndex = 15
    Me.dfInstaller.TabStop = False
    Me.dfInstaller.TextOnlyEditable = False
    Me.dfInstaller.ToolTipText = ""
    Me.dfInstaller.Valence = CType(0, Short)
    Me.dfInstaller.Value = ""
    '
    'lbInstaller
    '
    Me.lbInstaller.Editable = False
    Me.lbInstaller.FitToGrid = False
    Me.lbInstaller.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbInstaller.FixLanguage = False
    Me.lbInstaller.Glass = False
    Me.lbInstaller.Heading = False
    Me.lbInstaller.HelpKeyword = Nothing
    Me.lbInstaller.HelpNamespace = Nothing
    Me.lbInstaller.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbInstaller.HelpString = Nothing
    Me.lbInstaller.Location = New System.Drawing.Point(499, 117)
    Me.lbInstaller.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbInstaller.Mark = False
    Me.lbInstaller.Name = "lbInstaller"
    Me.lbInstaller.ReducedEditable = False
    Me.lbInstaller.ShowHelp = False
    Me.lbInstaller.Size = New System.Drawing.Size(146, 18)
    Me.lbInstaller.TabIndex = 14
    Me.lbInstaller.Text = "Windows Installer"
    Me.lbInstaller.TextOnlyEditable = False
    '
    'dfWordNew
    '
    Me.dfWordNew.AutoTime = False
    Me.dfWordNew.BackColor = System.Drawing.SystemColors.Control
    Me.dfWordNew.Code = Nothing
    Me.dfWordNew.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfWordNew.DataFieldType = Controls1.DataField.eFieldType.flexibel
    Me.dfWordNew.Editable = False
    Me.dfWordNew.ErrorProvider = True
    Me.dfWordNew.FieldType = Controls1.DataField.eFieldType2.flexibel
    Me.dfWordNew.FitToGrid = False
    Me.dfWordNew.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfWordNew.FixLanguage = False
    Me.dfWordNew.Format = ""
    Me.dfWordNew.HelpKeyword = Nothing
    Me.dfWordNew.HelpNamespace = Nothing
    Me.dfWordNew.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfWordNew.HelpString = Nothing
    Me.dfWordNew.Location = New System.Drawing.Point(155, 84)
    Me.dfWordNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    Me.dfWordNew.Mark = False
    Me.dfWordNew.Mask = ""
    Me.dfWordNew.MaxValue = 0R
    Me.dfWordNew.MinValue = 0R
    Me.dfWordNew.Name = "dfWordNew"
    Me.dfWordNew.OldName = ""
    Me.dfWordNew.PrimaryKey = False
    Me.dfWordNew.PrimaryKeyIndex = 0
    Me.dfWordNew.ReadOnly = True
    Me.dfWordNew.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfWordNew.ReadOnlyField = True
    Me.dfWordNew.ReducedEditable = False
    Me.dfWordNew.ShowHelp = False
    Me.dfWordNew.Size = New System.Drawing.Size(322, 23)
    Me.dfWordNew.SubMask = ""
    Me.dfWordNew.TabIndex = 5
    Me.dfWordNew.TabStop = False
    Me.dfWordNew.TextOnlyEditable = False
    Me.dfWordNew.ToolTipText = ""
    Me.dfWordNew.Valence = CType(0, Short)
    Me.dfWordNew.Value = ""
    '
    'lbWordNew
    '
    Me.lbWordNew.Editable = False
    Me.lbWordNew.FitToGrid = False
    Me.lbWordNew.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbWordNew.FixLanguage = False
    Me.lbWordNew.Glass = False
    Me.lbWordNew.Heading = False
    Me.lbWordNew.HelpKeyword = Nothing
    Me.lbWordNew.HelpNamespace = Nothing
    Me.lbWordNew.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbWordNew.HelpString = Nothing
    Me.lbWordNew.Location = New System.Drawing.Point(7, 87)
    Me.lbWordNew.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lbWordNew.Mark = False
    Me.lbWordNew.Name = "lbWordNew"
    Me.lbWordNew.ReducedEditable = False
    Me.lbWordNew.ShowHelp = False
    Me.lbWordNew.Size = New System.Drawing.Size(141, 18)
    Me.lbWordNew.TabIndex = 4
    Me.lbWordNew.Text = "Word ab Version 2007"
    Me.lbWordNew.TextOnlyEditable = False
    '
    'dfOO
    '
    Me.dfOO.AutoTime = False
    Me.dfOO.BackColor = System.Drawing.SystemColors.Control
    Me.dfOO.Code = Nothing
    Me.dfOO.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub

End Class
