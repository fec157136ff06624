Partial Class EditLanguage
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditLanguage))
        Me.frCulture = New Controls1.Frame()
        Me.pbCCulture = New Controls1.PushButton()
        Me.dfCCulture = New Controls1.DataField()
        Me.dfCCultureID = New Controls1.DataField()
        Me.lbCCultureID = New Controls1.Label()
        Me.lbCCulture = New Controls1.Label()
        Me.cbRightToLeft = New Controls1.CheckBox()
        Me.pbDefault = New Controls1.PushButton()
        Me.coLanguage = New Controls1.ComboBox()
        Me.mnusEditLanguage = New System.Windows.Forms.MenuStrip()
        Me.mnuMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCreateLanguageDat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRepairLanguageDat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCloseLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuControls = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOverrideAutoSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.ofdLoad = New System.Windows.Forms.OpenFileDialog()
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpControls = New System.Windows.Forms.TabPage()
        Me.scControls = New System.Windows.Forms.SplitContainer()
        Me.frControls1 = New Controls1.Frame()
        Me.tblLanguage = New System.Windows.Forms.DataGridView()
        Me.mnuSort = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSortUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSortAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSortId = New System.Windows.Forms.ToolStripMenuItem()
        Me.frControls2 = New Controls1.Frame()
        Me.dfEditor = New Controls1.RichTextBoxPrintCtrl()
        Me.mnuControlList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuLoadCList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveCList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEmptyCList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbTipIn = New Controls1.PushButton()
        Me.pbTipOut = New Controls1.PushButton()
        Me.pbTextIn = New Controls1.PushButton()
        Me.pbTextOut = New Controls1.PushButton()
        Me.lbTip = New Controls1.Label()
        Me.lbText = New Controls1.Label()
        Me.tpReplace = New System.Windows.Forms.TabPage()
        Me.scReplace = New System.Windows.Forms.SplitContainer()
        Me.frReplace1 = New Controls1.Frame()
        Me.tblLanguage2 = New System.Windows.Forms.DataGridView()
        Me.frReplace2 = New Controls1.Frame()
        Me.dfEditor2 = New Controls1.RichTextBoxPrintCtrl()
        Me.mnuReplaceList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuLoadRList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveRList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuImportRElements = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEmptyRList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbReplaceIn = New Controls1.PushButton()
        Me.pbReplaceOut = New Controls1.PushButton()
        Me.lbReplace = New Controls1.Label()
        Me.tpHelp = New System.Windows.Forms.TabPage()
        Me.scHelp = New System.Windows.Forms.SplitContainer()
        Me.frHelp1 = New Controls1.Frame()
        Me.tblLanguage3 = New System.Windows.Forms.DataGridView()
        Me.frHelp2 = New Controls1.Frame()
        Me.dfEditor3 = New Controls1.RichTextBoxPrintCtrl()
        Me.mnuHelpList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuLoadHList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveHList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuEmptyHList = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbUrlIn = New Controls1.PushButton()
        Me.pbUrlOut = New Controls1.PushButton()
        Me.pbHelpIn = New Controls1.PushButton()
        Me.pbHelpOut = New Controls1.PushButton()
        Me.lbUrl = New Controls1.Label()
        Me.lbHelp = New Controls1.Label()
        Me.tpOptions = New System.Windows.Forms.TabPage()
        Me.frSize = New Controls1.Frame()
        Me.tblLanguage4 = New System.Windows.Forms.DataGridView()
        Me.frLanguage = New Controls1.Frame()
        Me.pbSave = New Controls1.PushButton()
        Me.pbDelete = New Controls1.PushButton()
        Me.pbNew = New Controls1.PushButton()
        Me.mnusStatus = New System.Windows.Forms.StatusStrip()
        Me.prbStat = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbStat2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pbSearch = New Controls1.PushButton()
        Me.dfSearch = New Controls1.DataField()
        Me.lbSearch = New Controls1.Label()
        Me.fbdProject = New System.Windows.Forms.FolderBrowserDialog()
        Me.bgwTextIn = New System.ComponentModel.BackgroundWorker()
        Me.bgwTipIn = New System.ComponentModel.BackgroundWorker()
        Me.bgwReplaceIn = New System.ComponentModel.BackgroundWorker()
        Me.bgwHelpIn = New System.ComponentModel.BackgroundWorker()
        Me.bgwUrlIn = New System.ComponentModel.BackgroundWorker()
        Me.dtTimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.oFontDialog = New System.Windows.Forms.FontDialog()
        Me.bgwSpreadsheetImport = New System.ComponentModel.BackgroundWorker()
        Me.frCulture.SuspendLayout()
        Me.mnusEditLanguage.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.tpControls.SuspendLayout()
        CType(Me.scControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scControls.Panel1.SuspendLayout()
        Me.scControls.Panel2.SuspendLayout()
        Me.scControls.SuspendLayout()
        Me.frControls1.SuspendLayout()
        CType(Me.tblLanguage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuSort.SuspendLayout()
        Me.frControls2.SuspendLayout()
        Me.mnuControlList.SuspendLayout()
        Me.tpReplace.SuspendLayout()
        CType(Me.scReplace, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scReplace.Panel1.SuspendLayout()
        Me.scReplace.Panel2.SuspendLayout()
        Me.scReplace.SuspendLayout()
        Me.frReplace1.SuspendLayout()
        CType(Me.tblLanguage2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frReplace2.SuspendLayout()
        Me.mnuReplaceList.SuspendLayout()
        Me.tpHelp.SuspendLayout()
        CType(Me.scHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scHelp.Panel1.SuspendLayout()
        Me.scHelp.Panel2.SuspendLayout()
        Me.scHelp.SuspendLayout()
        Me.frHelp1.SuspendLayout()
        CType(Me.tblLanguage3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frHelp2.SuspendLayout()
        Me.mnuHelpList.SuspendLayout()
        Me.tpOptions.SuspendLayout()
        Me.frSize.SuspendLayout()
        CType(Me.tblLanguage4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frLanguage.SuspendLayout()
        Me.mnusStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'frCulture
        '
        Me.frCulture.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frCulture.Controls.Add(Me.pbCCulture)
        Me.frCulture.Controls.Add(Me.dfCCulture)
        Me.frCulture.Controls.Add(Me.dfCCultureID)
        Me.frCulture.Controls.Add(Me.lbCCultureID)
        Me.frCulture.Controls.Add(Me.lbCCulture)
        Me.frCulture.Controls.Add(Me.cbRightToLeft)
        Me.frCulture.Editable = False
        Me.frCulture.FitToGrid = False
        Me.frCulture.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frCulture.FixLanguage = False
        Me.frCulture.Glass = False
        Me.frCulture.Location = New System.Drawing.Point(5, 107)
        Me.frCulture.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCulture.Mark = False
        Me.frCulture.Name = "frCulture"
        Me.frCulture.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCulture.ReducedEditable = False
        Me.frCulture.Root = False
        Me.frCulture.Size = New System.Drawing.Size(862, 67)
        Me.frCulture.TabIndex = 2
        Me.frCulture.TabStop = False
        Me.frCulture.Text = "Kultureinstellungen"
        Me.frCulture.TextOnlyEditable = False
        Me.frCulture.TranslateDeleteQuestion = ""
        '
        'pbCCulture
        '
        Me.pbCCulture.AutoEllipsis = True
        Me.pbCCulture.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbCCulture.Code = Nothing
        Me.pbCCulture.Editable = False
        Me.pbCCulture.File = Nothing
        Me.pbCCulture.FileFilter = Nothing
        Me.pbCCulture.FitToGrid = False
        Me.pbCCulture.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCCulture.FixLanguage = False
        Me.pbCCulture.HelpKeyword = Nothing
        Me.pbCCulture.HelpNamespace = Nothing
        Me.pbCCulture.HelpNavigator = System.Windows.Forms.HelpNavigator.TopicId
        Me.pbCCulture.HelpString = Nothing
        Me.pbCCulture.Image = CType(resources.GetObject("pbCCulture.Image"), System.Drawing.Image)
        Me.pbCCulture.Location = New System.Drawing.Point(430, 25)
        Me.pbCCulture.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCCulture.Mark = False
        Me.pbCCulture.Name = "pbCCulture"
        Me.pbCCulture.Picture = Controls1.PushButton.ePicture.EinKlein
        Me.pbCCulture.ReducedEditable = False
        Me.pbCCulture.Report = Nothing
        Me.pbCCulture.ShowHelp = True
        Me.pbCCulture.Size = New System.Drawing.Size(28, 28)
        Me.pbCCulture.TabIndex = 2
        Me.pbCCulture.TextOnlyEditable = False
        Me.pbCCulture.ToolTipText = ""
        Me.pbCCulture.TransparentColor = "#D4D0C8"
        Me.pbCCulture.UserdefindPicture = Nothing
        Me.pbCCulture.UseVisualStyleBackColor = False
        Me.pbCCulture.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'dfCCulture
        '
        Me.dfCCulture.AutoTime = False
        Me.dfCCulture.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCulture.Code = Nothing
        Me.dfCCulture.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCulture.DataFieldType = Controls1.DataField.eFieldType.Memo
        Me.dfCCulture.Editable = False
        Me.dfCCulture.ErrorProvider = True
        Me.dfCCulture.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCulture.FitToGrid = False
        Me.dfCCulture.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCulture.FixLanguage = False
        Me.dfCCulture.Format = ""
        Me.dfCCulture.HelpKeyword = Nothing
        Me.dfCCulture.HelpNamespace = Nothing
        Me.dfCCulture.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCulture.HelpString = Nothing
        Me.dfCCulture.Location = New System.Drawing.Point(75, 28)
        Me.dfCCulture.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCulture.Mark = False
        Me.dfCCulture.Mask = ""
        Me.dfCCulture.MaxValue = 0R
        Me.dfCCulture.MinValue = 0R
        Me.dfCCulture.Name = "dfCCulture"
        Me.dfCCulture.OldName = ""
        Me.dfCCulture.PrimaryKey = False
        Me.dfCCulture.PrimaryKeyIndex = 0
        Me.dfCCulture.ReadOnly = True
        Me.dfCCulture.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCulture.ReadOnlyField = True
        Me.dfCCulture.ReducedEditable = False
        Me.dfCCulture.ShowHelp = False
        Me.dfCCulture.Size = New System.Drawing.Size(348, 23)
        Me.dfCCulture.SubMask = ""
        Me.dfCCulture.TabIndex = 1
        Me.dfCCulture.TabStop = False
        Me.dfCCulture.TextOnlyEditable = False
        Me.dfCCulture.ToolTipText = ""
        Me.dfCCulture.Valence = Controls1.StandardInterface.eValence.Laufend
        Me.dfCCulture.Value = ""
        '
        'dfCCultureID
        '
        Me.dfCCultureID.AutoTime = False
        Me.dfCCultureID.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCultureID.Code = Nothing
        Me.dfCCultureID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCultureID.DataFieldType = Controls1.DataField.eFieldType.Memo
        Me.dfCCultureID.Editable = False
        Me.dfCCultureID.ErrorProvider = True
        Me.dfCCultureID.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfCCultureID.FitToGrid = False
        Me.dfCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCultureID.FixLanguage = False
        Me.dfCCultureID.Format = ""
        Me.dfCCultureID.HelpKeyword = Nothing
        Me.dfCCultureID.HelpNamespace = Nothing
        Me.dfCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCultureID.HelpString = Nothing
        Me.dfCCultureID.Location = New System.Drawing.Point(565, 28)
        Me.dfCCultureID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCultureID.Mark = False
        Me.dfCCultureID.Mask = ""
        Me.dfCCultureID.MaxValue = 0R
        Me.dfCCultureID.MinValue = 0R
        Me.dfCCultureID.Name = "dfCCultureID"
        Me.dfCCultureID.OldName = ""
        Me.dfCCultureID.PrimaryKey = False
        Me.dfCCultureID.PrimaryKeyIndex = 0
        Me.dfCCultureID.ReadOnly = True
        Me.dfCCultureID.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCultureID.ReadOnlyField = True
        Me.dfCCultureID.ReducedEditable = False
        Me.dfCCultureID.ShowHelp = False
        Me.dfCCultureID.Size = New System.Drawing.Size(125, 23)
        Me.dfCCultureID.SubMask = ""
        Me.dfCCultureID.TabIndex = 4
        Me.dfCCultureID.TabStop = False
        Me.dfCCultureID.TextOnlyEditable = False
        Me.dfCCultureID.ToolTipText = ""
        Me.dfCCultureID.Valence = Controls1.StandardInterface.eValence.Laufend
        Me.dfCCultureID.Value = ""
        '
        'lbCCultureID
        '
        Me.lbCCultureID.Editable = False
        Me.lbCCultureID.FitToGrid = False
        Me.lbCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCultureID.FixLanguage = False
        Me.lbCCultureID.Glass = False
        Me.lbCCultureID.Heading = False
        Me.lbCCultureID.HelpKeyword = Nothing
        Me.lbCCultureID.HelpNamespace = Nothing
        Me.lbCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCultureID.HelpString = Nothing
        Me.lbCCultureID.Location = New System.Drawing.Point(479, 30)
        Me.lbCCultureID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCultureID.Mark = False
        Me.lbCCultureID.Name = "lbCCultureID"
        Me.lbCCultureID.ReducedEditable = False
        Me.lbCCultureID.ShowHelp = False
        Me.lbCCultureID.Size = New System.Drawing.Size(79, 18)
        Me.lbCCultureID.TabIndex = 3
        Me.lbCCultureID.Text = "Kultur-ID"
        Me.lbCCultureID.TextOnlyEditable = False
        '
        'lbCCulture
        '
        Me.lbCCulture.Editable = False
        Me.lbCCulture.FitToGrid = False
        Me.lbCCulture.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCulture.FixLanguage = False
        Me.lbCCulture.Glass = False
        Me.lbCCulture.Heading = False
        Me.lbCCulture.HelpKeyword = Nothing
        Me.lbCCulture.HelpNamespace = Nothing
        Me.lbCCulture.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCulture.HelpString = Nothing
        Me.lbCCulture.Location = New System.Drawing.Point(13, 30)
        Me.lbCCulture.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCulture.Mark = False
        Me.lbCCulture.Name = "lbCCulture"
        Me.lbCCulture.ReducedEditable = False
        Me.lbCCulture.ShowHelp = False
        Me.lbCCulture.Size = New System.Drawing.Size(55, 18)
        Me.lbCCulture.TabIndex = 0
        Me.lbCCulture.Text = "Kultur"
        Me.lbCCulture.TextOnlyEditable = False
        '
        'cbRightToLeft
        '
        Me.cbRightToLeft.AutoSize = True
        Me.cbRightToLeft.Code = Nothing
        Me.cbRightToLeft.Editable = False
        Me.cbRightToLeft.FitToGrid = False
        Me.cbRightToLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbRightToLeft.FixLanguage = False
        Me.cbRightToLeft.Glass = False
        Me.cbRightToLeft.HelpKeyword = Nothing
        Me.cbRightToLeft.HelpNamespace = Nothing
        Me.cbRightToLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbRightToLeft.HelpString = Nothing
        Me.cbRightToLeft.Location = New System.Drawing.Point(716, 30)
        Me.cbRightToLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbRightToLeft.Mark = False
        Me.cbRightToLeft.Name = "cbRightToLeft"
        Me.cbRightToLeft.OldName = ""
        Me.cbRightToLeft.ReducedEditable = False
        Me.cbRightToLeft.ShowHelp = False
        Me.cbRightToLeft.Size = New System.Drawing.Size(120, 19)
        Me.cbRightToLeft.TabIndex = 5
        Me.cbRightToLeft.Text = "Rechts nach Links"
        Me.cbRightToLeft.TextOnlyEditable = False
        Me.cbRightToLeft.ToolTipText = ""
        Me.cbRightToLeft.UseVisualStyleBackColor = True
        '
        'pbDefault
        '
        Me.pbDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDefault.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbDefault.Code = Nothing
        Me.pbDefault.Editable = False
        Me.pbDefault.File = Nothing
        Me.pbDefault.FileFilter = Nothing
        Me.pbDefault.FitToGrid = False
        Me.pbDefault.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDefault.FixLanguage = False
        Me.pbDefault.HelpKeyword = Nothing
        Me.pbDefault.HelpNamespace = ""
        Me.pbDefault.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDefault.HelpString = Nothing
        Me.pbDefault.Location = New System.Drawing.Point(583, 22)
        Me.pbDefault.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDefault.Mark = False
        Me.pbDefault.Name = "pbDefault"
        Me.pbDefault.Picture = Controls1.PushButton.ePicture.None
        Me.pbDefault.ReducedEditable = False
        Me.pbDefault.Report = Nothing
        Me.pbDefault.ShowHelp = False
        Me.pbDefault.Size = New System.Drawing.Size(267, 27)
        Me.pbDefault.TabIndex = 4
        Me.pbDefault.Text = "Sprache als Standard setzen"
        Me.pbDefault.TextOnlyEditable = False
        Me.pbDefault.ToolTipText = ""
        Me.pbDefault.TransparentColor = "#D4D0C8"
        Me.pbDefault.UserdefindPicture = Nothing
        Me.pbDefault.UseVisualStyleBackColor = True
        Me.pbDefault.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'coLanguage
        '
        Me.coLanguage.AutoCompleteInList = False
        Me.coLanguage.BackColor = System.Drawing.SystemColors.Window
        Me.coLanguage.Code = Nothing
        Me.coLanguage.DropDownListAlternativeDrawMode = False
        Me.coLanguage.Editable = False
        Me.coLanguage.FitToGrid = False
        Me.coLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLanguage.FixLanguage = False
        Me.coLanguage.HelpKeyword = Nothing
        Me.coLanguage.HelpNamespace = Nothing
        Me.coLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLanguage.HelpString = Nothing
        Me.coLanguage.LanguageBox = False
        Me.coLanguage.Location = New System.Drawing.Point(16, 24)
        Me.coLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coLanguage.Mark = False
        Me.coLanguage.Name = "coLanguage"
        Me.coLanguage.NoTextSearchPatch = False
        Me.coLanguage.OldName = ""
        Me.coLanguage.PrimaryKey = False
        Me.coLanguage.PrimaryKeyIndex = 0
        Me.coLanguage.PrimayKeyList = False
        Me.coLanguage.PrimayKeyListEmptyEntry = False
        Me.coLanguage.ReadOnly = False
        Me.coLanguage.ReducedEditable = False
        Me.coLanguage.ShowHelp = False
        Me.coLanguage.Size = New System.Drawing.Size(344, 23)
        Me.coLanguage.SqlStatement = Nothing
        Me.coLanguage.TabIndex = 0
        Me.coLanguage.TextOnlyEditable = False
        Me.coLanguage.ToolTipText = ""
        '
        'mnusEditLanguage
        '
        Me.mnusEditLanguage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMain, Me.mnuOptions})
        Me.mnusEditLanguage.Location = New System.Drawing.Point(0, 0)
        Me.mnusEditLanguage.Name = "mnusEditLanguage"
        Me.mnusEditLanguage.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.mnusEditLanguage.Size = New System.Drawing.Size(874, 24)
        Me.mnusEditLanguage.TabIndex = 0
        Me.mnusEditLanguage.Text = "MenuStrip1"
        '
        'mnuMain
        '
        Me.mnuMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreateLanguageDat, Me.mnuRepairLanguageDat, Me.mnuSeparator, Me.mnuImport, Me.mnuExport, Me.mnuSeparator2, Me.mnuCloseLanguage})
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(46, 20)
        Me.mnuMain.Text = "&Datei"
        '
        'mnuCreateLanguageDat
        '
        Me.mnuCreateLanguageDat.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCreateLanguageDat.Name = "mnuCreateLanguageDat"
        Me.mnuCreateLanguageDat.Size = New System.Drawing.Size(201, 22)
        Me.mnuCreateLanguageDat.Text = "Sprachdatei erstellen"
        '
        'mnuRepairLanguageDat
        '
        Me.mnuRepairLanguageDat.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuRepairLanguageDat.Name = "mnuRepairLanguageDat"
        Me.mnuRepairLanguageDat.Size = New System.Drawing.Size(201, 22)
        Me.mnuRepairLanguageDat.Text = "Sprachdatei reparieren"
        '
        'mnuSeparator
        '
        Me.mnuSeparator.Name = "mnuSeparator"
        Me.mnuSeparator.Size = New System.Drawing.Size(198, 6)
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(201, 22)
        Me.mnuImport.Text = "Sprachdatei importieren"
        '
        'mnuExport
        '
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(201, 22)
        Me.mnuExport.Text = "Sprachdatei exportieren"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'mnuCloseLanguage
        '
        Me.mnuCloseLanguage.Image = CType(resources.GetObject("mnuCloseLanguage.Image"), System.Drawing.Image)
        Me.mnuCloseLanguage.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCloseLanguage.Name = "mnuCloseLanguage"
        Me.mnuCloseLanguage.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuCloseLanguage.Size = New System.Drawing.Size(201, 22)
        Me.mnuCloseLanguage.Text = "&Beenden"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuControls, Me.mnuOverrideAutoSize})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(49, 20)
        Me.mnuOptions.Text = "&Extras"
        '
        'mnuControls
        '
        Me.mnuControls.Image = CType(resources.GetObject("mnuControls.Image"), System.Drawing.Image)
        Me.mnuControls.Name = "mnuControls"
        Me.mnuControls.Size = New System.Drawing.Size(220, 22)
        Me.mnuControls.Text = "Steuerelemente nachführen"
        '
        'mnuOverrideAutoSize
        '
        Me.mnuOverrideAutoSize.CheckOnClick = True
        Me.mnuOverrideAutoSize.Name = "mnuOverrideAutoSize"
        Me.mnuOverrideAutoSize.Size = New System.Drawing.Size(220, 22)
        Me.mnuOverrideAutoSize.Text = "Manuelle Spaltenbreite"
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tpControls)
        Me.tcMain.Controls.Add(Me.tpReplace)
        Me.tcMain.Controls.Add(Me.tpHelp)
        Me.tcMain.Controls.Add(Me.tpOptions)
        Me.tcMain.Location = New System.Drawing.Point(5, 198)
        Me.tcMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(862, 418)
        Me.tcMain.TabIndex = 6
        '
        'tpControls
        '
        Me.tpControls.Controls.Add(Me.scControls)
        Me.tpControls.Location = New System.Drawing.Point(4, 24)
        Me.tpControls.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpControls.Name = "tpControls"
        Me.tpControls.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpControls.Size = New System.Drawing.Size(854, 390)
        Me.tpControls.TabIndex = 0
        Me.tpControls.Text = "Steuerelemente"
        Me.tpControls.UseVisualStyleBackColor = True
        '
        'scControls
        '
        Me.scControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scControls.Location = New System.Drawing.Point(4, 3)
        Me.scControls.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.scControls.Name = "scControls"
        '
        'scControls.Panel1
        '
        Me.scControls.Panel1.Controls.Add(Me.frControls1)
        '
        'scControls.Panel2
        '
        Me.scControls.Panel2.Controls.Add(Me.frControls2)
        Me.scControls.Size = New System.Drawing.Size(846, 384)
        Me.scControls.SplitterDistance = 455
        Me.scControls.SplitterWidth = 5
        Me.scControls.TabIndex = 0
        '
        'frControls1
        '
        Me.frControls1.Controls.Add(Me.tblLanguage)
        Me.frControls1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frControls1.Editable = False
        Me.frControls1.FitToGrid = False
        Me.frControls1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frControls1.FixLanguage = False
        Me.frControls1.Glass = False
        Me.frControls1.Location = New System.Drawing.Point(0, 0)
        Me.frControls1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frControls1.Mark = False
        Me.frControls1.Name = "frControls1"
        Me.frControls1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frControls1.ReducedEditable = False
        Me.frControls1.Root = False
        Me.frControls1.Size = New System.Drawing.Size(455, 384)
        Me.frControls1.TabIndex = 0
        Me.frControls1.TabStop = False
        Me.frControls1.TextOnlyEditable = False
        Me.frControls1.TranslateDeleteQuestion = ""
        '
        'tblLanguage
        '
        Me.tblLanguage.AllowUserToAddRows = False
        Me.tblLanguage.AllowUserToDeleteRows = False
        Me.tblLanguage.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblLanguage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblLanguage.ContextMenuStrip = Me.mnuSort
        Me.tblLanguage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblLanguage.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblLanguage.Location = New System.Drawing.Point(4, 19)
        Me.tblLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblLanguage.Name = "tblLanguage"
        Me.tblLanguage.RowHeadersVisible = False
        Me.tblLanguage.RowHeadersWidth = 24
        Me.tblLanguage.ShowCellToolTips = False
        Me.tblLanguage.Size = New System.Drawing.Size(447, 362)
        Me.tblLanguage.TabIndex = 0
        '
        'mnuSort
        '
        Me.mnuSort.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSortUpdate, Me.mnuSortAdd, Me.mnuSortId})
        Me.mnuSort.Name = "mnuSort1"
        Me.mnuSort.Size = New System.Drawing.Size(248, 70)
        '
        'mnuSortUpdate
        '
        Me.mnuSortUpdate.Name = "mnuSortUpdate"
        Me.mnuSortUpdate.Size = New System.Drawing.Size(247, 22)
        Me.mnuSortUpdate.Text = "Nach Änderungsdatum sortieren"
        '
        'mnuSortAdd
        '
        Me.mnuSortAdd.Name = "mnuSortAdd"
        Me.mnuSortAdd.Size = New System.Drawing.Size(247, 22)
        Me.mnuSortAdd.Text = "Nach Anlagedatum sortieren"
        '
        'mnuSortId
        '
        Me.mnuSortId.Name = "mnuSortId"
        Me.mnuSortId.Size = New System.Drawing.Size(247, 22)
        Me.mnuSortId.Text = "Nach Zeilennummer sortieren"
        '
        'frControls2
        '
        Me.frControls2.Controls.Add(Me.dfEditor)
        Me.frControls2.Controls.Add(Me.pbTipIn)
        Me.frControls2.Controls.Add(Me.pbTipOut)
        Me.frControls2.Controls.Add(Me.pbTextIn)
        Me.frControls2.Controls.Add(Me.pbTextOut)
        Me.frControls2.Controls.Add(Me.lbTip)
        Me.frControls2.Controls.Add(Me.lbText)
        Me.frControls2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frControls2.Editable = False
        Me.frControls2.FitToGrid = False
        Me.frControls2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frControls2.FixLanguage = False
        Me.frControls2.Glass = False
        Me.frControls2.Location = New System.Drawing.Point(0, 0)
        Me.frControls2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frControls2.Mark = False
        Me.frControls2.Name = "frControls2"
        Me.frControls2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frControls2.ReducedEditable = False
        Me.frControls2.Root = False
        Me.frControls2.Size = New System.Drawing.Size(386, 384)
        Me.frControls2.TabIndex = 0
        Me.frControls2.TabStop = False
        Me.frControls2.TextOnlyEditable = False
        Me.frControls2.TranslateDeleteQuestion = ""
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.Code = Nothing
        Me.dfEditor.ContextMenuStrip = Me.mnuControlList
        Me.dfEditor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEditor.Editable = False
        Me.dfEditor.FitToGrid = False
        Me.dfEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor.HelpKeyword = Nothing
        Me.dfEditor.HelpNamespace = Nothing
        Me.dfEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor.HelpString = Nothing
        Me.dfEditor.Location = New System.Drawing.Point(75, 18)
        Me.dfEditor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfEditor.Mark = False
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.OldName = ""
        Me.dfEditor.ReducedEditable = False
        Me.dfEditor.ShowHelp = False
        Me.dfEditor.Size = New System.Drawing.Size(304, 361)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        Me.dfEditor.WordWrap = False
        '
        'mnuControlList
        '
        Me.mnuControlList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadCList, Me.mnuSaveCList, Me.mnuToolStripSeparator3, Me.mnuEmptyCList, Me.mnuCopy, Me.mnuPaste})
        Me.mnuControlList.Name = "ContextMenuStrip1"
        Me.mnuControlList.Size = New System.Drawing.Size(164, 120)
        '
        'mnuLoadCList
        '
        Me.mnuLoadCList.Image = CType(resources.GetObject("mnuLoadCList.Image"), System.Drawing.Image)
        Me.mnuLoadCList.Name = "mnuLoadCList"
        Me.mnuLoadCList.Size = New System.Drawing.Size(163, 22)
        Me.mnuLoadCList.Text = "Liste laden"
        '
        'mnuSaveCList
        '
        Me.mnuSaveCList.Image = CType(resources.GetObject("mnuSaveCList.Image"), System.Drawing.Image)
        Me.mnuSaveCList.Name = "mnuSaveCList"
        Me.mnuSaveCList.Size = New System.Drawing.Size(163, 22)
        Me.mnuSaveCList.Text = "Liste speichern"
        '
        'mnuToolStripSeparator3
        '
        Me.mnuToolStripSeparator3.Name = "mnuToolStripSeparator3"
        Me.mnuToolStripSeparator3.Size = New System.Drawing.Size(160, 6)
        '
        'mnuEmptyCList
        '
        Me.mnuEmptyCList.Image = CType(resources.GetObject("mnuEmptyCList.Image"), System.Drawing.Image)
        Me.mnuEmptyCList.Name = "mnuEmptyCList"
        Me.mnuEmptyCList.Size = New System.Drawing.Size(163, 22)
        Me.mnuEmptyCList.Text = "Liste leeren"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(163, 22)
        Me.mnuCopy.Text = "Kopieren"
        '
        'mnuPaste
        '
        Me.mnuPaste.Image = CType(resources.GetObject("mnuPaste.Image"), System.Drawing.Image)
        Me.mnuPaste.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste.Size = New System.Drawing.Size(163, 22)
        Me.mnuPaste.Text = "Einfügen"
        '
        'pbTipIn
        '
        Me.pbTipIn.AutoEllipsis = True
        Me.pbTipIn.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbTipIn.Code = Nothing
        Me.pbTipIn.Editable = False
        Me.pbTipIn.File = Nothing
        Me.pbTipIn.FileFilter = Nothing
        Me.pbTipIn.FitToGrid = False
        Me.pbTipIn.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTipIn.FixLanguage = False
        Me.pbTipIn.HelpKeyword = Nothing
        Me.pbTipIn.HelpNamespace = Nothing
        Me.pbTipIn.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTipIn.HelpString = Nothing
        Me.pbTipIn.Image = CType(resources.GetObject("pbTipIn.Image"), System.Drawing.Image)
        Me.pbTipIn.Location = New System.Drawing.Point(15, 286)
        Me.pbTipIn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTipIn.Mark = False
        Me.pbTipIn.Name = "pbTipIn"
        Me.pbTipIn.Picture = Controls1.PushButton.ePicture.Tip_hinzu
        Me.pbTipIn.ReducedEditable = False
        Me.pbTipIn.Report = Nothing
        Me.pbTipIn.ShowHelp = False
        Me.pbTipIn.Size = New System.Drawing.Size(47, 46)
        Me.pbTipIn.TabIndex = 6
        Me.pbTipIn.TextOnlyEditable = False
        Me.pbTipIn.ToolTipText = ""
        Me.pbTipIn.TransparentColor = "#D4D0C8"
        Me.pbTipIn.UserdefindPicture = Nothing
        Me.pbTipIn.UseVisualStyleBackColor = False
        Me.pbTipIn.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbTipOut
        '
        Me.pbTipOut.AutoEllipsis = True
        Me.pbTipOut.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbTipOut.Code = Nothing
        Me.pbTipOut.Editable = False
        Me.pbTipOut.File = Nothing
        Me.pbTipOut.FileFilter = Nothing
        Me.pbTipOut.FitToGrid = False
        Me.pbTipOut.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTipOut.FixLanguage = False
        Me.pbTipOut.HelpKeyword = Nothing
        Me.pbTipOut.HelpNamespace = Nothing
        Me.pbTipOut.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTipOut.HelpString = Nothing
        Me.pbTipOut.Image = CType(resources.GetObject("pbTipOut.Image"), System.Drawing.Image)
        Me.pbTipOut.Location = New System.Drawing.Point(15, 233)
        Me.pbTipOut.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTipOut.Mark = False
        Me.pbTipOut.Name = "pbTipOut"
        Me.pbTipOut.Picture = Controls1.PushButton.ePicture.Tip_entfernen
        Me.pbTipOut.ReducedEditable = False
        Me.pbTipOut.Report = Nothing
        Me.pbTipOut.ShowHelp = False
        Me.pbTipOut.Size = New System.Drawing.Size(47, 46)
        Me.pbTipOut.TabIndex = 5
        Me.pbTipOut.TextOnlyEditable = False
        Me.pbTipOut.ToolTipText = ""
        Me.pbTipOut.TransparentColor = "#D4D0C8"
        Me.pbTipOut.UserdefindPicture = Nothing
        Me.pbTipOut.UseVisualStyleBackColor = False
        Me.pbTipOut.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbTextIn
        '
        Me.pbTextIn.AutoEllipsis = True
        Me.pbTextIn.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbTextIn.Code = Nothing
        Me.pbTextIn.Editable = False
        Me.pbTextIn.File = Nothing
        Me.pbTextIn.FileFilter = Nothing
        Me.pbTextIn.FitToGrid = False
        Me.pbTextIn.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTextIn.FixLanguage = False
        Me.pbTextIn.HelpKeyword = Nothing
        Me.pbTextIn.HelpNamespace = Nothing
        Me.pbTextIn.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTextIn.HelpString = Nothing
        Me.pbTextIn.Image = CType(resources.GetObject("pbTextIn.Image"), System.Drawing.Image)
        Me.pbTextIn.Location = New System.Drawing.Point(15, 136)
        Me.pbTextIn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTextIn.Mark = False
        Me.pbTextIn.Name = "pbTextIn"
        Me.pbTextIn.Picture = Controls1.PushButton.ePicture.Tip_hinzu
        Me.pbTextIn.ReducedEditable = False
        Me.pbTextIn.Report = Nothing
        Me.pbTextIn.ShowHelp = False
        Me.pbTextIn.Size = New System.Drawing.Size(47, 46)
        Me.pbTextIn.TabIndex = 3
        Me.pbTextIn.TextOnlyEditable = False
        Me.pbTextIn.ToolTipText = ""
        Me.pbTextIn.TransparentColor = "#D4D0C8"
        Me.pbTextIn.UserdefindPicture = Nothing
        Me.pbTextIn.UseVisualStyleBackColor = False
        Me.pbTextIn.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbTextOut
        '
        Me.pbTextOut.AutoEllipsis = True
        Me.pbTextOut.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbTextOut.Code = Nothing
        Me.pbTextOut.Editable = False
        Me.pbTextOut.File = Nothing
        Me.pbTextOut.FileFilter = Nothing
        Me.pbTextOut.FitToGrid = False
        Me.pbTextOut.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTextOut.FixLanguage = False
        Me.pbTextOut.HelpKeyword = Nothing
        Me.pbTextOut.HelpNamespace = Nothing
        Me.pbTextOut.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTextOut.HelpString = Nothing
        Me.pbTextOut.Image = CType(resources.GetObject("pbTextOut.Image"), System.Drawing.Image)
        Me.pbTextOut.Location = New System.Drawing.Point(15, 83)
        Me.pbTextOut.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTextOut.Mark = False
        Me.pbTextOut.Name = "pbTextOut"
        Me.pbTextOut.Picture = Controls1.PushButton.ePicture.Tip_entfernen
        Me.pbTextOut.ReducedEditable = False
        Me.pbTextOut.Report = Nothing
        Me.pbTextOut.ShowHelp = False
        Me.pbTextOut.Size = New System.Drawing.Size(47, 46)
        Me.pbTextOut.TabIndex = 2
        Me.pbTextOut.TextOnlyEditable = False
        Me.pbTextOut.ToolTipText = ""
        Me.pbTextOut.TransparentColor = "#D4D0C8"
        Me.pbTextOut.UserdefindPicture = Nothing
        Me.pbTextOut.UseVisualStyleBackColor = False
        Me.pbTextOut.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'lbTip
        '
        Me.lbTip.Editable = False
        Me.lbTip.FitToGrid = False
        Me.lbTip.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTip.FixLanguage = False
        Me.lbTip.Glass = False
        Me.lbTip.Heading = False
        Me.lbTip.HelpKeyword = Nothing
        Me.lbTip.HelpNamespace = Nothing
        Me.lbTip.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTip.HelpString = Nothing
        Me.lbTip.Location = New System.Drawing.Point(15, 205)
        Me.lbTip.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTip.Mark = False
        Me.lbTip.Name = "lbTip"
        Me.lbTip.ReducedEditable = False
        Me.lbTip.ShowHelp = False
        Me.lbTip.Size = New System.Drawing.Size(47, 24)
        Me.lbTip.TabIndex = 4
        Me.lbTip.Text = "Tip"
        Me.lbTip.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbTip.TextOnlyEditable = False
        '
        'lbText
        '
        Me.lbText.Editable = False
        Me.lbText.FitToGrid = False
        Me.lbText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbText.FixLanguage = False
        Me.lbText.Glass = False
        Me.lbText.Heading = False
        Me.lbText.HelpKeyword = Nothing
        Me.lbText.HelpNamespace = Nothing
        Me.lbText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbText.HelpString = Nothing
        Me.lbText.Location = New System.Drawing.Point(15, 55)
        Me.lbText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbText.Mark = False
        Me.lbText.Name = "lbText"
        Me.lbText.ReducedEditable = False
        Me.lbText.ShowHelp = False
        Me.lbText.Size = New System.Drawing.Size(47, 24)
        Me.lbText.TabIndex = 1
        Me.lbText.Text = "Text"
        Me.lbText.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbText.TextOnlyEditable = False
        '
        'tpReplace
        '
        Me.tpReplace.Controls.Add(Me.scReplace)
        Me.tpReplace.Location = New System.Drawing.Point(4, 24)
        Me.tpReplace.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpReplace.Name = "tpReplace"
        Me.tpReplace.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpReplace.Size = New System.Drawing.Size(854, 390)
        Me.tpReplace.TabIndex = 1
        Me.tpReplace.Text = "Ersetzung"
        Me.tpReplace.UseVisualStyleBackColor = True
        '
        'scReplace
        '
        Me.scReplace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scReplace.Location = New System.Drawing.Point(4, 3)
        Me.scReplace.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.scReplace.Name = "scReplace"
        '
        'scReplace.Panel1
        '
        Me.scReplace.Panel1.Controls.Add(Me.frReplace1)
        '
        'scReplace.Panel2
        '
        Me.scReplace.Panel2.Controls.Add(Me.frReplace2)
        Me.scReplace.Size = New System.Drawing.Size(846, 384)
        Me.scReplace.SplitterDistance = 455
        Me.scReplace.SplitterWidth = 5
        Me.scReplace.TabIndex = 0
        '
        'frReplace1
        '
        Me.frReplace1.Controls.Add(Me.tblLanguage2)
        Me.frReplace1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frReplace1.Editable = False
        Me.frReplace1.FitToGrid = False
        Me.frReplace1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frReplace1.FixLanguage = False
        Me.frReplace1.Glass = False
        Me.frReplace1.Location = New System.Drawing.Point(0, 0)
        Me.frReplace1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frReplace1.Mark = False
        Me.frReplace1.Name = "frReplace1"
        Me.frReplace1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frReplace1.ReducedEditable = False
        Me.frReplace1.Root = False
        Me.frReplace1.Size = New System.Drawing.Size(455, 384)
        Me.frReplace1.TabIndex = 0
        Me.frReplace1.TabStop = False
        Me.frReplace1.TextOnlyEditable = False
        Me.frReplace1.TranslateDeleteQuestion = ""
        '
        'tblLanguage2
        '
        Me.tblLanguage2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblLanguage2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblLanguage2.ContextMenuStrip = Me.mnuSort
        Me.tblLanguage2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblLanguage2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblLanguage2.Location = New System.Drawing.Point(4, 19)
        Me.tblLanguage2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblLanguage2.MultiSelect = False
        Me.tblLanguage2.Name = "tblLanguage2"
        Me.tblLanguage2.RowHeadersWidth = 24
        Me.tblLanguage2.ShowCellToolTips = False
        Me.tblLanguage2.Size = New System.Drawing.Size(447, 362)
        Me.tblLanguage2.TabIndex = 0
        '
        'frReplace2
        '
        Me.frReplace2.Controls.Add(Me.dfEditor2)
        Me.frReplace2.Controls.Add(Me.pbReplaceIn)
        Me.frReplace2.Controls.Add(Me.pbReplaceOut)
        Me.frReplace2.Controls.Add(Me.lbReplace)
        Me.frReplace2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frReplace2.Editable = False
        Me.frReplace2.FitToGrid = False
        Me.frReplace2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frReplace2.FixLanguage = False
        Me.frReplace2.Glass = False
        Me.frReplace2.Location = New System.Drawing.Point(0, 0)
        Me.frReplace2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frReplace2.Mark = False
        Me.frReplace2.Name = "frReplace2"
        Me.frReplace2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frReplace2.ReducedEditable = False
        Me.frReplace2.Root = False
        Me.frReplace2.Size = New System.Drawing.Size(386, 384)
        Me.frReplace2.TabIndex = 0
        Me.frReplace2.TabStop = False
        Me.frReplace2.TextOnlyEditable = False
        Me.frReplace2.TranslateDeleteQuestion = ""
        '
        'dfEditor2
        '
        Me.dfEditor2.AcceptsTab = True
        Me.dfEditor2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor2.Code = Nothing
        Me.dfEditor2.ContextMenuStrip = Me.mnuReplaceList
        Me.dfEditor2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEditor2.Editable = False
        Me.dfEditor2.FitToGrid = False
        Me.dfEditor2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor2.HelpKeyword = Nothing
        Me.dfEditor2.HelpNamespace = Nothing
        Me.dfEditor2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor2.HelpString = Nothing
        Me.dfEditor2.Location = New System.Drawing.Point(75, 18)
        Me.dfEditor2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfEditor2.Mark = False
        Me.dfEditor2.Name = "dfEditor2"
        Me.dfEditor2.OldName = ""
        Me.dfEditor2.ReducedEditable = False
        Me.dfEditor2.ShowHelp = False
        Me.dfEditor2.Size = New System.Drawing.Size(304, 361)
        Me.dfEditor2.TabIndex = 0
        Me.dfEditor2.Text = ""
        Me.dfEditor2.WordWrap = False
        '
        'mnuReplaceList
        '
        Me.mnuReplaceList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadRList, Me.mnuSaveRList, Me.mnuToolStripSeparator, Me.mnuImportRElements, Me.mnuToolStripSeparator2, Me.mnuEmptyRList, Me.mnuCopy3, Me.mnuPaste3})
        Me.mnuReplaceList.Name = "ContextMenuStrip1"
        Me.mnuReplaceList.Size = New System.Drawing.Size(189, 148)
        '
        'mnuLoadRList
        '
        Me.mnuLoadRList.Image = CType(resources.GetObject("mnuLoadRList.Image"), System.Drawing.Image)
        Me.mnuLoadRList.Name = "mnuLoadRList"
        Me.mnuLoadRList.Size = New System.Drawing.Size(188, 22)
        Me.mnuLoadRList.Text = "Liste laden"
        '
        'mnuSaveRList
        '
        Me.mnuSaveRList.Image = CType(resources.GetObject("mnuSaveRList.Image"), System.Drawing.Image)
        Me.mnuSaveRList.Name = "mnuSaveRList"
        Me.mnuSaveRList.Size = New System.Drawing.Size(188, 22)
        Me.mnuSaveRList.Text = "Liste speichern"
        '
        'mnuToolStripSeparator
        '
        Me.mnuToolStripSeparator.Name = "mnuToolStripSeparator"
        Me.mnuToolStripSeparator.Size = New System.Drawing.Size(185, 6)
        '
        'mnuImportRElements
        '
        Me.mnuImportRElements.Name = "mnuImportRElements"
        Me.mnuImportRElements.Size = New System.Drawing.Size(188, 22)
        Me.mnuImportRElements.Text = "Elemente importieren"
        '
        'mnuToolStripSeparator2
        '
        Me.mnuToolStripSeparator2.Name = "mnuToolStripSeparator2"
        Me.mnuToolStripSeparator2.Size = New System.Drawing.Size(185, 6)
        '
        'mnuEmptyRList
        '
        Me.mnuEmptyRList.Image = CType(resources.GetObject("mnuEmptyRList.Image"), System.Drawing.Image)
        Me.mnuEmptyRList.Name = "mnuEmptyRList"
        Me.mnuEmptyRList.Size = New System.Drawing.Size(188, 22)
        Me.mnuEmptyRList.Text = "Liste leeren"
        '
        'mnuCopy3
        '
        Me.mnuCopy3.Image = CType(resources.GetObject("mnuCopy3.Image"), System.Drawing.Image)
        Me.mnuCopy3.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy3.Name = "mnuCopy3"
        Me.mnuCopy3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy3.Size = New System.Drawing.Size(188, 22)
        Me.mnuCopy3.Text = "Kopieren"
        '
        'mnuPaste3
        '
        Me.mnuPaste3.Image = CType(resources.GetObject("mnuPaste3.Image"), System.Drawing.Image)
        Me.mnuPaste3.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuPaste3.Name = "mnuPaste3"
        Me.mnuPaste3.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste3.Size = New System.Drawing.Size(188, 22)
        Me.mnuPaste3.Text = "Einfügen"
        '
        'pbReplaceIn
        '
        Me.pbReplaceIn.AutoEllipsis = True
        Me.pbReplaceIn.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbReplaceIn.Code = Nothing
        Me.pbReplaceIn.Editable = False
        Me.pbReplaceIn.File = Nothing
        Me.pbReplaceIn.FileFilter = Nothing
        Me.pbReplaceIn.FitToGrid = False
        Me.pbReplaceIn.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbReplaceIn.FixLanguage = False
        Me.pbReplaceIn.HelpKeyword = Nothing
        Me.pbReplaceIn.HelpNamespace = Nothing
        Me.pbReplaceIn.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbReplaceIn.HelpString = Nothing
        Me.pbReplaceIn.Image = CType(resources.GetObject("pbReplaceIn.Image"), System.Drawing.Image)
        Me.pbReplaceIn.Location = New System.Drawing.Point(15, 136)
        Me.pbReplaceIn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbReplaceIn.Mark = False
        Me.pbReplaceIn.Name = "pbReplaceIn"
        Me.pbReplaceIn.Picture = Controls1.PushButton.ePicture.Tip_hinzu
        Me.pbReplaceIn.ReducedEditable = False
        Me.pbReplaceIn.Report = Nothing
        Me.pbReplaceIn.ShowHelp = False
        Me.pbReplaceIn.Size = New System.Drawing.Size(47, 46)
        Me.pbReplaceIn.TabIndex = 3
        Me.pbReplaceIn.TextOnlyEditable = False
        Me.pbReplaceIn.ToolTipText = ""
        Me.pbReplaceIn.TransparentColor = "#D4D0C8"
        Me.pbReplaceIn.UserdefindPicture = Nothing
        Me.pbReplaceIn.UseVisualStyleBackColor = False
        Me.pbReplaceIn.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbReplaceOut
        '
        Me.pbReplaceOut.AutoEllipsis = True
        Me.pbReplaceOut.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbReplaceOut.Code = Nothing
        Me.pbReplaceOut.Editable = False
        Me.pbReplaceOut.File = Nothing
        Me.pbReplaceOut.FileFilter = Nothing
        Me.pbReplaceOut.FitToGrid = False
        Me.pbReplaceOut.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbReplaceOut.FixLanguage = False
        Me.pbReplaceOut.HelpKeyword = Nothing
        Me.pbReplaceOut.HelpNamespace = Nothing
        Me.pbReplaceOut.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbReplaceOut.HelpString = Nothing
        Me.pbReplaceOut.Image = CType(resources.GetObject("pbReplaceOut.Image"), System.Drawing.Image)
        Me.pbReplaceOut.Location = New System.Drawing.Point(15, 83)
        Me.pbReplaceOut.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbReplaceOut.Mark = False
        Me.pbReplaceOut.Name = "pbReplaceOut"
        Me.pbReplaceOut.Picture = Controls1.PushButton.ePicture.Tip_entfernen
        Me.pbReplaceOut.ReducedEditable = False
        Me.pbReplaceOut.Report = Nothing
        Me.pbReplaceOut.ShowHelp = False
        Me.pbReplaceOut.Size = New System.Drawing.Size(47, 46)
        Me.pbReplaceOut.TabIndex = 2
        Me.pbReplaceOut.TextOnlyEditable = False
        Me.pbReplaceOut.ToolTipText = ""
        Me.pbReplaceOut.TransparentColor = "#D4D0C8"
        Me.pbReplaceOut.UserdefindPicture = Nothing
        Me.pbReplaceOut.UseVisualStyleBackColor = False
        Me.pbReplaceOut.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'lbReplace
        '
        Me.lbReplace.Editable = False
        Me.lbReplace.FitToGrid = False
        Me.lbReplace.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReplace.FixLanguage = False
        Me.lbReplace.Glass = False
        Me.lbReplace.Heading = False
        Me.lbReplace.HelpKeyword = Nothing
        Me.lbReplace.HelpNamespace = Nothing
        Me.lbReplace.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReplace.HelpString = Nothing
        Me.lbReplace.Location = New System.Drawing.Point(15, 55)
        Me.lbReplace.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbReplace.Mark = False
        Me.lbReplace.Name = "lbReplace"
        Me.lbReplace.ReducedEditable = False
        Me.lbReplace.ShowHelp = False
        Me.lbReplace.Size = New System.Drawing.Size(47, 24)
        Me.lbReplace.TabIndex = 1
        Me.lbReplace.Text = "Text"
        Me.lbReplace.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbReplace.TextOnlyEditable = False
        '
        'tpHelp
        '
        Me.tpHelp.Controls.Add(Me.scHelp)
        Me.tpHelp.Location = New System.Drawing.Point(4, 24)
        Me.tpHelp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpHelp.Name = "tpHelp"
        Me.tpHelp.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpHelp.Size = New System.Drawing.Size(854, 390)
        Me.tpHelp.TabIndex = 2
        Me.tpHelp.Text = "Hilfe"
        Me.tpHelp.UseVisualStyleBackColor = True
        '
        'scHelp
        '
        Me.scHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scHelp.Location = New System.Drawing.Point(4, 3)
        Me.scHelp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.scHelp.Name = "scHelp"
        '
        'scHelp.Panel1
        '
        Me.scHelp.Panel1.Controls.Add(Me.frHelp1)
        '
        'scHelp.Panel2
        '
        Me.scHelp.Panel2.Controls.Add(Me.frHelp2)
        Me.scHelp.Size = New System.Drawing.Size(846, 384)
        Me.scHelp.SplitterDistance = 455
        Me.scHelp.SplitterWidth = 5
        Me.scHelp.TabIndex = 0
        '
        'frHelp1
        '
        Me.frHelp1.Controls.Add(Me.tblLanguage3)
        Me.frHelp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frHelp1.Editable = False
        Me.frHelp1.FitToGrid = False
        Me.frHelp1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frHelp1.FixLanguage = False
        Me.frHelp1.Glass = False
        Me.frHelp1.Location = New System.Drawing.Point(0, 0)
        Me.frHelp1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frHelp1.Mark = False
        Me.frHelp1.Name = "frHelp1"
        Me.frHelp1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frHelp1.ReducedEditable = False
        Me.frHelp1.Root = False
        Me.frHelp1.Size = New System.Drawing.Size(455, 384)
        Me.frHelp1.TabIndex = 0
        Me.frHelp1.TabStop = False
        Me.frHelp1.TextOnlyEditable = False
        Me.frHelp1.TranslateDeleteQuestion = ""
        '
        'tblLanguage3
        '
        Me.tblLanguage3.AllowUserToAddRows = False
        Me.tblLanguage3.AllowUserToDeleteRows = False
        Me.tblLanguage3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblLanguage3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblLanguage3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblLanguage3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblLanguage3.Location = New System.Drawing.Point(4, 19)
        Me.tblLanguage3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblLanguage3.Name = "tblLanguage3"
        Me.tblLanguage3.RowHeadersVisible = False
        Me.tblLanguage3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblLanguage3.ShowCellToolTips = False
        Me.tblLanguage3.Size = New System.Drawing.Size(447, 362)
        Me.tblLanguage3.TabIndex = 0
        '
        'frHelp2
        '
        Me.frHelp2.Controls.Add(Me.dfEditor3)
        Me.frHelp2.Controls.Add(Me.pbUrlIn)
        Me.frHelp2.Controls.Add(Me.pbUrlOut)
        Me.frHelp2.Controls.Add(Me.pbHelpIn)
        Me.frHelp2.Controls.Add(Me.pbHelpOut)
        Me.frHelp2.Controls.Add(Me.lbUrl)
        Me.frHelp2.Controls.Add(Me.lbHelp)
        Me.frHelp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frHelp2.Editable = False
        Me.frHelp2.FitToGrid = False
        Me.frHelp2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frHelp2.FixLanguage = False
        Me.frHelp2.Glass = False
        Me.frHelp2.Location = New System.Drawing.Point(0, 0)
        Me.frHelp2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frHelp2.Mark = False
        Me.frHelp2.Name = "frHelp2"
        Me.frHelp2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frHelp2.ReducedEditable = False
        Me.frHelp2.Root = False
        Me.frHelp2.Size = New System.Drawing.Size(386, 384)
        Me.frHelp2.TabIndex = 0
        Me.frHelp2.TabStop = False
        Me.frHelp2.TextOnlyEditable = False
        Me.frHelp2.TranslateDeleteQuestion = ""
        '
        'dfEditor3
        '
        Me.dfEditor3.AcceptsTab = True
        Me.dfEditor3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor3.Code = Nothing
        Me.dfEditor3.ContextMenuStrip = Me.mnuHelpList
        Me.dfEditor3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEditor3.Editable = False
        Me.dfEditor3.FitToGrid = False
        Me.dfEditor3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor3.HelpKeyword = Nothing
        Me.dfEditor3.HelpNamespace = Nothing
        Me.dfEditor3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor3.HelpString = Nothing
        Me.dfEditor3.Location = New System.Drawing.Point(75, 18)
        Me.dfEditor3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfEditor3.Mark = False
        Me.dfEditor3.Name = "dfEditor3"
        Me.dfEditor3.OldName = ""
        Me.dfEditor3.ReducedEditable = False
        Me.dfEditor3.ShowHelp = False
        Me.dfEditor3.Size = New System.Drawing.Size(304, 361)
        Me.dfEditor3.TabIndex = 0
        Me.dfEditor3.Text = ""
        Me.dfEditor3.WordWrap = False
        '
        'mnuHelpList
        '
        Me.mnuHelpList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLoadHList, Me.mnuSaveHList, Me.mnuToolStripSeparator1, Me.mnuEmptyHList, Me.mnuCopy2, Me.mnuPaste2})
        Me.mnuHelpList.Name = "ContextMenuStrip1"
        Me.mnuHelpList.Size = New System.Drawing.Size(164, 120)
        '
        'mnuLoadHList
        '
        Me.mnuLoadHList.Image = CType(resources.GetObject("mnuLoadHList.Image"), System.Drawing.Image)
        Me.mnuLoadHList.Name = "mnuLoadHList"
        Me.mnuLoadHList.Size = New System.Drawing.Size(163, 22)
        Me.mnuLoadHList.Text = "Liste laden"
        '
        'mnuSaveHList
        '
        Me.mnuSaveHList.Image = CType(resources.GetObject("mnuSaveHList.Image"), System.Drawing.Image)
        Me.mnuSaveHList.Name = "mnuSaveHList"
        Me.mnuSaveHList.Size = New System.Drawing.Size(163, 22)
        Me.mnuSaveHList.Text = "Liste speichern"
        '
        'mnuToolStripSeparator1
        '
        Me.mnuToolStripSeparator1.Name = "mnuToolStripSeparator1"
        Me.mnuToolStripSeparator1.Size = New System.Drawing.Size(160, 6)
        '
        'mnuEmptyHList
        '
        Me.mnuEmptyHList.Image = CType(resources.GetObject("mnuEmptyHList.Image"), System.Drawing.Image)
        Me.mnuEmptyHList.Name = "mnuEmptyHList"
        Me.mnuEmptyHList.Size = New System.Drawing.Size(163, 22)
        Me.mnuEmptyHList.Text = "Liste leeren"
        '
        'mnuCopy2
        '
        Me.mnuCopy2.Image = CType(resources.GetObject("mnuCopy2.Image"), System.Drawing.Image)
        Me.mnuCopy2.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy2.Name = "mnuCopy2"
        Me.mnuCopy2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy2.Size = New System.Drawing.Size(163, 22)
        Me.mnuCopy2.Text = "Kopieren"
        '
        'mnuPaste2
        '
        Me.mnuPaste2.Image = CType(resources.GetObject("mnuPaste2.Image"), System.Drawing.Image)
        Me.mnuPaste2.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuPaste2.Name = "mnuPaste2"
        Me.mnuPaste2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste2.Size = New System.Drawing.Size(163, 22)
        Me.mnuPaste2.Text = "Einfügen"
        '
        'pbUrlIn
        '
        Me.pbUrlIn.AutoEllipsis = True
        Me.pbUrlIn.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbUrlIn.Code = Nothing
        Me.pbUrlIn.Editable = False
        Me.pbUrlIn.File = Nothing
        Me.pbUrlIn.FileFilter = Nothing
        Me.pbUrlIn.FitToGrid = False
        Me.pbUrlIn.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbUrlIn.FixLanguage = False
        Me.pbUrlIn.HelpKeyword = Nothing
        Me.pbUrlIn.HelpNamespace = Nothing
        Me.pbUrlIn.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbUrlIn.HelpString = Nothing
        Me.pbUrlIn.Image = CType(resources.GetObject("pbUrlIn.Image"), System.Drawing.Image)
        Me.pbUrlIn.Location = New System.Drawing.Point(15, 286)
        Me.pbUrlIn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbUrlIn.Mark = False
        Me.pbUrlIn.Name = "pbUrlIn"
        Me.pbUrlIn.Picture = Controls1.PushButton.ePicture.Tip_hinzu
        Me.pbUrlIn.ReducedEditable = False
        Me.pbUrlIn.Report = Nothing
        Me.pbUrlIn.ShowHelp = False
        Me.pbUrlIn.Size = New System.Drawing.Size(47, 46)
        Me.pbUrlIn.TabIndex = 6
        Me.pbUrlIn.TextOnlyEditable = False
        Me.pbUrlIn.ToolTipText = ""
        Me.pbUrlIn.TransparentColor = "#D4D0C8"
        Me.pbUrlIn.UserdefindPicture = Nothing
        Me.pbUrlIn.UseVisualStyleBackColor = False
        Me.pbUrlIn.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbUrlOut
        '
        Me.pbUrlOut.AutoEllipsis = True
        Me.pbUrlOut.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbUrlOut.Code = Nothing
        Me.pbUrlOut.Editable = False
        Me.pbUrlOut.File = Nothing
        Me.pbUrlOut.FileFilter = Nothing
        Me.pbUrlOut.FitToGrid = False
        Me.pbUrlOut.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbUrlOut.FixLanguage = False
        Me.pbUrlOut.HelpKeyword = Nothing
        Me.pbUrlOut.HelpNamespace = Nothing
        Me.pbUrlOut.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbUrlOut.HelpString = Nothing
        Me.pbUrlOut.Image = CType(resources.GetObject("pbUrlOut.Image"), System.Drawing.Image)
        Me.pbUrlOut.Location = New System.Drawing.Point(15, 233)
        Me.pbUrlOut.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbUrlOut.Mark = False
        Me.pbUrlOut.Name = "pbUrlOut"
        Me.pbUrlOut.Picture = Controls1.PushButton.ePicture.Tip_entfernen
        Me.pbUrlOut.ReducedEditable = False
        Me.pbUrlOut.Report = Nothing
        Me.pbUrlOut.ShowHelp = False
        Me.pbUrlOut.Size = New System.Drawing.Size(47, 46)
        Me.pbUrlOut.TabIndex = 5
        Me.pbUrlOut.TextOnlyEditable = False
        Me.pbUrlOut.ToolTipText = ""
        Me.pbUrlOut.TransparentColor = "#D4D0C8"
        Me.pbUrlOut.UserdefindPicture = Nothing
        Me.pbUrlOut.UseVisualStyleBackColor = False
        Me.pbUrlOut.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbHelpIn
        '
        Me.pbHelpIn.AutoEllipsis = True
        Me.pbHelpIn.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbHelpIn.Code = Nothing
        Me.pbHelpIn.Editable = False
        Me.pbHelpIn.File = Nothing
        Me.pbHelpIn.FileFilter = Nothing
        Me.pbHelpIn.FitToGrid = False
        Me.pbHelpIn.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbHelpIn.FixLanguage = False
        Me.pbHelpIn.HelpKeyword = Nothing
        Me.pbHelpIn.HelpNamespace = Nothing
        Me.pbHelpIn.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbHelpIn.HelpString = Nothing
        Me.pbHelpIn.Image = CType(resources.GetObject("pbHelpIn.Image"), System.Drawing.Image)
        Me.pbHelpIn.Location = New System.Drawing.Point(15, 136)
        Me.pbHelpIn.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbHelpIn.Mark = False
        Me.pbHelpIn.Name = "pbHelpIn"
        Me.pbHelpIn.Picture = Controls1.PushButton.ePicture.Tip_hinzu
        Me.pbHelpIn.ReducedEditable = False
        Me.pbHelpIn.Report = Nothing
        Me.pbHelpIn.ShowHelp = False
        Me.pbHelpIn.Size = New System.Drawing.Size(47, 46)
        Me.pbHelpIn.TabIndex = 3
        Me.pbHelpIn.TextOnlyEditable = False
        Me.pbHelpIn.ToolTipText = ""
        Me.pbHelpIn.TransparentColor = "#D4D0C8"
        Me.pbHelpIn.UserdefindPicture = Nothing
        Me.pbHelpIn.UseVisualStyleBackColor = False
        Me.pbHelpIn.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbHelpOut
        '
        Me.pbHelpOut.AutoEllipsis = True
        Me.pbHelpOut.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbHelpOut.Code = Nothing
        Me.pbHelpOut.Editable = False
        Me.pbHelpOut.File = Nothing
        Me.pbHelpOut.FileFilter = Nothing
        Me.pbHelpOut.FitToGrid = False
        Me.pbHelpOut.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbHelpOut.FixLanguage = False
        Me.pbHelpOut.HelpKeyword = Nothing
        Me.pbHelpOut.HelpNamespace = Nothing
        Me.pbHelpOut.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbHelpOut.HelpString = Nothing
        Me.pbHelpOut.Image = CType(resources.GetObject("pbHelpOut.Image"), System.Drawing.Image)
        Me.pbHelpOut.Location = New System.Drawing.Point(15, 83)
        Me.pbHelpOut.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbHelpOut.Mark = False
        Me.pbHelpOut.Name = "pbHelpOut"
        Me.pbHelpOut.Picture = Controls1.PushButton.ePicture.Tip_entfernen
        Me.pbHelpOut.ReducedEditable = False
        Me.pbHelpOut.Report = Nothing
        Me.pbHelpOut.ShowHelp = False
        Me.pbHelpOut.Size = New System.Drawing.Size(47, 46)
        Me.pbHelpOut.TabIndex = 2
        Me.pbHelpOut.TextOnlyEditable = False
        Me.pbHelpOut.ToolTipText = ""
        Me.pbHelpOut.TransparentColor = "#D4D0C8"
        Me.pbHelpOut.UserdefindPicture = Nothing
        Me.pbHelpOut.UseVisualStyleBackColor = False
        Me.pbHelpOut.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'lbUrl
        '
        Me.lbUrl.Editable = False
        Me.lbUrl.FitToGrid = False
        Me.lbUrl.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbUrl.FixLanguage = False
        Me.lbUrl.Glass = False
        Me.lbUrl.Heading = False
        Me.lbUrl.HelpKeyword = Nothing
        Me.lbUrl.HelpNamespace = Nothing
        Me.lbUrl.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbUrl.HelpString = Nothing
        Me.lbUrl.Location = New System.Drawing.Point(15, 205)
        Me.lbUrl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbUrl.Mark = False
        Me.lbUrl.Name = "lbUrl"
        Me.lbUrl.ReducedEditable = False
        Me.lbUrl.ShowHelp = False
        Me.lbUrl.Size = New System.Drawing.Size(47, 24)
        Me.lbUrl.TabIndex = 4
        Me.lbUrl.Text = "URL"
        Me.lbUrl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbUrl.TextOnlyEditable = False
        '
        'lbHelp
        '
        Me.lbHelp.Editable = False
        Me.lbHelp.FitToGrid = False
        Me.lbHelp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHelp.FixLanguage = False
        Me.lbHelp.Glass = False
        Me.lbHelp.Heading = False
        Me.lbHelp.HelpKeyword = Nothing
        Me.lbHelp.HelpNamespace = Nothing
        Me.lbHelp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHelp.HelpString = Nothing
        Me.lbHelp.Location = New System.Drawing.Point(15, 55)
        Me.lbHelp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbHelp.Mark = False
        Me.lbHelp.Name = "lbHelp"
        Me.lbHelp.ReducedEditable = False
        Me.lbHelp.ShowHelp = False
        Me.lbHelp.Size = New System.Drawing.Size(47, 24)
        Me.lbHelp.TabIndex = 1
        Me.lbHelp.Text = "Text"
        Me.lbHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbHelp.TextOnlyEditable = False
        '
        'tpOptions
        '
        Me.tpOptions.Controls.Add(Me.frSize)
        Me.tpOptions.Location = New System.Drawing.Point(4, 24)
        Me.tpOptions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpOptions.Name = "tpOptions"
        Me.tpOptions.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpOptions.Size = New System.Drawing.Size(854, 390)
        Me.tpOptions.TabIndex = 3
        Me.tpOptions.Text = "Einstellungen"
        Me.tpOptions.UseVisualStyleBackColor = True
        '
        'frSize
        '
        Me.frSize.Controls.Add(Me.tblLanguage4)
        Me.frSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frSize.Editable = False
        Me.frSize.FitToGrid = False
        Me.frSize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSize.FixLanguage = False
        Me.frSize.Glass = False
        Me.frSize.Location = New System.Drawing.Point(4, 3)
        Me.frSize.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSize.Mark = False
        Me.frSize.Name = "frSize"
        Me.frSize.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSize.ReducedEditable = False
        Me.frSize.Root = False
        Me.frSize.Size = New System.Drawing.Size(846, 384)
        Me.frSize.TabIndex = 0
        Me.frSize.TabStop = False
        Me.frSize.TextOnlyEditable = False
        Me.frSize.TranslateDeleteQuestion = ""
        '
        'tblLanguage4
        '
        Me.tblLanguage4.AllowUserToAddRows = False
        Me.tblLanguage4.AllowUserToDeleteRows = False
        Me.tblLanguage4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblLanguage4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblLanguage4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblLanguage4.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblLanguage4.Location = New System.Drawing.Point(4, 19)
        Me.tblLanguage4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblLanguage4.Name = "tblLanguage4"
        Me.tblLanguage4.RowHeadersVisible = False
        Me.tblLanguage4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblLanguage4.ShowCellToolTips = False
        Me.tblLanguage4.Size = New System.Drawing.Size(838, 362)
        Me.tblLanguage4.TabIndex = 0
        '
        'frLanguage
        '
        Me.frLanguage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frLanguage.Controls.Add(Me.pbSave)
        Me.frLanguage.Controls.Add(Me.pbDelete)
        Me.frLanguage.Controls.Add(Me.pbNew)
        Me.frLanguage.Controls.Add(Me.coLanguage)
        Me.frLanguage.Controls.Add(Me.pbDefault)
        Me.frLanguage.Editable = False
        Me.frLanguage.FitToGrid = False
        Me.frLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLanguage.FixLanguage = False
        Me.frLanguage.Glass = False
        Me.frLanguage.Location = New System.Drawing.Point(5, 31)
        Me.frLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLanguage.Mark = False
        Me.frLanguage.Name = "frLanguage"
        Me.frLanguage.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLanguage.ReducedEditable = False
        Me.frLanguage.Root = False
        Me.frLanguage.Size = New System.Drawing.Size(862, 67)
        Me.frLanguage.TabIndex = 1
        Me.frLanguage.TabStop = False
        Me.frLanguage.Text = "Ausgewählte Sprache"
        Me.frLanguage.TextOnlyEditable = False
        Me.frLanguage.TranslateDeleteQuestion = ""
        '
        'pbSave
        '
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbSave.Code = Nothing
        Me.pbSave.Editable = False
        Me.pbSave.File = Nothing
        Me.pbSave.FileFilter = Nothing
        Me.pbSave.FitToGrid = False
        Me.pbSave.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSave.FixLanguage = False
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = Nothing
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = Nothing
        Me.pbSave.Image = CType(resources.GetObject("pbSave.Image"), System.Drawing.Image)
        Me.pbSave.Location = New System.Drawing.Point(399, 22)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Speichern
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(28, 28)
        Me.pbSave.TabIndex = 2
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = "Änderungen speichern"
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbDelete
        '
        Me.pbDelete.AutoEllipsis = True
        Me.pbDelete.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbDelete.Code = Nothing
        Me.pbDelete.Editable = False
        Me.pbDelete.File = Nothing
        Me.pbDelete.FileFilter = Nothing
        Me.pbDelete.FitToGrid = False
        Me.pbDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDelete.FixLanguage = False
        Me.pbDelete.HelpKeyword = Nothing
        Me.pbDelete.HelpNamespace = Nothing
        Me.pbDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDelete.HelpString = Nothing
        Me.pbDelete.Image = CType(resources.GetObject("pbDelete.Image"), System.Drawing.Image)
        Me.pbDelete.Location = New System.Drawing.Point(430, 22)
        Me.pbDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDelete.Mark = False
        Me.pbDelete.Name = "pbDelete"
        Me.pbDelete.Picture = Controls1.PushButton.ePicture.Loeschen
        Me.pbDelete.ReducedEditable = False
        Me.pbDelete.Report = Nothing
        Me.pbDelete.ShowHelp = False
        Me.pbDelete.Size = New System.Drawing.Size(28, 28)
        Me.pbDelete.TabIndex = 3
        Me.pbDelete.TextOnlyEditable = False
        Me.pbDelete.ToolTipText = "Sprache löschen"
        Me.pbDelete.TransparentColor = "#D4D0C8"
        Me.pbDelete.UserdefindPicture = Nothing
        Me.pbDelete.UseVisualStyleBackColor = True
        Me.pbDelete.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'pbNew
        '
        Me.pbNew.AutoEllipsis = True
        Me.pbNew.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbNew.Code = Nothing
        Me.pbNew.Editable = False
        Me.pbNew.File = Nothing
        Me.pbNew.FileFilter = Nothing
        Me.pbNew.FitToGrid = False
        Me.pbNew.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbNew.FixLanguage = False
        Me.pbNew.HelpKeyword = Nothing
        Me.pbNew.HelpNamespace = Nothing
        Me.pbNew.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbNew.HelpString = Nothing
        Me.pbNew.Image = CType(resources.GetObject("pbNew.Image"), System.Drawing.Image)
        Me.pbNew.Location = New System.Drawing.Point(368, 22)
        Me.pbNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbNew.Mark = False
        Me.pbNew.Name = "pbNew"
        Me.pbNew.Picture = Controls1.PushButton.ePicture.Neue_Seite
        Me.pbNew.ReducedEditable = False
        Me.pbNew.Report = Nothing
        Me.pbNew.ShowHelp = False
        Me.pbNew.Size = New System.Drawing.Size(28, 28)
        Me.pbNew.TabIndex = 1
        Me.pbNew.TextOnlyEditable = False
        Me.pbNew.ToolTipText = "Neue Sprache anlegen"
        Me.pbNew.TransparentColor = "#D4D0C8"
        Me.pbNew.UserdefindPicture = Nothing
        Me.pbNew.UseVisualStyleBackColor = True
        Me.pbNew.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'mnusStatus
        '
        Me.mnusStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prbStat, Me.lbStat, Me.lbStat2})
        Me.mnusStatus.Location = New System.Drawing.Point(0, 621)
        Me.mnusStatus.Name = "mnusStatus"
        Me.mnusStatus.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.mnusStatus.Size = New System.Drawing.Size(874, 24)
        Me.mnusStatus.TabIndex = 7
        Me.mnusStatus.Text = "StatusStrip1"
        '
        'prbStat
        '
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(117, 18)
        Me.prbStat.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'lbStat
        '
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(101, 19)
        Me.lbStat.Text = "Standardsprache :"
        '
        'lbStat2
        '
        Me.lbStat2.Name = "lbStat2"
        Me.lbStat2.Size = New System.Drawing.Size(36, 19)
        Me.lbStat2.Text = "Keine"
        '
        'pbSearch
        '
        Me.pbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSearch.AutoEllipsis = True
        Me.pbSearch.ButtonType = Controls1.PushButton.eButtonType.PushButton
        Me.pbSearch.Code = Nothing
        Me.pbSearch.Editable = False
        Me.pbSearch.File = Nothing
        Me.pbSearch.FileFilter = Nothing
        Me.pbSearch.FitToGrid = False
        Me.pbSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSearch.FixLanguage = False
        Me.pbSearch.HelpKeyword = Nothing
        Me.pbSearch.HelpNamespace = Nothing
        Me.pbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSearch.HelpString = Nothing
        Me.pbSearch.Image = CType(resources.GetObject("pbSearch.Image"), System.Drawing.Image)
        Me.pbSearch.Location = New System.Drawing.Point(839, 181)
        Me.pbSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSearch.Mark = False
        Me.pbSearch.Name = "pbSearch"
        Me.pbSearch.Picture = Controls1.PushButton.ePicture.EinKlein
        Me.pbSearch.ReducedEditable = False
        Me.pbSearch.Report = Nothing
        Me.pbSearch.ShowHelp = False
        Me.pbSearch.Size = New System.Drawing.Size(28, 28)
        Me.pbSearch.TabIndex = 5
        Me.pbSearch.TextOnlyEditable = False
        Me.pbSearch.ToolTipText = ""
        Me.pbSearch.TransparentColor = "#D4D0C8"
        Me.pbSearch.UserdefindPicture = Nothing
        Me.pbSearch.UseVisualStyleBackColor = False
        Me.pbSearch.Valence = Controls1.StandardInterface.eValence.Laufend
        '
        'dfSearch
        '
        Me.dfSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSearch.AutoTime = False
        Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
        Me.dfSearch.Code = Nothing
        Me.dfSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.Memo
        Me.dfSearch.Editable = False
        Me.dfSearch.ErrorProvider = True
        Me.dfSearch.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfSearch.FitToGrid = False
        Me.dfSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSearch.FixLanguage = False
        Me.dfSearch.Format = ""
        Me.dfSearch.HelpKeyword = Nothing
        Me.dfSearch.HelpNamespace = Nothing
        Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSearch.HelpString = Nothing
        Me.dfSearch.Location = New System.Drawing.Point(569, 183)
        Me.dfSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSearch.Mark = False
        Me.dfSearch.Mask = ""
        Me.dfSearch.MaxValue = 0R
        Me.dfSearch.MinValue = 0R
        Me.dfSearch.Name = "dfSearch"
        Me.dfSearch.OldName = ""
        Me.dfSearch.PrimaryKey = False
        Me.dfSearch.PrimaryKeyIndex = 0
        Me.dfSearch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSearch.ReadOnlyField = False
        Me.dfSearch.ReducedEditable = False
        Me.dfSearch.ShowHelp = False
        Me.dfSearch.Size = New System.Drawing.Size(262, 23)
        Me.dfSearch.SubMask = ""
        Me.dfSearch.TabIndex = 4
        Me.dfSearch.TabStop = False
        Me.dfSearch.TextOnlyEditable = False
        Me.dfSearch.ToolTipText = ""
        Me.dfSearch.Valence = Controls1.StandardInterface.eValence.Laufend
        Me.dfSearch.Value = ""
        '
        'lbSearch
        '
        Me.lbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbSearch.Editable = False
        Me.lbSearch.FitToGrid = False
        Me.lbSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSearch.FixLanguage = False
        Me.lbSearch.Glass = False
        Me.lbSearch.Heading = False
        Me.lbSearch.HelpKeyword = Nothing
        Me.lbSearch.HelpNamespace = Nothing
        Me.lbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSearch.HelpString = Nothing
        Me.lbSearch.Location = New System.Drawing.Point(484, 186)
        Me.lbSearch.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSearch.Mark = False
        Me.lbSearch.Name = "lbSearch"
        Me.lbSearch.ReducedEditable = False
        Me.lbSearch.ShowHelp = False
        Me.lbSearch.Size = New System.Drawing.Size(55, 18)
        Me.lbSearch.TabIndex = 3
        Me.lbSearch.Text = "Suche"
        Me.lbSearch.TextOnlyEditable = False
        '
        'fbdProject
        '
        Me.fbdProject.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'dtTimerStart
        '
        Me.dtTimerStart.Interval = 1000
        '
        'EditLanguage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 645)
        Me.Controls.Add(Me.pbSearch)
        Me.Controls.Add(Me.mnusStatus)
        Me.Controls.Add(Me.dfSearch)
        Me.Controls.Add(Me.lbSearch)
        Me.Controls.Add(Me.frLanguage)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.frCulture)
        Me.Controls.Add(Me.mnusEditLanguage)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnusEditLanguage
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(890, 683)
        Me.Name = "EditLanguage"
        Me.Text = "Sprachen bearbeiten"
        Me.frCulture.ResumeLayout(False)
        Me.frCulture.PerformLayout()
        Me.mnusEditLanguage.ResumeLayout(False)
        Me.mnusEditLanguage.PerformLayout()
        Me.tcMain.ResumeLayout(False)
        Me.tpControls.ResumeLayout(False)
        Me.scControls.Panel1.ResumeLayout(False)
        Me.scControls.Panel2.ResumeLayout(False)
        CType(Me.scControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scControls.ResumeLayout(False)
        Me.frControls1.ResumeLayout(False)
        CType(Me.tblLanguage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuSort.ResumeLayout(False)
        Me.frControls2.ResumeLayout(False)
        Me.mnuControlList.ResumeLayout(False)
        Me.tpReplace.ResumeLayout(False)
        Me.scReplace.Panel1.ResumeLayout(False)
        Me.scReplace.Panel2.ResumeLayout(False)
        CType(Me.scReplace, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scReplace.ResumeLayout(False)
        Me.frReplace1.ResumeLayout(False)
        CType(Me.tblLanguage2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frReplace2.ResumeLayout(False)
        Me.mnuReplaceList.ResumeLayout(False)
        Me.tpHelp.ResumeLayout(False)
        Me.scHelp.Panel1.ResumeLayout(False)
        Me.scHelp.Panel2.ResumeLayout(False)
        CType(Me.scHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scHelp.ResumeLayout(False)
        Me.frHelp1.ResumeLayout(False)
        CType(Me.tblLanguage3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frHelp2.ResumeLayout(False)
        Me.mnuHelpList.ResumeLayout(False)
        Me.tpOptions.ResumeLayout(False)
        Me.frSize.ResumeLayout(False)
        CType(Me.tblLanguage4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frLanguage.ResumeLayout(False)
        Me.mnusStatus.ResumeLayout(False)
        Me.mnusStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
