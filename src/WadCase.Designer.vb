Partial Class WadCase
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadCase))
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.panUpper = New System.Windows.Forms.Panel()
        Me.pbConsultation = New Controls1.PushButton()
        Me.pbFilter1 = New Controls1.PushButton()
        Me.dtpConsultation = New System.Windows.Forms.DateTimePicker()
        Me.lbConsultation = New Controls1.Label()
        Me.lbStation = New Controls1.Label()
        Me.lbBlock = New Controls1.Label()
        Me.pbRefresh = New Controls1.PushButton()
        Me.coStation = New Controls1.ComboBox()
        Me.coCase = New Controls1.ComboBox()
        Me.rbTyp4 = New Controls1.RadioButton()
        Me.frBlock = New Controls1.Frame()
        Me.tblBlock = New System.Windows.Forms.DataGridView()
        Me.cbPlainText = New Controls1.CheckBox()
        Me.pbPlainText = New Controls1.PushButton()
        Me.pbBlockPatient = New Controls1.PushButton()
        Me.pbBlock = New Controls1.PushButton()
        Me.rbTyp1 = New Controls1.RadioButton()
        Me.pbAnanmese = New Controls1.PushButton()
        Me.frSearch = New Controls1.Frame()
        Me.dfSearch = New Controls1.DataField()
        Me.pbDeleteSearch = New Controls1.PushButton()
        Me.pbSearch = New Controls1.PushButton()
        Me.pbNewCase = New Controls1.PushButton()
        Me.frPatient = New Controls1.Frame()
        Me.cbStatementOfAgreement = New Controls1.CheckBox()
        Me.pbFilter2 = New Controls1.PushButton()
        Me.coPatient = New Controls1.ComboBox()
        Me.pbEditPatient = New Controls1.PushButton()
        Me.pbNewPatient = New Controls1.PushButton()
        Me.panLower = New System.Windows.Forms.Panel()
        Me.lbReaction = New Controls1.Label()
        Me.pbFindings = New Controls1.PushButton()
        Me.pbPrintProtocol = New Controls1.PushButton()
        Me.pbPrintRelevance = New Controls1.PushButton()
        Me.pbPrintTest = New Controls1.PushButton()
        Me.rbPrintText = New Controls1.RadioButton()
        Me.rbPrintPrint = New Controls1.RadioButton()
        Me.pbReaction = New Controls1.PushButton()
        Me.frReaction = New Controls1.Frame()
        Me.pbQmCase = New Controls1.PushButton()
        Me.tblReaction = New System.Windows.Forms.DataGridView()
        Me.pbRelevance = New Controls1.PushButton()
        Me.pbDocumentation = New Controls1.PushButton()
        Me.dtCaseDropDown = New System.Windows.Forms.Timer(Me.components)
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.bgwKis = New System.ComponentModel.BackgroundWorker()
        Me.tlpMain.SuspendLayout()
        Me.panUpper.SuspendLayout()
        Me.frBlock.SuspendLayout()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frSearch.SuspendLayout()
        Me.frPatient.SuspendLayout()
        Me.panLower.SuspendLayout()
        Me.frReaction.SuspendLayout()
        CType(Me.tblReaction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.panUpper, 0, 0)
        Me.tlpMain.Controls.Add(Me.panLower, 0, 1)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 2
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 58.33333!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 41.66667!))
        Me.tlpMain.Size = New System.Drawing.Size(750, 550)
        Me.tlpMain.TabIndex = 0
        '
        'panUpper
        '
        Me.panUpper.Controls.Add(Me.pbConsultation)
        Me.panUpper.Controls.Add(Me.pbFilter1)
        Me.panUpper.Controls.Add(Me.dtpConsultation)
        Me.panUpper.Controls.Add(Me.lbConsultation)
        Me.panUpper.Controls.Add(Me.lbStation)
        Me.panUpper.Controls.Add(Me.lbBlock)
        Me.panUpper.Controls.Add(Me.pbRefresh)
        Me.panUpper.Controls.Add(Me.coStation)
        Me.panUpper.Controls.Add(Me.coCase)
        Me.panUpper.Controls.Add(Me.rbTyp4)
        Me.panUpper.Controls.Add(Me.frBlock)
        Me.panUpper.Controls.Add(Me.rbTyp1)
        Me.panUpper.Controls.Add(Me.pbAnanmese)
        Me.panUpper.Controls.Add(Me.frSearch)
        Me.panUpper.Controls.Add(Me.pbNewCase)
        Me.panUpper.Controls.Add(Me.frPatient)
        Me.panUpper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panUpper.Location = New System.Drawing.Point(0, 0)
        Me.panUpper.Margin = New System.Windows.Forms.Padding(0)
        Me.panUpper.Name = "panUpper"
        Me.panUpper.Size = New System.Drawing.Size(750, 320)
        Me.panUpper.TabIndex = 0
        '
        'pbConsultation
        '
        Me.pbConsultation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbConsultation.AutoEllipsis = True
        Me.pbConsultation.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbConsultation.Code = Nothing
        Me.pbConsultation.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbConsultation.Editable = False
        Me.pbConsultation.File = Nothing
        Me.pbConsultation.FileFilter = Nothing
        Me.pbConsultation.FitToGrid = False
        Me.pbConsultation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbConsultation.FixLanguage = False
        Me.pbConsultation.HelpKeyword = Nothing
        Me.pbConsultation.HelpNamespace = ""
        Me.pbConsultation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbConsultation.HelpString = ""
        Me.pbConsultation.Image = CType(resources.GetObject("pbConsultation.Image"), System.Drawing.Image)
        Me.pbConsultation.Location = New System.Drawing.Point(466, 15)
        Me.pbConsultation.Mark = False
        Me.pbConsultation.Name = "pbConsultation"
        Me.pbConsultation.Picture = Controls1.PushButton.ePicture.PICTURE_INFORMATION
        Me.pbConsultation.ReducedEditable = False
        Me.pbConsultation.Report = Nothing
        Me.pbConsultation.ShowHelp = False
        Me.pbConsultation.Size = New System.Drawing.Size(24, 24)
        Me.pbConsultation.TabIndex = 5
        Me.pbConsultation.TextOnlyEditable = False
        Me.pbConsultation.ToolTipText = "Informationen zum Untersuchungsdatum"
        Me.pbConsultation.TransparentColor = "#D4D0C8"
        Me.pbConsultation.UserdefindPicture = Nothing
        Me.pbConsultation.UseVisualStyleBackColor = True
        Me.pbConsultation.Valence = 0
        '
        'pbFilter1
        '
        Me.pbFilter1.AutoEllipsis = True
        Me.pbFilter1.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbFilter1.Code = Nothing
        Me.pbFilter1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter1.Editable = False
        Me.pbFilter1.File = Nothing
        Me.pbFilter1.FileFilter = Nothing
        Me.pbFilter1.FitToGrid = False
        Me.pbFilter1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter1.FixLanguage = False
        Me.pbFilter1.FlatAppearance.BorderSize = 0
        Me.pbFilter1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pbFilter1.HelpKeyword = Nothing
        Me.pbFilter1.HelpNamespace = ""
        Me.pbFilter1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter1.HelpString = ""
        Me.pbFilter1.Image = CType(resources.GetObject("pbFilter1.Image"), System.Drawing.Image)
        Me.pbFilter1.Location = New System.Drawing.Point(192, 16)
        Me.pbFilter1.Mark = False
        Me.pbFilter1.Name = "pbFilter1"
        Me.pbFilter1.Picture = Controls1.PushButton.ePicture.PICTURE_BEARBEITEN
        Me.pbFilter1.ReducedEditable = False
        Me.pbFilter1.Report = Nothing
        Me.pbFilter1.ShowHelp = False
        Me.pbFilter1.Size = New System.Drawing.Size(24, 24)
        Me.pbFilter1.TabIndex = 1
        Me.pbFilter1.TabStop = False
        Me.pbFilter1.TextOnlyEditable = False
        Me.pbFilter1.ToolTipText = "Gefiltert"
        Me.pbFilter1.TransparentColor = "#D4D0C8"
        Me.pbFilter1.UserdefindPicture = Nothing
        Me.pbFilter1.UseVisualStyleBackColor = True
        Me.pbFilter1.Valence = 0
        '
        'dtpConsultation
        '
        Me.dtpConsultation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpConsultation.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpConsultation.Location = New System.Drawing.Point(401, 18)
        Me.dtpConsultation.Name = "dtpConsultation"
        Me.dtpConsultation.Size = New System.Drawing.Size(88, 20)
        Me.dtpConsultation.TabIndex = 4
        '
        'lbConsultation
        '
        Me.lbConsultation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbConsultation.AutoEllipsis = True
        Me.lbConsultation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbConsultation.Editable = False
        Me.lbConsultation.FitToGrid = False
        Me.lbConsultation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbConsultation.FixLanguage = False
        Me.lbConsultation.Glass = False
        Me.lbConsultation.Heading = False
        Me.lbConsultation.HelpKeyword = Nothing
        Me.lbConsultation.HelpNamespace = Nothing
        Me.lbConsultation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbConsultation.HelpString = Nothing
        Me.lbConsultation.Location = New System.Drawing.Point(315, 16)
        Me.lbConsultation.Mark = False
        Me.lbConsultation.Name = "lbConsultation"
        Me.lbConsultation.ReducedEditable = False
        Me.lbConsultation.ShowHelp = False
        Me.lbConsultation.Size = New System.Drawing.Size(80, 33)
        Me.lbConsultation.TabIndex = 3
        Me.lbConsultation.Text = "Untersuchungs Datum"
        Me.lbConsultation.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbConsultation.TextOnlyEditable = False
        '
        'lbStation
        '
        Me.lbStation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbStation.AutoEllipsis = True
        Me.lbStation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbStation.Editable = False
        Me.lbStation.FitToGrid = False
        Me.lbStation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbStation.FixLanguage = False
        Me.lbStation.Glass = False
        Me.lbStation.Heading = False
        Me.lbStation.HelpKeyword = Nothing
        Me.lbStation.HelpNamespace = Nothing
        Me.lbStation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbStation.HelpString = Nothing
        Me.lbStation.Location = New System.Drawing.Point(495, 21)
        Me.lbStation.Mark = False
        Me.lbStation.Name = "lbStation"
        Me.lbStation.ReducedEditable = False
        Me.lbStation.ShowHelp = False
        Me.lbStation.Size = New System.Drawing.Size(45, 16)
        Me.lbStation.TabIndex = 6
        Me.lbStation.Text = "Station"
        Me.lbStation.TextOnlyEditable = False
        '
        'lbBlock
        '
        Me.lbBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbBlock.AutoEllipsis = True
        Me.lbBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbBlock.Editable = False
        Me.lbBlock.FitToGrid = False
        Me.lbBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBlock.FixLanguage = False
        Me.lbBlock.Glass = False
        Me.lbBlock.Heading = False
        Me.lbBlock.HelpKeyword = Nothing
        Me.lbBlock.HelpNamespace = Nothing
        Me.lbBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBlock.HelpString = Nothing
        Me.lbBlock.Location = New System.Drawing.Point(371, 142)
        Me.lbBlock.Mark = False
        Me.lbBlock.Name = "lbBlock"
        Me.lbBlock.ReducedEditable = False
        Me.lbBlock.ShowHelp = False
        Me.lbBlock.Size = New System.Drawing.Size(158, 16)
        Me.lbBlock.TabIndex = 12
        Me.lbBlock.Text = "Blöcke im Testplan"
        Me.lbBlock.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbBlock.TextOnlyEditable = False
        '
        'pbRefresh
        '
        Me.pbRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRefresh.AutoEllipsis = True
        Me.pbRefresh.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbRefresh.Code = Nothing
        Me.pbRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbRefresh.Editable = False
        Me.pbRefresh.File = Nothing
        Me.pbRefresh.FileFilter = Nothing
        Me.pbRefresh.FitToGrid = False
        Me.pbRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRefresh.FixLanguage = False
        Me.pbRefresh.HelpKeyword = Nothing
        Me.pbRefresh.HelpNamespace = ""
        Me.pbRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRefresh.HelpString = ""
        Me.pbRefresh.Location = New System.Drawing.Point(681, 16)
        Me.pbRefresh.Mark = False
        Me.pbRefresh.Name = "pbRefresh"
        Me.pbRefresh.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbRefresh.ReducedEditable = False
        Me.pbRefresh.Report = Nothing
        Me.pbRefresh.ShowHelp = False
        Me.pbRefresh.Size = New System.Drawing.Size(56, 24)
        Me.pbRefresh.TabIndex = 8
        Me.pbRefresh.Text = "&Refresh"
        Me.pbRefresh.TextOnlyEditable = False
        Me.pbRefresh.ToolTipText = ""
        Me.pbRefresh.TransparentColor = "#D4D0C8"
        Me.pbRefresh.UserdefindPicture = Nothing
        Me.pbRefresh.UseVisualStyleBackColor = True
        Me.pbRefresh.Valence = 0
        '
        'coStation
        '
        Me.coStation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coStation.AutoCompleteInList = True
        Me.coStation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coStation.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coStation.BackColor = System.Drawing.SystemColors.Window
        Me.coStation.Code = Nothing
        Me.coStation.DropDownListAlternativeDrawMode = False
        Me.coStation.Editable = False
        Me.coStation.FitToGrid = False
        Me.coStation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coStation.FixLanguage = False
        Me.coStation.FormattingEnabled = True
        Me.coStation.HelpKeyword = Nothing
        Me.coStation.HelpNamespace = Nothing
        Me.coStation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coStation.HelpString = Nothing
        Me.coStation.LanguageBox = False
        Me.coStation.Location = New System.Drawing.Point(546, 18)
        Me.coStation.Mark = False
        Me.coStation.Name = "coStation"
        Me.coStation.NoTextSearchPatch = False
        Me.coStation.OldName = ""
        Me.coStation.PrimaryKey = False
        Me.coStation.PrimaryKeyIndex = 0
        Me.coStation.PrimayKeyList = False
        Me.coStation.PrimayKeyListEmptyEntry = False
        Me.coStation.ReadOnly = False
        Me.coStation.ReducedEditable = False
        Me.coStation.ShowHelp = False
        Me.coStation.Size = New System.Drawing.Size(129, 21)
        Me.coStation.SqlStatement = Nothing
        Me.coStation.TabIndex = 7
        Me.coStation.TextOnlyEditable = False
        Me.coStation.ToolTipText = ""
        '
        'coCase
        '
        Me.coCase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coCase.AutoCompleteInList = True
        Me.coCase.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coCase.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coCase.BackColor = System.Drawing.SystemColors.Window
        Me.coCase.Code = Nothing
        Me.coCase.DropDownListAlternativeDrawMode = False
        Me.coCase.Editable = False
        Me.coCase.FitToGrid = False
        Me.coCase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCase.FixLanguage = False
        Me.coCase.FormattingEnabled = True
        Me.coCase.HelpKeyword = Nothing
        Me.coCase.HelpNamespace = Nothing
        Me.coCase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCase.HelpString = Nothing
        Me.coCase.LanguageBox = False
        Me.coCase.Location = New System.Drawing.Point(218, 18)
        Me.coCase.Mark = False
        Me.coCase.Name = "coCase"
        Me.coCase.NoTextSearchPatch = False
        Me.coCase.OldName = ""
        Me.coCase.PrimaryKey = False
        Me.coCase.PrimaryKeyIndex = 0
        Me.coCase.PrimayKeyList = False
        Me.coCase.PrimayKeyListEmptyEntry = False
        Me.coCase.ReadOnly = False
        Me.coCase.ReducedEditable = False
        Me.coCase.ShowHelp = False
        Me.coCase.Size = New System.Drawing.Size(87, 21)
        Me.coCase.SqlStatement = Nothing
        Me.coCase.TabIndex = 2
        Me.coCase.TextOnlyEditable = False
        Me.coCase.ToolTipText = ""
        '
        'rbTyp4
        '
        Me.rbTyp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbTyp4.AutoSize = True
        Me.rbTyp4.Checked = True
        Me.rbTyp4.Code = Nothing
        Me.rbTyp4.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbTyp4.Editable = False
        Me.rbTyp4.FitToGrid = False
        Me.rbTyp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbTyp4.FixLanguage = False
        Me.rbTyp4.Glass = False
        Me.rbTyp4.GroupName = Nothing
        Me.rbTyp4.HelpKeyword = Nothing
        Me.rbTyp4.HelpNamespace = Nothing
        Me.rbTyp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbTyp4.HelpString = Nothing
        Me.rbTyp4.Location = New System.Drawing.Point(644, 140)
        Me.rbTyp4.Mark = False
        Me.rbTyp4.Name = "rbTyp4"
        Me.rbTyp4.OldName = ""
        Me.rbTyp4.ReducedEditable = False
        Me.rbTyp4.ShowHelp = False
        Me.rbTyp4.Size = New System.Drawing.Size(52, 17)
        Me.rbTyp4.TabIndex = 14
        Me.rbTyp4.TabStop = True
        Me.rbTyp4.Text = "Typ 4"
        Me.rbTyp4.TextOnlyEditable = False
        Me.rbTyp4.ToolTipText = ""
        Me.rbTyp4.UseVisualStyleBackColor = True
        Me.rbTyp4.Valence = 0
        '
        'frBlock
        '
        Me.frBlock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frBlock.Controls.Add(Me.tblBlock)
        Me.frBlock.Controls.Add(Me.cbPlainText)
        Me.frBlock.Controls.Add(Me.pbPlainText)
        Me.frBlock.Controls.Add(Me.pbBlockPatient)
        Me.frBlock.Controls.Add(Me.pbBlock)
        Me.frBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.frBlock.Editable = False
        Me.frBlock.FitToGrid = False
        Me.frBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frBlock.FixLanguage = False
        Me.frBlock.Glass = False
        Me.frBlock.Location = New System.Drawing.Point(3, 166)
        Me.frBlock.Mark = False
        Me.frBlock.Name = "frBlock"
        Me.frBlock.ReducedEditable = False
        Me.frBlock.Root = False
        Me.frBlock.Size = New System.Drawing.Size(744, 148)
        Me.frBlock.TabIndex = 15
        Me.frBlock.TabStop = False
        Me.frBlock.TextOnlyEditable = False
        Me.frBlock.TranslateDeleteQuestion = ""
        '
        'tblBlock
        '
        Me.tblBlock.AllowUserToAddRows = False
        Me.tblBlock.AllowUserToDeleteRows = False
        Me.tblBlock.AllowUserToResizeColumns = False
        Me.tblBlock.AllowUserToResizeRows = False
        Me.tblBlock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblBlock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblBlock.Location = New System.Drawing.Point(192, 19)
        Me.tblBlock.MultiSelect = False
        Me.tblBlock.Name = "tblBlock"
        Me.tblBlock.ReadOnly = True
        Me.tblBlock.RowHeadersVisible = False
        Me.tblBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlock.Size = New System.Drawing.Size(542, 123)
        Me.tblBlock.TabIndex = 4
        Me.tblBlock.TabStop = False
        '
        'cbPlainText
        '
        Me.cbPlainText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbPlainText.AutoCheck = False
        Me.cbPlainText.AutoSize = True
        Me.cbPlainText.Code = Nothing
        Me.cbPlainText.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPlainText.Editable = False
        Me.cbPlainText.FitToGrid = False
        Me.cbPlainText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPlainText.FixLanguage = False
        Me.cbPlainText.Glass = False
        Me.cbPlainText.HelpKeyword = Nothing
        Me.cbPlainText.HelpNamespace = Nothing
        Me.cbPlainText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPlainText.HelpString = Nothing
        Me.cbPlainText.Location = New System.Drawing.Point(168, 124)
        Me.cbPlainText.Mark = False
        Me.cbPlainText.Name = "cbPlainText"
        Me.cbPlainText.OldName = ""
        Me.cbPlainText.ReducedEditable = False
        Me.cbPlainText.ShowHelp = False
        Me.cbPlainText.Size = New System.Drawing.Size(15, 14)
        Me.cbPlainText.TabIndex = 3
        Me.cbPlainText.TextOnlyEditable = False
        Me.cbPlainText.ToolTipText = ""
        Me.cbPlainText.UseVisualStyleBackColor = True
        '
        'pbPlainText
        '
        Me.pbPlainText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPlainText.AutoEllipsis = True
        Me.pbPlainText.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbPlainText.Code = Nothing
        Me.pbPlainText.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPlainText.Editable = False
        Me.pbPlainText.File = Nothing
        Me.pbPlainText.FileFilter = Nothing
        Me.pbPlainText.FitToGrid = False
        Me.pbPlainText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPlainText.FixLanguage = False
        Me.pbPlainText.HelpKeyword = Nothing
        Me.pbPlainText.HelpNamespace = ""
        Me.pbPlainText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPlainText.HelpString = ""
        Me.pbPlainText.Location = New System.Drawing.Point(10, 118)
        Me.pbPlainText.Mark = False
        Me.pbPlainText.Name = "pbPlainText"
        Me.pbPlainText.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbPlainText.ReducedEditable = False
        Me.pbPlainText.Report = Nothing
        Me.pbPlainText.ShowHelp = False
        Me.pbPlainText.Size = New System.Drawing.Size(152, 24)
        Me.pbPlainText.TabIndex = 2
        Me.pbPlainText.Text = "Klartextblock"
        Me.pbPlainText.TextOnlyEditable = False
        Me.pbPlainText.ToolTipText = ""
        Me.pbPlainText.TransparentColor = "#D4D0C8"
        Me.pbPlainText.UserdefindPicture = Nothing
        Me.pbPlainText.UseVisualStyleBackColor = True
        Me.pbPlainText.Valence = 0
        '
        'pbBlockPatient
        '
        Me.pbBlockPatient.AutoEllipsis = True
        Me.pbBlockPatient.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbBlockPatient.Code = Nothing
        Me.pbBlockPatient.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbBlockPatient.Editable = False
        Me.pbBlockPatient.File = Nothing
        Me.pbBlockPatient.FileFilter = Nothing
        Me.pbBlockPatient.FitToGrid = False
        Me.pbBlockPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBlockPatient.FixLanguage = False
        Me.pbBlockPatient.HelpKeyword = Nothing
        Me.pbBlockPatient.HelpNamespace = ""
        Me.pbBlockPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBlockPatient.HelpString = ""
        Me.pbBlockPatient.Location = New System.Drawing.Point(10, 19)
        Me.pbBlockPatient.Mark = False
        Me.pbBlockPatient.Name = "pbBlockPatient"
        Me.pbBlockPatient.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbBlockPatient.ReducedEditable = False
        Me.pbBlockPatient.Report = Nothing
        Me.pbBlockPatient.ShowHelp = False
        Me.pbBlockPatient.Size = New System.Drawing.Size(173, 24)
        Me.pbBlockPatient.TabIndex = 0
        Me.pbBlockPatient.Text = "Patienten-&Block hinzufügen"
        Me.pbBlockPatient.TextOnlyEditable = False
        Me.pbBlockPatient.ToolTipText = ""
        Me.pbBlockPatient.TransparentColor = "#D4D0C8"
        Me.pbBlockPatient.UserdefindPicture = Nothing
        Me.pbBlockPatient.UseVisualStyleBackColor = True
        Me.pbBlockPatient.Valence = 0
        '
        'pbBlock
        '
        Me.pbBlock.AutoEllipsis = True
        Me.pbBlock.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbBlock.Code = Nothing
        Me.pbBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbBlock.Editable = False
        Me.pbBlock.File = Nothing
        Me.pbBlock.FileFilter = Nothing
        Me.pbBlock.FitToGrid = False
        Me.pbBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBlock.FixLanguage = False
        Me.pbBlock.HelpKeyword = Nothing
        Me.pbBlock.HelpNamespace = ""
        Me.pbBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBlock.HelpString = ""
        Me.pbBlock.Location = New System.Drawing.Point(10, 49)
        Me.pbBlock.Mark = False
        Me.pbBlock.Name = "pbBlock"
        Me.pbBlock.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbBlock.ReducedEditable = False
        Me.pbBlock.Report = Nothing
        Me.pbBlock.ShowHelp = False
        Me.pbBlock.Size = New System.Drawing.Size(173, 24)
        Me.pbBlock.TabIndex = 1
        Me.pbBlock.Text = "&DKG/Klinik-Block auswählen"
        Me.pbBlock.TextOnlyEditable = False
        Me.pbBlock.ToolTipText = ""
        Me.pbBlock.TransparentColor = "#D4D0C8"
        Me.pbBlock.UserdefindPicture = Nothing
        Me.pbBlock.UseVisualStyleBackColor = True
        Me.pbBlock.Valence = 0
        '
        'rbTyp1
        '
        Me.rbTyp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbTyp1.AutoSize = True
        Me.rbTyp1.Code = Nothing
        Me.rbTyp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbTyp1.Editable = False
        Me.rbTyp1.FitToGrid = False
        Me.rbTyp1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbTyp1.FixLanguage = False
        Me.rbTyp1.Glass = False
        Me.rbTyp1.GroupName = Nothing
        Me.rbTyp1.HelpKeyword = Nothing
        Me.rbTyp1.HelpNamespace = Nothing
        Me.rbTyp1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbTyp1.HelpString = Nothing
        Me.rbTyp1.Location = New System.Drawing.Point(545, 140)
        Me.rbTyp1.Mark = False
        Me.rbTyp1.Name = "rbTyp1"
        Me.rbTyp1.OldName = ""
        Me.rbTyp1.ReducedEditable = False
        Me.rbTyp1.ShowHelp = False
        Me.rbTyp1.Size = New System.Drawing.Size(52, 17)
        Me.rbTyp1.TabIndex = 13
        Me.rbTyp1.Text = "Typ 1"
        Me.rbTyp1.TextOnlyEditable = False
        Me.rbTyp1.ToolTipText = ""
        Me.rbTyp1.UseVisualStyleBackColor = True
        Me.rbTyp1.Valence = 0
        '
        'pbAnanmese
        '
        Me.pbAnanmese.AutoEllipsis = True
        Me.pbAnanmese.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbAnanmese.Code = Nothing
        Me.pbAnanmese.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbAnanmese.Editable = False
        Me.pbAnanmese.File = Nothing
        Me.pbAnanmese.FileFilter = Nothing
        Me.pbAnanmese.FitToGrid = False
        Me.pbAnanmese.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAnanmese.FixLanguage = False
        Me.pbAnanmese.HelpKeyword = Nothing
        Me.pbAnanmese.HelpNamespace = ""
        Me.pbAnanmese.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAnanmese.HelpString = ""
        Me.pbAnanmese.Location = New System.Drawing.Point(13, 136)
        Me.pbAnanmese.Mark = False
        Me.pbAnanmese.Name = "pbAnanmese"
        Me.pbAnanmese.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbAnanmese.ReducedEditable = False
        Me.pbAnanmese.Report = Nothing
        Me.pbAnanmese.ShowHelp = False
        Me.pbAnanmese.Size = New System.Drawing.Size(173, 24)
        Me.pbAnanmese.TabIndex = 11
        Me.pbAnanmese.Text = "Ana&mnese"
        Me.pbAnanmese.TextOnlyEditable = False
        Me.pbAnanmese.ToolTipText = ""
        Me.pbAnanmese.TransparentColor = "#D4D0C8"
        Me.pbAnanmese.UserdefindPicture = Nothing
        Me.pbAnanmese.UseVisualStyleBackColor = True
        Me.pbAnanmese.Valence = 0
        '
        'frSearch
        '
        Me.frSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frSearch.Controls.Add(Me.dfSearch)
        Me.frSearch.Controls.Add(Me.pbDeleteSearch)
        Me.frSearch.Controls.Add(Me.pbSearch)
        Me.frSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.frSearch.Editable = False
        Me.frSearch.FitToGrid = False
        Me.frSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSearch.FixLanguage = False
        Me.frSearch.Glass = False
        Me.frSearch.Location = New System.Drawing.Point(535, 46)
        Me.frSearch.Mark = False
        Me.frSearch.Name = "frSearch"
        Me.frSearch.ReducedEditable = False
        Me.frSearch.Root = False
        Me.frSearch.Size = New System.Drawing.Size(212, 84)
        Me.frSearch.TabIndex = 10
        Me.frSearch.TabStop = False
        Me.frSearch.Text = "Erweiterte Suche"
        Me.frSearch.TextOnlyEditable = False
        Me.frSearch.TranslateDeleteQuestion = ""
        '
        'dfSearch
        '
        Me.dfSearch.AutoTime = False
        Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
        Me.dfSearch.Code = Nothing
        Me.dfSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.FIELD_TYPE_TEXT
        Me.dfSearch.Editable = False
        Me.dfSearch.ErrorProvider = True
        Me.dfSearch.FieldType = Controls1.DataField.eFieldType2.FIELD_NONE
        Me.dfSearch.FitToGrid = False
        Me.dfSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSearch.FixLanguage = False
        Me.dfSearch.Format = ""
        Me.dfSearch.HelpKeyword = Nothing
        Me.dfSearch.HelpNamespace = Nothing
        Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSearch.HelpString = Nothing
        Me.dfSearch.Location = New System.Drawing.Point(10, 21)
        Me.dfSearch.Mark = False
        Me.dfSearch.Mask = ""
        Me.dfSearch.MaxValue = 0.0R
        Me.dfSearch.MinValue = 0.0R
        Me.dfSearch.Name = "dfSearch"
        Me.dfSearch.OldName = ""
        Me.dfSearch.PrimaryKey = False
        Me.dfSearch.PrimaryKeyIndex = 0
        Me.dfSearch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSearch.ReadOnlyField = False
        Me.dfSearch.ReducedEditable = False
        Me.dfSearch.ShowHelp = False
        Me.dfSearch.Size = New System.Drawing.Size(192, 20)
        Me.dfSearch.SubMask = ""
        Me.dfSearch.TabIndex = 0
        Me.dfSearch.TextOnlyEditable = False
        Me.dfSearch.ToolTipText = ""
        Me.dfSearch.Valence = 0
        Me.dfSearch.Value = ""
        '
        'pbDeleteSearch
        '
        Me.pbDeleteSearch.AutoEllipsis = True
        Me.pbDeleteSearch.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbDeleteSearch.Code = Nothing
        Me.pbDeleteSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDeleteSearch.Editable = False
        Me.pbDeleteSearch.File = Nothing
        Me.pbDeleteSearch.FileFilter = Nothing
        Me.pbDeleteSearch.FitToGrid = False
        Me.pbDeleteSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteSearch.FixLanguage = False
        Me.pbDeleteSearch.HelpKeyword = Nothing
        Me.pbDeleteSearch.HelpNamespace = ""
        Me.pbDeleteSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteSearch.HelpString = ""
        Me.pbDeleteSearch.Location = New System.Drawing.Point(109, 49)
        Me.pbDeleteSearch.Mark = False
        Me.pbDeleteSearch.Name = "pbDeleteSearch"
        Me.pbDeleteSearch.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbDeleteSearch.ReducedEditable = False
        Me.pbDeleteSearch.Report = Nothing
        Me.pbDeleteSearch.ShowHelp = False
        Me.pbDeleteSearch.Size = New System.Drawing.Size(93, 24)
        Me.pbDeleteSearch.TabIndex = 2
        Me.pbDeleteSearch.Text = "Filter entfernen"
        Me.pbDeleteSearch.TextOnlyEditable = False
        Me.pbDeleteSearch.ToolTipText = ""
        Me.pbDeleteSearch.TransparentColor = "#D4D0C8"
        Me.pbDeleteSearch.UserdefindPicture = Nothing
        Me.pbDeleteSearch.UseVisualStyleBackColor = True
        Me.pbDeleteSearch.Valence = 0
        '
        'pbSearch
        '
        Me.pbSearch.AutoEllipsis = True
        Me.pbSearch.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbSearch.Code = Nothing
        Me.pbSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSearch.Editable = False
        Me.pbSearch.File = Nothing
        Me.pbSearch.FileFilter = Nothing
        Me.pbSearch.FitToGrid = False
        Me.pbSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSearch.FixLanguage = False
        Me.pbSearch.HelpKeyword = Nothing
        Me.pbSearch.HelpNamespace = ""
        Me.pbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSearch.HelpString = ""
        Me.pbSearch.Location = New System.Drawing.Point(10, 49)
        Me.pbSearch.Mark = False
        Me.pbSearch.Name = "pbSearch"
        Me.pbSearch.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbSearch.ReducedEditable = False
        Me.pbSearch.Report = Nothing
        Me.pbSearch.ShowHelp = False
        Me.pbSearch.Size = New System.Drawing.Size(93, 24)
        Me.pbSearch.TabIndex = 1
        Me.pbSearch.Text = "&Filter"
        Me.pbSearch.TextOnlyEditable = False
        Me.pbSearch.ToolTipText = ""
        Me.pbSearch.TransparentColor = "#D4D0C8"
        Me.pbSearch.UserdefindPicture = Nothing
        Me.pbSearch.UseVisualStyleBackColor = True
        Me.pbSearch.Valence = 0
        '
        'pbNewCase
        '
        Me.pbNewCase.AutoEllipsis = True
        Me.pbNewCase.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbNewCase.Code = Nothing
        Me.pbNewCase.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbNewCase.Editable = False
        Me.pbNewCase.File = Nothing
        Me.pbNewCase.FileFilter = Nothing
        Me.pbNewCase.FitToGrid = False
        Me.pbNewCase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbNewCase.FixLanguage = False
        Me.pbNewCase.HelpKeyword = Nothing
        Me.pbNewCase.HelpNamespace = ""
        Me.pbNewCase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbNewCase.HelpString = ""
        Me.pbNewCase.Location = New System.Drawing.Point(13, 16)
        Me.pbNewCase.Mark = False
        Me.pbNewCase.Name = "pbNewCase"
        Me.pbNewCase.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbNewCase.ReducedEditable = False
        Me.pbNewCase.Report = Nothing
        Me.pbNewCase.ShowHelp = False
        Me.pbNewCase.Size = New System.Drawing.Size(173, 24)
        Me.pbNewCase.TabIndex = 0
        Me.pbNewCase.Text = "&Neuer Fall"
        Me.pbNewCase.TextOnlyEditable = False
        Me.pbNewCase.ToolTipText = ""
        Me.pbNewCase.TransparentColor = "#D4D0C8"
        Me.pbNewCase.UserdefindPicture = Nothing
        Me.pbNewCase.UseVisualStyleBackColor = True
        Me.pbNewCase.Valence = 0
        '
        'frPatient
        '
        Me.frPatient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPatient.Controls.Add(Me.cbStatementOfAgreement)
        Me.frPatient.Controls.Add(Me.pbFilter2)
        Me.frPatient.Controls.Add(Me.coPatient)
        Me.frPatient.Controls.Add(Me.pbEditPatient)
        Me.frPatient.Controls.Add(Me.pbNewPatient)
        Me.frPatient.Cursor = System.Windows.Forms.Cursors.Default
        Me.frPatient.Editable = False
        Me.frPatient.FitToGrid = False
        Me.frPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPatient.FixLanguage = False
        Me.frPatient.Glass = False
        Me.frPatient.Location = New System.Drawing.Point(3, 46)
        Me.frPatient.Mark = False
        Me.frPatient.Name = "frPatient"
        Me.frPatient.ReducedEditable = False
        Me.frPatient.Root = False
        Me.frPatient.Size = New System.Drawing.Size(526, 84)
        Me.frPatient.TabIndex = 9
        Me.frPatient.TabStop = False
        Me.frPatient.Text = "&Patient"
        Me.frPatient.TextOnlyEditable = False
        Me.frPatient.TranslateDeleteQuestion = ""
        '
        'cbStatementOfAgreement
        '
        Me.cbStatementOfAgreement.AutoSize = True
        Me.cbStatementOfAgreement.Checked = True
        Me.cbStatementOfAgreement.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbStatementOfAgreement.Code = Nothing
        Me.cbStatementOfAgreement.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbStatementOfAgreement.Editable = False
        Me.cbStatementOfAgreement.FitToGrid = False
        Me.cbStatementOfAgreement.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbStatementOfAgreement.FixLanguage = False
        Me.cbStatementOfAgreement.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbStatementOfAgreement.Glass = False
        Me.cbStatementOfAgreement.HelpKeyword = Nothing
        Me.cbStatementOfAgreement.HelpNamespace = Nothing
        Me.cbStatementOfAgreement.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbStatementOfAgreement.HelpString = Nothing
        Me.cbStatementOfAgreement.Location = New System.Drawing.Point(192, 54)
        Me.cbStatementOfAgreement.Mark = False
        Me.cbStatementOfAgreement.Name = "cbStatementOfAgreement"
        Me.cbStatementOfAgreement.OldName = ""
        Me.cbStatementOfAgreement.ReducedEditable = False
        Me.cbStatementOfAgreement.ShowHelp = False
        Me.cbStatementOfAgreement.Size = New System.Drawing.Size(358, 17)
        Me.cbStatementOfAgreement.TabIndex = 4
        Me.cbStatementOfAgreement.Text = "Patient hat der Datenübertragung an den ALDATRA zugestimmt"
        Me.cbStatementOfAgreement.TextOnlyEditable = False
        Me.cbStatementOfAgreement.ToolTipText = ""
        Me.cbStatementOfAgreement.UseVisualStyleBackColor = True
        '
        'pbFilter2
        '
        Me.pbFilter2.AutoEllipsis = True
        Me.pbFilter2.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbFilter2.Code = Nothing
        Me.pbFilter2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter2.Editable = False
        Me.pbFilter2.File = Nothing
        Me.pbFilter2.FileFilter = Nothing
        Me.pbFilter2.FitToGrid = False
        Me.pbFilter2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter2.FixLanguage = False
        Me.pbFilter2.FlatAppearance.BorderSize = 0
        Me.pbFilter2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pbFilter2.HelpKeyword = Nothing
        Me.pbFilter2.HelpNamespace = ""
        Me.pbFilter2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter2.HelpString = ""
        Me.pbFilter2.Image = CType(resources.GetObject("pbFilter2.Image"), System.Drawing.Image)
        Me.pbFilter2.Location = New System.Drawing.Point(189, 19)
        Me.pbFilter2.Mark = False
        Me.pbFilter2.Name = "pbFilter2"
        Me.pbFilter2.Picture = Controls1.PushButton.ePicture.PICTURE_BEARBEITEN
        Me.pbFilter2.ReducedEditable = False
        Me.pbFilter2.Report = Nothing
        Me.pbFilter2.ShowHelp = False
        Me.pbFilter2.Size = New System.Drawing.Size(24, 24)
        Me.pbFilter2.TabIndex = 0
        Me.pbFilter2.TabStop = False
        Me.pbFilter2.TextOnlyEditable = False
        Me.pbFilter2.ToolTipText = "Gefiltert"
        Me.pbFilter2.TransparentColor = "#D4D0C8"
        Me.pbFilter2.UserdefindPicture = Nothing
        Me.pbFilter2.UseVisualStyleBackColor = True
        Me.pbFilter2.Valence = 0
        '
        'coPatient
        '
        Me.coPatient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coPatient.AutoCompleteInList = True
        Me.coPatient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coPatient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coPatient.BackColor = System.Drawing.SystemColors.Window
        Me.coPatient.Code = Nothing
        Me.coPatient.DropDownListAlternativeDrawMode = False
        Me.coPatient.Editable = False
        Me.coPatient.FitToGrid = False
        Me.coPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coPatient.FixLanguage = False
        Me.coPatient.FormattingEnabled = True
        Me.coPatient.HelpKeyword = Nothing
        Me.coPatient.HelpNamespace = Nothing
        Me.coPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coPatient.HelpString = Nothing
        Me.coPatient.LanguageBox = False
        Me.coPatient.Location = New System.Drawing.Point(215, 21)
        Me.coPatient.Mark = False
        Me.coPatient.Name = "coPatient"
        Me.coPatient.NoTextSearchPatch = False
        Me.coPatient.OldName = ""
        Me.coPatient.PrimaryKey = False
        Me.coPatient.PrimaryKeyIndex = 0
        Me.coPatient.PrimayKeyList = False
        Me.coPatient.PrimayKeyListEmptyEntry = False
        Me.coPatient.ReadOnly = False
        Me.coPatient.ReducedEditable = False
        Me.coPatient.ShowHelp = False
        Me.coPatient.Size = New System.Drawing.Size(301, 21)
        Me.coPatient.SqlStatement = Nothing
        Me.coPatient.TabIndex = 3
        Me.coPatient.TextOnlyEditable = False
        Me.coPatient.ToolTipText = ""
        '
        'pbEditPatient
        '
        Me.pbEditPatient.AutoEllipsis = True
        Me.pbEditPatient.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbEditPatient.Code = Nothing
        Me.pbEditPatient.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbEditPatient.Editable = False
        Me.pbEditPatient.File = Nothing
        Me.pbEditPatient.FileFilter = Nothing
        Me.pbEditPatient.FitToGrid = False
        Me.pbEditPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbEditPatient.FixLanguage = False
        Me.pbEditPatient.HelpKeyword = Nothing
        Me.pbEditPatient.HelpNamespace = ""
        Me.pbEditPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbEditPatient.HelpString = ""
        Me.pbEditPatient.Location = New System.Drawing.Point(10, 19)
        Me.pbEditPatient.Mark = False
        Me.pbEditPatient.Name = "pbEditPatient"
        Me.pbEditPatient.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbEditPatient.ReducedEditable = False
        Me.pbEditPatient.Report = Nothing
        Me.pbEditPatient.ShowHelp = False
        Me.pbEditPatient.Size = New System.Drawing.Size(173, 24)
        Me.pbEditPatient.TabIndex = 0
        Me.pbEditPatient.Text = "Bearbeiten ..."
        Me.pbEditPatient.TextOnlyEditable = False
        Me.pbEditPatient.ToolTipText = ""
        Me.pbEditPatient.TransparentColor = "#D4D0C8"
        Me.pbEditPatient.UserdefindPicture = Nothing
        Me.pbEditPatient.UseVisualStyleBackColor = True
        Me.pbEditPatient.Valence = 0
        '
        'pbNewPatient
        '
        Me.pbNewPatient.AutoEllipsis = True
        Me.pbNewPatient.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbNewPatient.Code = Nothing
        Me.pbNewPatient.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbNewPatient.Editable = False
        Me.pbNewPatient.File = Nothing
        Me.pbNewPatient.FileFilter = Nothing
        Me.pbNewPatient.FitToGrid = False
        Me.pbNewPatient.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbNewPatient.FixLanguage = False
        Me.pbNewPatient.HelpKeyword = Nothing
        Me.pbNewPatient.HelpNamespace = ""
        Me.pbNewPatient.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbNewPatient.HelpString = ""
        Me.pbNewPatient.Location = New System.Drawing.Point(10, 49)
        Me.pbNewPatient.Mark = False
        Me.pbNewPatient.Name = "pbNewPatient"
        Me.pbNewPatient.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbNewPatient.ReducedEditable = False
        Me.pbNewPatient.Report = Nothing
        Me.pbNewPatient.ShowHelp = False
        Me.pbNewPatient.Size = New System.Drawing.Size(173, 24)
        Me.pbNewPatient.TabIndex = 1
        Me.pbNewPatient.Text = "Neu ..."
        Me.pbNewPatient.TextOnlyEditable = False
        Me.pbNewPatient.ToolTipText = ""
        Me.pbNewPatient.TransparentColor = "#D4D0C8"
        Me.pbNewPatient.UserdefindPicture = Nothing
        Me.pbNewPatient.UseVisualStyleBackColor = True
        Me.pbNewPatient.Valence = 0
        '
        'panLower
        '
        Me.panLower.Controls.Add(Me.lbReaction)
        Me.panLower.Controls.Add(Me.pbFindings)
        Me.panLower.Controls.Add(Me.pbPrintProtocol)
        Me.panLower.Controls.Add(Me.pbPrintRelevance)
        Me.panLower.Controls.Add(Me.pbPrintTest)
        Me.panLower.Controls.Add(Me.rbPrintText)
        Me.panLower.Controls.Add(Me.rbPrintPrint)
        Me.panLower.Controls.Add(Me.pbReaction)
        Me.panLower.Controls.Add(Me.frReaction)
        Me.panLower.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLower.Location = New System.Drawing.Point(0, 320)
        Me.panLower.Margin = New System.Windows.Forms.Padding(0)
        Me.panLower.Name = "panLower"
        Me.panLower.Size = New System.Drawing.Size(750, 230)
        Me.panLower.TabIndex = 1
        '
        'lbReaction
        '
        Me.lbReaction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbReaction.AutoEllipsis = True
        Me.lbReaction.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbReaction.Editable = False
        Me.lbReaction.FitToGrid = False
        Me.lbReaction.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReaction.FixLanguage = False
        Me.lbReaction.Glass = False
        Me.lbReaction.Heading = False
        Me.lbReaction.HelpKeyword = Nothing
        Me.lbReaction.HelpNamespace = Nothing
        Me.lbReaction.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReaction.HelpString = Nothing
        Me.lbReaction.Location = New System.Drawing.Point(192, 17)
        Me.lbReaction.Mark = False
        Me.lbReaction.Name = "lbReaction"
        Me.lbReaction.ReducedEditable = False
        Me.lbReaction.ShowHelp = False
        Me.lbReaction.Size = New System.Drawing.Size(555, 16)
        Me.lbReaction.TabIndex = 1
        Me.lbReaction.Text = "zu bewertende Testreaktionen ( * = Patienteneigene Substanz)"
        Me.lbReaction.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbReaction.TextOnlyEditable = False
        '
        'pbFindings
        '
        Me.pbFindings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFindings.AutoEllipsis = True
        Me.pbFindings.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbFindings.Code = Nothing
        Me.pbFindings.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFindings.Editable = False
        Me.pbFindings.File = Nothing
        Me.pbFindings.FileFilter = Nothing
        Me.pbFindings.FitToGrid = False
        Me.pbFindings.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFindings.FixLanguage = False
        Me.pbFindings.HelpKeyword = Nothing
        Me.pbFindings.HelpNamespace = ""
        Me.pbFindings.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFindings.HelpString = ""
        Me.pbFindings.Location = New System.Drawing.Point(608, 195)
        Me.pbFindings.Mark = False
        Me.pbFindings.Name = "pbFindings"
        Me.pbFindings.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbFindings.ReducedEditable = False
        Me.pbFindings.Report = Nothing
        Me.pbFindings.ShowHelp = False
        Me.pbFindings.Size = New System.Drawing.Size(129, 24)
        Me.pbFindings.TabIndex = 8
        Me.pbFindings.Text = "Befundprotokoll"
        Me.pbFindings.TextOnlyEditable = False
        Me.pbFindings.ToolTipText = ""
        Me.pbFindings.TransparentColor = "#D4D0C8"
        Me.pbFindings.UserdefindPicture = Nothing
        Me.pbFindings.UseVisualStyleBackColor = True
        Me.pbFindings.Valence = 0
        '
        'pbPrintProtocol
        '
        Me.pbPrintProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPrintProtocol.AutoEllipsis = True
        Me.pbPrintProtocol.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbPrintProtocol.Code = Nothing
        Me.pbPrintProtocol.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintProtocol.Editable = False
        Me.pbPrintProtocol.File = Nothing
        Me.pbPrintProtocol.FileFilter = Nothing
        Me.pbPrintProtocol.FitToGrid = False
        Me.pbPrintProtocol.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintProtocol.FixLanguage = False
        Me.pbPrintProtocol.HelpKeyword = Nothing
        Me.pbPrintProtocol.HelpNamespace = ""
        Me.pbPrintProtocol.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintProtocol.HelpString = ""
        Me.pbPrintProtocol.Location = New System.Drawing.Point(473, 195)
        Me.pbPrintProtocol.Mark = False
        Me.pbPrintProtocol.Name = "pbPrintProtocol"
        Me.pbPrintProtocol.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbPrintProtocol.ReducedEditable = False
        Me.pbPrintProtocol.Report = Nothing
        Me.pbPrintProtocol.ShowHelp = False
        Me.pbPrintProtocol.Size = New System.Drawing.Size(129, 24)
        Me.pbPrintProtocol.TabIndex = 7
        Me.pbPrintProtocol.Text = "Testprotokoll"
        Me.pbPrintProtocol.TextOnlyEditable = False
        Me.pbPrintProtocol.ToolTipText = ""
        Me.pbPrintProtocol.TransparentColor = "#D4D0C8"
        Me.pbPrintProtocol.UserdefindPicture = Nothing
        Me.pbPrintProtocol.UseVisualStyleBackColor = True
        Me.pbPrintProtocol.Valence = 0
        '
        'pbPrintRelevance
        '
        Me.pbPrintRelevance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPrintRelevance.AutoEllipsis = True
        Me.pbPrintRelevance.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbPrintRelevance.Code = Nothing
        Me.pbPrintRelevance.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintRelevance.Editable = False
        Me.pbPrintRelevance.File = Nothing
        Me.pbPrintRelevance.FileFilter = Nothing
        Me.pbPrintRelevance.FitToGrid = False
        Me.pbPrintRelevance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintRelevance.FixLanguage = False
        Me.pbPrintRelevance.HelpKeyword = Nothing
        Me.pbPrintRelevance.HelpNamespace = ""
        Me.pbPrintRelevance.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintRelevance.HelpString = ""
        Me.pbPrintRelevance.Location = New System.Drawing.Point(338, 195)
        Me.pbPrintRelevance.Mark = False
        Me.pbPrintRelevance.Name = "pbPrintRelevance"
        Me.pbPrintRelevance.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbPrintRelevance.ReducedEditable = False
        Me.pbPrintRelevance.Report = Nothing
        Me.pbPrintRelevance.ShowHelp = False
        Me.pbPrintRelevance.Size = New System.Drawing.Size(129, 24)
        Me.pbPrintRelevance.TabIndex = 6
        Me.pbPrintRelevance.Text = "Relevanz-Formular"
        Me.pbPrintRelevance.TextOnlyEditable = False
        Me.pbPrintRelevance.ToolTipText = ""
        Me.pbPrintRelevance.TransparentColor = "#D4D0C8"
        Me.pbPrintRelevance.UserdefindPicture = Nothing
        Me.pbPrintRelevance.UseVisualStyleBackColor = True
        Me.pbPrintRelevance.Valence = 0
        '
        'pbPrintTest
        '
        Me.pbPrintTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPrintTest.AutoEllipsis = True
        Me.pbPrintTest.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbPrintTest.Code = Nothing
        Me.pbPrintTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintTest.Editable = False
        Me.pbPrintTest.File = Nothing
        Me.pbPrintTest.FileFilter = Nothing
        Me.pbPrintTest.FitToGrid = False
        Me.pbPrintTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintTest.FixLanguage = False
        Me.pbPrintTest.HelpKeyword = Nothing
        Me.pbPrintTest.HelpNamespace = ""
        Me.pbPrintTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintTest.HelpString = ""
        Me.pbPrintTest.Location = New System.Drawing.Point(203, 195)
        Me.pbPrintTest.Mark = False
        Me.pbPrintTest.Name = "pbPrintTest"
        Me.pbPrintTest.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbPrintTest.ReducedEditable = False
        Me.pbPrintTest.Report = Nothing
        Me.pbPrintTest.ShowHelp = False
        Me.pbPrintTest.Size = New System.Drawing.Size(129, 24)
        Me.pbPrintTest.TabIndex = 5
        Me.pbPrintTest.Text = "Testprotokoll Formular"
        Me.pbPrintTest.TextOnlyEditable = False
        Me.pbPrintTest.ToolTipText = ""
        Me.pbPrintTest.TransparentColor = "#D4D0C8"
        Me.pbPrintTest.UserdefindPicture = Nothing
        Me.pbPrintTest.UseVisualStyleBackColor = True
        Me.pbPrintTest.Valence = 0
        '
        'rbPrintText
        '
        Me.rbPrintText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbPrintText.AutoSize = True
        Me.rbPrintText.Code = Nothing
        Me.rbPrintText.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintText.Editable = False
        Me.rbPrintText.FitToGrid = False
        Me.rbPrintText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintText.FixLanguage = False
        Me.rbPrintText.Glass = False
        Me.rbPrintText.GroupName = Nothing
        Me.rbPrintText.HelpKeyword = Nothing
        Me.rbPrintText.HelpNamespace = Nothing
        Me.rbPrintText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintText.HelpString = Nothing
        Me.rbPrintText.Location = New System.Drawing.Point(117, 199)
        Me.rbPrintText.Mark = False
        Me.rbPrintText.Name = "rbPrintText"
        Me.rbPrintText.OldName = ""
        Me.rbPrintText.ReducedEditable = False
        Me.rbPrintText.ShowHelp = False
        Me.rbPrintText.Size = New System.Drawing.Size(79, 17)
        Me.rbPrintText.TabIndex = 4
        Me.rbPrintText.Text = "Dateiexport"
        Me.rbPrintText.TextOnlyEditable = False
        Me.rbPrintText.ToolTipText = ""
        Me.rbPrintText.UseVisualStyleBackColor = True
        Me.rbPrintText.Valence = 0
        '
        'rbPrintPrint
        '
        Me.rbPrintPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbPrintPrint.AutoSize = True
        Me.rbPrintPrint.Checked = True
        Me.rbPrintPrint.Code = Nothing
        Me.rbPrintPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbPrintPrint.Editable = False
        Me.rbPrintPrint.FitToGrid = False
        Me.rbPrintPrint.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintPrint.FixLanguage = False
        Me.rbPrintPrint.Glass = False
        Me.rbPrintPrint.GroupName = Nothing
        Me.rbPrintPrint.HelpKeyword = Nothing
        Me.rbPrintPrint.HelpNamespace = Nothing
        Me.rbPrintPrint.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintPrint.HelpString = Nothing
        Me.rbPrintPrint.Location = New System.Drawing.Point(13, 199)
        Me.rbPrintPrint.Mark = False
        Me.rbPrintPrint.Name = "rbPrintPrint"
        Me.rbPrintPrint.OldName = ""
        Me.rbPrintPrint.ReducedEditable = False
        Me.rbPrintPrint.ShowHelp = False
        Me.rbPrintPrint.Size = New System.Drawing.Size(95, 17)
        Me.rbPrintPrint.TabIndex = 3
        Me.rbPrintPrint.TabStop = True
        Me.rbPrintPrint.Text = "Druckausgabe"
        Me.rbPrintPrint.TextOnlyEditable = False
        Me.rbPrintPrint.ToolTipText = ""
        Me.rbPrintPrint.UseVisualStyleBackColor = True
        Me.rbPrintPrint.Valence = 0
        '
        'pbReaction
        '
        Me.pbReaction.AutoEllipsis = True
        Me.pbReaction.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbReaction.Code = Nothing
        Me.pbReaction.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbReaction.Editable = False
        Me.pbReaction.File = Nothing
        Me.pbReaction.FileFilter = Nothing
        Me.pbReaction.FitToGrid = False
        Me.pbReaction.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbReaction.FixLanguage = False
        Me.pbReaction.HelpKeyword = Nothing
        Me.pbReaction.HelpNamespace = ""
        Me.pbReaction.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbReaction.HelpString = ""
        Me.pbReaction.Location = New System.Drawing.Point(13, 11)
        Me.pbReaction.Mark = False
        Me.pbReaction.Name = "pbReaction"
        Me.pbReaction.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbReaction.ReducedEditable = False
        Me.pbReaction.Report = Nothing
        Me.pbReaction.ShowHelp = False
        Me.pbReaction.Size = New System.Drawing.Size(173, 24)
        Me.pbReaction.TabIndex = 0
        Me.pbReaction.Text = "&Ablesungen / Reaktionen"
        Me.pbReaction.TextOnlyEditable = False
        Me.pbReaction.ToolTipText = ""
        Me.pbReaction.TransparentColor = "#D4D0C8"
        Me.pbReaction.UserdefindPicture = Nothing
        Me.pbReaction.UseVisualStyleBackColor = True
        Me.pbReaction.Valence = 0
        '
        'frReaction
        '
        Me.frReaction.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frReaction.Controls.Add(Me.pbQmCase)
        Me.frReaction.Controls.Add(Me.tblReaction)
        Me.frReaction.Controls.Add(Me.pbRelevance)
        Me.frReaction.Controls.Add(Me.pbDocumentation)
        Me.frReaction.Cursor = System.Windows.Forms.Cursors.Default
        Me.frReaction.Editable = False
        Me.frReaction.FitToGrid = False
        Me.frReaction.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frReaction.FixLanguage = False
        Me.frReaction.Glass = False
        Me.frReaction.Location = New System.Drawing.Point(3, 41)
        Me.frReaction.Mark = False
        Me.frReaction.Name = "frReaction"
        Me.frReaction.ReducedEditable = False
        Me.frReaction.Root = False
        Me.frReaction.Size = New System.Drawing.Size(744, 148)
        Me.frReaction.TabIndex = 2
        Me.frReaction.TabStop = False
        Me.frReaction.TextOnlyEditable = False
        Me.frReaction.TranslateDeleteQuestion = ""
        '
        'pbQmCase
        '
        Me.pbQmCase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbQmCase.AutoEllipsis = True
        Me.pbQmCase.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbQmCase.Code = Nothing
        Me.pbQmCase.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbQmCase.Editable = False
        Me.pbQmCase.File = Nothing
        Me.pbQmCase.FileFilter = Nothing
        Me.pbQmCase.FitToGrid = False
        Me.pbQmCase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbQmCase.FixLanguage = False
        Me.pbQmCase.HelpKeyword = Nothing
        Me.pbQmCase.HelpNamespace = ""
        Me.pbQmCase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbQmCase.HelpString = ""
        Me.pbQmCase.Location = New System.Drawing.Point(10, 118)
        Me.pbQmCase.Mark = False
        Me.pbQmCase.Name = "pbQmCase"
        Me.pbQmCase.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbQmCase.ReducedEditable = False
        Me.pbQmCase.Report = Nothing
        Me.pbQmCase.ShowHelp = False
        Me.pbQmCase.Size = New System.Drawing.Size(173, 24)
        Me.pbQmCase.TabIndex = 3
        Me.pbQmCase.Text = "Qualitätskontrolle"
        Me.pbQmCase.TextOnlyEditable = False
        Me.pbQmCase.ToolTipText = ""
        Me.pbQmCase.TransparentColor = "#D4D0C8"
        Me.pbQmCase.UserdefindPicture = Nothing
        Me.pbQmCase.UseVisualStyleBackColor = True
        Me.pbQmCase.Valence = 0
        '
        'tblReaction
        '
        Me.tblReaction.AllowUserToAddRows = False
        Me.tblReaction.AllowUserToDeleteRows = False
        Me.tblReaction.AllowUserToResizeColumns = False
        Me.tblReaction.AllowUserToResizeRows = False
        Me.tblReaction.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblReaction.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblReaction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblReaction.Location = New System.Drawing.Point(192, 19)
        Me.tblReaction.MultiSelect = False
        Me.tblReaction.Name = "tblReaction"
        Me.tblReaction.ReadOnly = True
        Me.tblReaction.RowHeadersVisible = False
        Me.tblReaction.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblReaction.Size = New System.Drawing.Size(542, 123)
        Me.tblReaction.TabIndex = 2
        Me.tblReaction.TabStop = False
        '
        'pbRelevance
        '
        Me.pbRelevance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbRelevance.AutoEllipsis = True
        Me.pbRelevance.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbRelevance.Code = Nothing
        Me.pbRelevance.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbRelevance.Editable = False
        Me.pbRelevance.File = Nothing
        Me.pbRelevance.FileFilter = Nothing
        Me.pbRelevance.FitToGrid = False
        Me.pbRelevance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRelevance.FixLanguage = False
        Me.pbRelevance.HelpKeyword = Nothing
        Me.pbRelevance.HelpNamespace = ""
        Me.pbRelevance.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRelevance.HelpString = ""
        Me.pbRelevance.Location = New System.Drawing.Point(10, 58)
        Me.pbRelevance.Mark = False
        Me.pbRelevance.Name = "pbRelevance"
        Me.pbRelevance.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbRelevance.ReducedEditable = False
        Me.pbRelevance.Report = Nothing
        Me.pbRelevance.ShowHelp = False
        Me.pbRelevance.Size = New System.Drawing.Size(173, 24)
        Me.pbRelevance.TabIndex = 0
        Me.pbRelevance.Text = "Relevanzbewertung"
        Me.pbRelevance.TextOnlyEditable = False
        Me.pbRelevance.ToolTipText = ""
        Me.pbRelevance.TransparentColor = "#D4D0C8"
        Me.pbRelevance.UserdefindPicture = Nothing
        Me.pbRelevance.UseVisualStyleBackColor = True
        Me.pbRelevance.Valence = 0
        '
        'pbDocumentation
        '
        Me.pbDocumentation.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbDocumentation.AutoEllipsis = True
        Me.pbDocumentation.ButtonType = Controls1.PushButton.eButtonType.BUTTON_NORMAL
        Me.pbDocumentation.Code = Nothing
        Me.pbDocumentation.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDocumentation.Editable = False
        Me.pbDocumentation.File = Nothing
        Me.pbDocumentation.FileFilter = Nothing
        Me.pbDocumentation.FitToGrid = False
        Me.pbDocumentation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDocumentation.FixLanguage = False
        Me.pbDocumentation.HelpKeyword = Nothing
        Me.pbDocumentation.HelpNamespace = ""
        Me.pbDocumentation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDocumentation.HelpString = ""
        Me.pbDocumentation.Location = New System.Drawing.Point(10, 88)
        Me.pbDocumentation.Mark = False
        Me.pbDocumentation.Name = "pbDocumentation"
        Me.pbDocumentation.Picture = Controls1.PushButton.ePicture.PICTURE_NONE
        Me.pbDocumentation.ReducedEditable = False
        Me.pbDocumentation.Report = Nothing
        Me.pbDocumentation.ShowHelp = False
        Me.pbDocumentation.Size = New System.Drawing.Size(173, 24)
        Me.pbDocumentation.TabIndex = 1
        Me.pbDocumentation.Text = "Abschlussdokumentation"
        Me.pbDocumentation.TextOnlyEditable = False
        Me.pbDocumentation.ToolTipText = ""
        Me.pbDocumentation.TransparentColor = "#D4D0C8"
        Me.pbDocumentation.UserdefindPicture = Nothing
        Me.pbDocumentation.UseVisualStyleBackColor = True
        Me.pbDocumentation.Valence = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadCase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMain)
        Me.DoubleBuffered = True
        Me.Name = "WadCase"
        Me.Size = New System.Drawing.Size(750, 550)
        Me.tlpMain.ResumeLayout(False)
        Me.panUpper.ResumeLayout(False)
        Me.panUpper.PerformLayout()
        Me.frBlock.ResumeLayout(False)
        Me.frBlock.PerformLayout()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frSearch.ResumeLayout(False)
        Me.frSearch.PerformLayout()
        Me.frPatient.ResumeLayout(False)
        Me.frPatient.PerformLayout()
        Me.panLower.ResumeLayout(False)
        Me.panLower.PerformLayout()
        Me.frReaction.ResumeLayout(False)
        CType(Me.tblReaction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
