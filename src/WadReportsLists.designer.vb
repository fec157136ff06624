Partial Class WadReportsLists
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadReportsLists))
        Me.pbPrintDocument = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.tssStatus = New System.Windows.Forms.StatusStrip()
        Me.prbStat = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbStatus3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbStatus2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.pbFilter1 = New Controls1.PushButton()
        Me.pbRefresh = New Controls1.PushButton()
        Me.lbLists = New Controls1.Label()
        Me.coLists = New Controls1.ComboBox()
        Me.lbListsFrom = New Controls1.Label()
        Me.lbListsTo = New Controls1.Label()
        Me.dtpListsTo = New System.Windows.Forms.DateTimePicker()
        Me.dtpListsFrom = New System.Windows.Forms.DateTimePicker()
        Me.lbColums2 = New Controls1.Label()
        Me.coColums2 = New Controls1.ComboBox()
        Me.lbFilter2 = New Controls1.Label()
        Me.coFilter2 = New Controls1.ComboBox()
        Me.lbFilter4 = New Controls1.Label()
        Me.coFilter4 = New Controls1.ComboBox()
        Me.lbColums4 = New Controls1.Label()
        Me.coColums4 = New Controls1.ComboBox()
        Me.lbFilter3 = New Controls1.Label()
        Me.coFilter3 = New Controls1.ComboBox()
        Me.lbColums3 = New Controls1.Label()
        Me.coColums3 = New Controls1.ComboBox()
        Me.lbFilter1 = New Controls1.Label()
        Me.coFilter1 = New Controls1.ComboBox()
        Me.lbColums1 = New Controls1.Label()
        Me.coColums1 = New Controls1.ComboBox()
        Me.pbFilter2 = New Controls1.PushButton()
        Me.pbFilter3 = New Controls1.PushButton()
        Me.pbFilter4 = New Controls1.PushButton()
        Me.cbExact1 = New Controls1.CheckBox()
        Me.cbExact2 = New Controls1.CheckBox()
        Me.cbExact3 = New Controls1.CheckBox()
        Me.cbExact4 = New Controls1.CheckBox()
        Me.cbExact6 = New Controls1.CheckBox()
        Me.cbExact5 = New Controls1.CheckBox()
        Me.pbFilter6 = New Controls1.PushButton()
        Me.pbFilter5 = New Controls1.PushButton()
        Me.lbFilter5 = New Controls1.Label()
        Me.coFilter5 = New Controls1.ComboBox()
        Me.lbColums5 = New Controls1.Label()
        Me.coColums5 = New Controls1.ComboBox()
        Me.lbFilter6 = New Controls1.Label()
        Me.coFilter6 = New Controls1.ComboBox()
        Me.lbColums6 = New Controls1.Label()
        Me.coColums6 = New Controls1.ComboBox()
        Me.pbPrintExport = New Controls1.PushButton()
        Me.pbPrintExcel = New Controls1.PushButton()
        Me.pbDetail = New Controls1.PushButton()
        Me.lbListTyp = New Controls1.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportOptionsSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportOptionsDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.bgwData = New System.ComponentModel.BackgroundWorker()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tssStatus.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbPrintDocument
        '
        Me.pbPrintDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrintDocument.AutoEllipsis = True
        Me.pbPrintDocument.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbPrintDocument.Code = Nothing
        Me.pbPrintDocument.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintDocument.Editable = False
        Me.pbPrintDocument.File = Nothing
        Me.pbPrintDocument.FileFilter = Nothing
        Me.pbPrintDocument.FitToGrid = False
        Me.pbPrintDocument.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintDocument.FixLanguage = False
        Me.pbPrintDocument.HelpKeyword = Nothing
        Me.pbPrintDocument.HelpNamespace = ""
        Me.pbPrintDocument.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintDocument.HelpString = ""
        Me.pbPrintDocument.Location = New System.Drawing.Point(4, 512)
        Me.pbPrintDocument.Mark = False
        Me.pbPrintDocument.Name = "pbPrintDocument"
        Me.pbPrintDocument.Picture = Controls1.PushButton.ePicture.None
        Me.pbPrintDocument.ReducedEditable = False
        Me.pbPrintDocument.Report = Nothing
        Me.pbPrintDocument.ShowHelp = False
        Me.pbPrintDocument.Size = New System.Drawing.Size(126, 24)
        Me.pbPrintDocument.TabIndex = 45
        Me.pbPrintDocument.Text = "Dr&uckausgabe"
        Me.pbPrintDocument.TextOnlyEditable = False
        Me.pbPrintDocument.ToolTipText = ""
        Me.pbPrintDocument.TransparentColor = "#D4D0C8"
        Me.pbPrintDocument.UserdefindPicture = Nothing
        Me.pbPrintDocument.UseVisualStyleBackColor = True
        Me.pbPrintDocument.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(698, 512)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 46
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.Normal
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.AllowUserToOrderColumns = True
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Location = New System.Drawing.Point(4, 225)
        Me.tblData.MultiSelect = False
        Me.tblData.Name = "tblData"
        Me.tblData.ReadOnly = True
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.ShowCellToolTips = False
        Me.tblData.Size = New System.Drawing.Size(777, 281)
        Me.tblData.TabIndex = 44
        '
        'ofdSave
        '
        Me.ofdSave.AddExtension = False
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prbStat, Me.lbStatus, Me.lbStatus3, Me.lbStatus2})
        Me.tssStatus.Location = New System.Drawing.Point(0, 539)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Size = New System.Drawing.Size(784, 22)
        Me.tssStatus.TabIndex = 50
        Me.tssStatus.Text = "StatusStrip1"
        '
        'prbStat
        '
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(100, 16)
        Me.prbStat.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39, 17)
        Me.lbStatus.Text = "Status"
        '
        'lbStatus3
        '
        Me.lbStatus3.Name = "lbStatus3"
        Me.lbStatus3.Size = New System.Drawing.Size(39, 17)
        Me.lbStatus3.Text = "Status"
        '
        'lbStatus2
        '
        Me.lbStatus2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus2.ForeColor = System.Drawing.Color.Red
        Me.lbStatus2.Name = "lbStatus2"
        Me.lbStatus2.Size = New System.Drawing.Size(42, 17)
        Me.lbStatus2.Text = "Status"
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'pbFilter1
        '
        Me.pbFilter1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFilter1.AutoEllipsis = True
        Me.pbFilter1.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbFilter1.Code = Nothing
        Me.pbFilter1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter1.Editable = False
        Me.pbFilter1.File = Nothing
        Me.pbFilter1.FileFilter = Nothing
        Me.pbFilter1.FitToGrid = False
        Me.pbFilter1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter1.FixLanguage = False
        Me.pbFilter1.HelpKeyword = Nothing
        Me.pbFilter1.HelpNamespace = ""
        Me.pbFilter1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter1.HelpString = ""
        Me.pbFilter1.Location = New System.Drawing.Point(678, 59)
        Me.pbFilter1.Mark = False
        Me.pbFilter1.Name = "pbFilter1"
        Me.pbFilter1.Picture = Controls1.PushButton.ePicture.None
        Me.pbFilter1.ReducedEditable = False
        Me.pbFilter1.Report = Nothing
        Me.pbFilter1.ShowHelp = False
        Me.pbFilter1.Size = New System.Drawing.Size(103, 24)
        Me.pbFilter1.TabIndex = 13
        Me.pbFilter1.Text = "Filter entfernen"
        Me.pbFilter1.TextOnlyEditable = False
        Me.pbFilter1.ToolTipText = ""
        Me.pbFilter1.TransparentColor = "#D4D0C8"
        Me.pbFilter1.UserdefindPicture = Nothing
        Me.pbFilter1.UseVisualStyleBackColor = True
        Me.pbFilter1.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbRefresh
        '
        Me.pbRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRefresh.AutoEllipsis = True
        Me.pbRefresh.ButtonType = Controls1.PushButton.eButtonType.Normal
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
        Me.pbRefresh.Location = New System.Drawing.Point(678, 32)
        Me.pbRefresh.Mark = False
        Me.pbRefresh.Name = "pbRefresh"
        Me.pbRefresh.Picture = Controls1.PushButton.ePicture.None
        Me.pbRefresh.ReducedEditable = False
        Me.pbRefresh.Report = Nothing
        Me.pbRefresh.ShowHelp = False
        Me.pbRefresh.Size = New System.Drawing.Size(103, 24)
        Me.pbRefresh.TabIndex = 7
        Me.pbRefresh.Text = "&Refresh"
        Me.pbRefresh.TextOnlyEditable = False
        Me.pbRefresh.ToolTipText = ""
        Me.pbRefresh.TransparentColor = "#D4D0C8"
        Me.pbRefresh.UserdefindPicture = Nothing
        Me.pbRefresh.UseVisualStyleBackColor = True
        Me.pbRefresh.Valence = Controls1.PushButton.eValence.Normal
        '
        'lbLists
        '
        Me.lbLists.AutoEllipsis = True
        Me.lbLists.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLists.Editable = False
        Me.lbLists.FitToGrid = False
        Me.lbLists.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLists.FixLanguage = False
        Me.lbLists.Glass = False
        Me.lbLists.Heading = False
        Me.lbLists.HelpKeyword = Nothing
        Me.lbLists.HelpNamespace = Nothing
        Me.lbLists.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLists.HelpString = Nothing
        Me.lbLists.Location = New System.Drawing.Point(7, 36)
        Me.lbLists.Mark = False
        Me.lbLists.Name = "lbLists"
        Me.lbLists.ReducedEditable = False
        Me.lbLists.ShowHelp = False
        Me.lbLists.Size = New System.Drawing.Size(45, 16)
        Me.lbLists.TabIndex = 0
        Me.lbLists.Text = "Liste"
        Me.lbLists.TextOnlyEditable = False
        '
        'coLists
        '
        Me.coLists.AutoCompleteInList = True
        Me.coLists.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLists.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLists.Code = Nothing
        Me.coLists.DropDownListAlternativeDrawMode = False
        Me.coLists.DropDownWidth = 300
        Me.coLists.Editable = False
        Me.coLists.FitToGrid = False
        Me.coLists.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLists.FixLanguage = False
        Me.coLists.FormattingEnabled = True
        Me.coLists.HelpKeyword = Nothing
        Me.coLists.HelpNamespace = Nothing
        Me.coLists.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLists.HelpString = Nothing
        Me.coLists.LanguageBox = False
        Me.coLists.Location = New System.Drawing.Point(58, 34)
        Me.coLists.Mark = False
        Me.coLists.Name = "coLists"
        Me.coLists.NoTextSearchPatch = True
        Me.coLists.OldName = ""
        Me.coLists.PrimaryKey = False
        Me.coLists.PrimaryKeyIndex = 0
        Me.coLists.PrimayKeyList = False
        Me.coLists.PrimayKeyListEmptyEntry = False
        Me.coLists.ReadOnly = False
        Me.coLists.ReducedEditable = False
        Me.coLists.ShowHelp = False
        Me.coLists.Size = New System.Drawing.Size(206, 21)
        Me.coLists.SqlStatement = Nothing
        Me.coLists.TabIndex = 1
        Me.coLists.TextOnlyEditable = False
        Me.coLists.ToolTipText = ""
        '
        'lbListsFrom
        '
        Me.lbListsFrom.AutoEllipsis = True
        Me.lbListsFrom.AutoSize = True
        Me.lbListsFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbListsFrom.Editable = False
        Me.lbListsFrom.FitToGrid = False
        Me.lbListsFrom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbListsFrom.FixLanguage = False
        Me.lbListsFrom.Glass = False
        Me.lbListsFrom.Heading = False
        Me.lbListsFrom.HelpKeyword = Nothing
        Me.lbListsFrom.HelpNamespace = Nothing
        Me.lbListsFrom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbListsFrom.HelpString = Nothing
        Me.lbListsFrom.Location = New System.Drawing.Point(279, 38)
        Me.lbListsFrom.Mark = False
        Me.lbListsFrom.Name = "lbListsFrom"
        Me.lbListsFrom.ReducedEditable = False
        Me.lbListsFrom.ShowHelp = False
        Me.lbListsFrom.Size = New System.Drawing.Size(25, 13)
        Me.lbListsFrom.TabIndex = 2
        Me.lbListsFrom.Text = "von"
        Me.lbListsFrom.TextOnlyEditable = False
        '
        'lbListsTo
        '
        Me.lbListsTo.AutoEllipsis = True
        Me.lbListsTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbListsTo.Editable = False
        Me.lbListsTo.FitToGrid = False
        Me.lbListsTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbListsTo.FixLanguage = False
        Me.lbListsTo.Glass = False
        Me.lbListsTo.Heading = False
        Me.lbListsTo.HelpKeyword = Nothing
        Me.lbListsTo.HelpNamespace = Nothing
        Me.lbListsTo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbListsTo.HelpString = Nothing
        Me.lbListsTo.Location = New System.Drawing.Point(428, 36)
        Me.lbListsTo.Mark = False
        Me.lbListsTo.Name = "lbListsTo"
        Me.lbListsTo.ReducedEditable = False
        Me.lbListsTo.ShowHelp = False
        Me.lbListsTo.Size = New System.Drawing.Size(26, 16)
        Me.lbListsTo.TabIndex = 4
        Me.lbListsTo.Text = "bis"
        Me.lbListsTo.TextOnlyEditable = False
        '
        'dtpListsTo
        '
        Me.dtpListsTo.CustomFormat = ""
        Me.dtpListsTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpListsTo.Location = New System.Drawing.Point(460, 34)
        Me.dtpListsTo.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpListsTo.Name = "dtpListsTo"
        Me.dtpListsTo.Size = New System.Drawing.Size(91, 20)
        Me.dtpListsTo.TabIndex = 5
        '
        'dtpListsFrom
        '
        Me.dtpListsFrom.CustomFormat = ""
        Me.dtpListsFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpListsFrom.Location = New System.Drawing.Point(330, 34)
        Me.dtpListsFrom.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpListsFrom.Name = "dtpListsFrom"
        Me.dtpListsFrom.Size = New System.Drawing.Size(91, 20)
        Me.dtpListsFrom.TabIndex = 3
        '
        'lbColums2
        '
        Me.lbColums2.AutoEllipsis = True
        Me.lbColums2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbColums2.Editable = False
        Me.lbColums2.FitToGrid = False
        Me.lbColums2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbColums2.FixLanguage = False
        Me.lbColums2.Glass = False
        Me.lbColums2.Heading = False
        Me.lbColums2.HelpKeyword = Nothing
        Me.lbColums2.HelpNamespace = Nothing
        Me.lbColums2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbColums2.HelpString = Nothing
        Me.lbColums2.Location = New System.Drawing.Point(7, 92)
        Me.lbColums2.Mark = False
        Me.lbColums2.Name = "lbColums2"
        Me.lbColums2.ReducedEditable = False
        Me.lbColums2.ShowHelp = False
        Me.lbColums2.Size = New System.Drawing.Size(45, 16)
        Me.lbColums2.TabIndex = 14
        Me.lbColums2.Text = "Spalte"
        Me.lbColums2.TextOnlyEditable = False
        '
        'coColums2
        '
        Me.coColums2.AutoCompleteInList = True
        Me.coColums2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coColums2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coColums2.Code = Nothing
        Me.coColums2.DropDownListAlternativeDrawMode = False
        Me.coColums2.Editable = False
        Me.coColums2.FitToGrid = False
        Me.coColums2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coColums2.FixLanguage = False
        Me.coColums2.FormattingEnabled = True
        Me.coColums2.HelpKeyword = Nothing
        Me.coColums2.HelpNamespace = Nothing
        Me.coColums2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coColums2.HelpString = Nothing
        Me.coColums2.LanguageBox = False
        Me.coColums2.Location = New System.Drawing.Point(58, 89)
        Me.coColums2.Mark = False
        Me.coColums2.Name = "coColums2"
        Me.coColums2.NoTextSearchPatch = True
        Me.coColums2.OldName = ""
        Me.coColums2.PrimaryKey = False
        Me.coColums2.PrimaryKeyIndex = 0
        Me.coColums2.PrimayKeyList = False
        Me.coColums2.PrimayKeyListEmptyEntry = False
        Me.coColums2.ReadOnly = False
        Me.coColums2.ReducedEditable = False
        Me.coColums2.ShowHelp = False
        Me.coColums2.Size = New System.Drawing.Size(206, 21)
        Me.coColums2.SqlStatement = Nothing
        Me.coColums2.TabIndex = 15
        Me.coColums2.TextOnlyEditable = False
        Me.coColums2.ToolTipText = ""
        '
        'lbFilter2
        '
        Me.lbFilter2.AutoEllipsis = True
        Me.lbFilter2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFilter2.Editable = False
        Me.lbFilter2.FitToGrid = False
        Me.lbFilter2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFilter2.FixLanguage = False
        Me.lbFilter2.Glass = False
        Me.lbFilter2.Heading = False
        Me.lbFilter2.HelpKeyword = Nothing
        Me.lbFilter2.HelpNamespace = Nothing
        Me.lbFilter2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFilter2.HelpString = Nothing
        Me.lbFilter2.Location = New System.Drawing.Point(279, 92)
        Me.lbFilter2.Mark = False
        Me.lbFilter2.Name = "lbFilter2"
        Me.lbFilter2.ReducedEditable = False
        Me.lbFilter2.ShowHelp = False
        Me.lbFilter2.Size = New System.Drawing.Size(45, 16)
        Me.lbFilter2.TabIndex = 16
        Me.lbFilter2.Text = "Filter"
        Me.lbFilter2.TextOnlyEditable = False
        '
        'coFilter2
        '
        Me.coFilter2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coFilter2.AutoCompleteInList = False
        Me.coFilter2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coFilter2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coFilter2.Code = Nothing
        Me.coFilter2.DropDownListAlternativeDrawMode = False
        Me.coFilter2.Editable = False
        Me.coFilter2.FitToGrid = False
        Me.coFilter2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFilter2.FixLanguage = False
        Me.coFilter2.FormattingEnabled = True
        Me.coFilter2.HelpKeyword = Nothing
        Me.coFilter2.HelpNamespace = Nothing
        Me.coFilter2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFilter2.HelpString = Nothing
        Me.coFilter2.LanguageBox = False
        Me.coFilter2.Location = New System.Drawing.Point(331, 89)
        Me.coFilter2.Mark = False
        Me.coFilter2.Name = "coFilter2"
        Me.coFilter2.NoTextSearchPatch = True
        Me.coFilter2.OldName = ""
        Me.coFilter2.PrimaryKey = False
        Me.coFilter2.PrimaryKeyIndex = 0
        Me.coFilter2.PrimayKeyList = False
        Me.coFilter2.PrimayKeyListEmptyEntry = False
        Me.coFilter2.ReadOnly = False
        Me.coFilter2.ReducedEditable = False
        Me.coFilter2.ShowHelp = False
        Me.coFilter2.Size = New System.Drawing.Size(220, 21)
        Me.coFilter2.SqlStatement = Nothing
        Me.coFilter2.TabIndex = 17
        Me.coFilter2.TextOnlyEditable = False
        Me.coFilter2.ToolTipText = ""
        '
        'lbFilter4
        '
        Me.lbFilter4.AutoEllipsis = True
        Me.lbFilter4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFilter4.Editable = False
        Me.lbFilter4.FitToGrid = False
        Me.lbFilter4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFilter4.FixLanguage = False
        Me.lbFilter4.Glass = False
        Me.lbFilter4.Heading = False
        Me.lbFilter4.HelpKeyword = Nothing
        Me.lbFilter4.HelpNamespace = Nothing
        Me.lbFilter4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFilter4.HelpString = Nothing
        Me.lbFilter4.Location = New System.Drawing.Point(279, 146)
        Me.lbFilter4.Mark = False
        Me.lbFilter4.Name = "lbFilter4"
        Me.lbFilter4.ReducedEditable = False
        Me.lbFilter4.ShowHelp = False
        Me.lbFilter4.Size = New System.Drawing.Size(45, 16)
        Me.lbFilter4.TabIndex = 28
        Me.lbFilter4.Text = "Filter"
        Me.lbFilter4.TextOnlyEditable = False
        '
        'coFilter4
        '
        Me.coFilter4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coFilter4.AutoCompleteInList = False
        Me.coFilter4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coFilter4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coFilter4.Code = Nothing
        Me.coFilter4.DropDownListAlternativeDrawMode = False
        Me.coFilter4.Editable = False
        Me.coFilter4.FitToGrid = False
        Me.coFilter4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFilter4.FixLanguage = False
        Me.coFilter4.FormattingEnabled = True
        Me.coFilter4.HelpKeyword = Nothing
        Me.coFilter4.HelpNamespace = Nothing
        Me.coFilter4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFilter4.HelpString = Nothing
        Me.coFilter4.LanguageBox = False
        Me.coFilter4.Location = New System.Drawing.Point(331, 143)
        Me.coFilter4.Mark = False
        Me.coFilter4.Name = "coFilter4"
        Me.coFilter4.NoTextSearchPatch = True
        Me.coFilter4.OldName = ""
        Me.coFilter4.PrimaryKey = False
        Me.coFilter4.PrimaryKeyIndex = 0
        Me.coFilter4.PrimayKeyList = False
        Me.coFilter4.PrimayKeyListEmptyEntry = False
        Me.coFilter4.ReadOnly = False
        Me.coFilter4.ReducedEditable = False
        Me.coFilter4.ShowHelp = False
        Me.coFilter4.Size = New System.Drawing.Size(220, 21)
        Me.coFilter4.SqlStatement = Nothing
        Me.coFilter4.TabIndex = 29
        Me.coFilter4.TextOnlyEditable = False
        Me.coFilter4.ToolTipText = ""
        '
        'lbColums4
        '
        Me.lbColums4.AutoEllipsis = True
        Me.lbColums4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbColums4.Editable = False
        Me.lbColums4.FitToGrid = False
        Me.lbColums4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbColums4.FixLanguage = False
        Me.lbColums4.Glass = False
        Me.lbColums4.Heading = False
        Me.lbColums4.HelpKeyword = Nothing
        Me.lbColums4.HelpNamespace = Nothing
        Me.lbColums4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbColums4.HelpString = Nothing
        Me.lbColums4.Location = New System.Drawing.Point(7, 146)
        Me.lbColums4.Mark = False
        Me.lbColums4.Name = "lbColums4"
        Me.lbColums4.ReducedEditable = False
        Me.lbColums4.ShowHelp = False
        Me.lbColums4.Size = New System.Drawing.Size(45, 16)
        Me.lbColums4.TabIndex = 26
        Me.lbColums4.Text = "Spalte"
        Me.lbColums4.TextOnlyEditable = False
        '
        'coColums4
        '
        Me.coColums4.AutoCompleteInList = True
        Me.coColums4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coColums4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coColums4.Code = Nothing
        Me.coColums4.DropDownListAlternativeDrawMode = False
        Me.coColums4.Editable = False
        Me.coColums4.FitToGrid = False
        Me.coColums4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coColums4.FixLanguage = False
        Me.coColums4.FormattingEnabled = True
        Me.coColums4.HelpKeyword = Nothing
        Me.coColums4.HelpNamespace = Nothing
        Me.coColums4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coColums4.HelpString = Nothing
        Me.coColums4.LanguageBox = False
        Me.coColums4.Location = New System.Drawing.Point(58, 143)
        Me.coColums4.Mark = False
        Me.coColums4.Name = "coColums4"
        Me.coColums4.NoTextSearchPatch = True
        Me.coColums4.OldName = ""
        Me.coColums4.PrimaryKey = False
        Me.coColums4.PrimaryKeyIndex = 0
        Me.coColums4.PrimayKeyList = False
        Me.coColums4.PrimayKeyListEmptyEntry = False
        Me.coColums4.ReadOnly = False
        Me.coColums4.ReducedEditable = False
        Me.coColums4.ShowHelp = False
        Me.coColums4.Size = New System.Drawing.Size(206, 21)
        Me.coColums4.SqlStatement = Nothing
        Me.coColums4.TabIndex = 27
        Me.coColums4.TextOnlyEditable = False
        Me.coColums4.ToolTipText = ""
        '
        'lbFilter3
        '
        Me.lbFilter3.AutoEllipsis = True
        Me.lbFilter3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFilter3.Editable = False
        Me.lbFilter3.FitToGrid = False
        Me.lbFilter3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFilter3.FixLanguage = False
        Me.lbFilter3.Glass = False
        Me.lbFilter3.Heading = False
        Me.lbFilter3.HelpKeyword = Nothing
        Me.lbFilter3.HelpNamespace = Nothing
        Me.lbFilter3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFilter3.HelpString = Nothing
        Me.lbFilter3.Location = New System.Drawing.Point(279, 119)
        Me.lbFilter3.Mark = False
        Me.lbFilter3.Name = "lbFilter3"
        Me.lbFilter3.ReducedEditable = False
        Me.lbFilter3.ShowHelp = False
        Me.lbFilter3.Size = New System.Drawing.Size(45, 16)
        Me.lbFilter3.TabIndex = 22
        Me.lbFilter3.Text = "Filter"
        Me.lbFilter3.TextOnlyEditable = False
        '
        'coFilter3
        '
        Me.coFilter3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coFilter3.AutoCompleteInList = False
        Me.coFilter3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coFilter3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coFilter3.Code = Nothing
        Me.coFilter3.DropDownListAlternativeDrawMode = False
        Me.coFilter3.Editable = False
        Me.coFilter3.FitToGrid = False
        Me.coFilter3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFilter3.FixLanguage = False
        Me.coFilter3.FormattingEnabled = True
        Me.coFilter3.HelpKeyword = Nothing
        Me.coFilter3.HelpNamespace = Nothing
        Me.coFilter3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFilter3.HelpString = Nothing
        Me.coFilter3.LanguageBox = False
        Me.coFilter3.Location = New System.Drawing.Point(331, 116)
        Me.coFilter3.Mark = False
        Me.coFilter3.Name = "coFilter3"
        Me.coFilter3.NoTextSearchPatch = True
        Me.coFilter3.OldName = ""
        Me.coFilter3.PrimaryKey = False
        Me.coFilter3.PrimaryKeyIndex = 0
        Me.coFilter3.PrimayKeyList = False
        Me.coFilter3.PrimayKeyListEmptyEntry = False
        Me.coFilter3.ReadOnly = False
        Me.coFilter3.ReducedEditable = False
        Me.coFilter3.ShowHelp = False
        Me.coFilter3.Size = New System.Drawing.Size(220, 21)
        Me.coFilter3.SqlStatement = Nothing
        Me.coFilter3.TabIndex = 23
        Me.coFilter3.TextOnlyEditable = False
        Me.coFilter3.ToolTipText = ""
        '
        'lbColums3
        '
        Me.lbColums3.AutoEllipsis = True
        Me.lbColums3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbColums3.Editable = False
        Me.lbColums3.FitToGrid = False
        Me.lbColums3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbColums3.FixLanguage = False
        Me.lbColums3.Glass = False
        Me.lbColums3.Heading = False
        Me.lbColums3.HelpKeyword = Nothing
        Me.lbColums3.HelpNamespace = Nothing
        Me.lbColums3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbColums3.HelpString = Nothing
        Me.lbColums3.Location = New System.Drawing.Point(7, 119)
        Me.lbColums3.Mark = False
        Me.lbColums3.Name = "lbColums3"
        Me.lbColums3.ReducedEditable = False
        Me.lbColums3.ShowHelp = False
        Me.lbColums3.Size = New System.Drawing.Size(45, 16)
        Me.lbColums3.TabIndex = 20
        Me.lbColums3.Text = "Spalte"
        Me.lbColums3.TextOnlyEditable = False
        '
        'coColums3
        '
        Me.coColums3.AutoCompleteInList = True
        Me.coColums3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coColums3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coColums3.Code = Nothing
        Me.coColums3.DropDownListAlternativeDrawMode = False
        Me.coColums3.Editable = False
        Me.coColums3.FitToGrid = False
        Me.coColums3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coColums3.FixLanguage = False
        Me.coColums3.FormattingEnabled = True
        Me.coColums3.HelpKeyword = Nothing
        Me.coColums3.HelpNamespace = Nothing
        Me.coColums3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coColums3.HelpString = Nothing
        Me.coColums3.LanguageBox = False
        Me.coColums3.Location = New System.Drawing.Point(58, 116)
        Me.coColums3.Mark = False
        Me.coColums3.Name = "coColums3"
        Me.coColums3.NoTextSearchPatch = True
        Me.coColums3.OldName = ""
        Me.coColums3.PrimaryKey = False
        Me.coColums3.PrimaryKeyIndex = 0
        Me.coColums3.PrimayKeyList = False
        Me.coColums3.PrimayKeyListEmptyEntry = False
        Me.coColums3.ReadOnly = False
        Me.coColums3.ReducedEditable = False
        Me.coColums3.ShowHelp = False
        Me.coColums3.Size = New System.Drawing.Size(206, 21)
        Me.coColums3.SqlStatement = Nothing
        Me.coColums3.TabIndex = 21
        Me.coColums3.TextOnlyEditable = False
        Me.coColums3.ToolTipText = ""
        '
        'lbFilter1
        '
        Me.lbFilter1.AutoEllipsis = True
        Me.lbFilter1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFilter1.Editable = False
        Me.lbFilter1.FitToGrid = False
        Me.lbFilter1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFilter1.FixLanguage = False
        Me.lbFilter1.Glass = False
        Me.lbFilter1.Heading = False
        Me.lbFilter1.HelpKeyword = Nothing
        Me.lbFilter1.HelpNamespace = Nothing
        Me.lbFilter1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFilter1.HelpString = Nothing
        Me.lbFilter1.Location = New System.Drawing.Point(279, 64)
        Me.lbFilter1.Mark = False
        Me.lbFilter1.Name = "lbFilter1"
        Me.lbFilter1.ReducedEditable = False
        Me.lbFilter1.ShowHelp = False
        Me.lbFilter1.Size = New System.Drawing.Size(45, 16)
        Me.lbFilter1.TabIndex = 10
        Me.lbFilter1.Text = "Filter"
        Me.lbFilter1.TextOnlyEditable = False
        '
        'coFilter1
        '
        Me.coFilter1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coFilter1.AutoCompleteInList = False
        Me.coFilter1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coFilter1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coFilter1.Code = Nothing
        Me.coFilter1.DropDownListAlternativeDrawMode = False
        Me.coFilter1.Editable = False
        Me.coFilter1.FitToGrid = False
        Me.coFilter1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFilter1.FixLanguage = False
        Me.coFilter1.FormattingEnabled = True
        Me.coFilter1.HelpKeyword = Nothing
        Me.coFilter1.HelpNamespace = Nothing
        Me.coFilter1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFilter1.HelpString = Nothing
        Me.coFilter1.LanguageBox = False
        Me.coFilter1.Location = New System.Drawing.Point(331, 61)
        Me.coFilter1.Mark = False
        Me.coFilter1.Name = "coFilter1"
        Me.coFilter1.NoTextSearchPatch = True
        Me.coFilter1.OldName = ""
        Me.coFilter1.PrimaryKey = False
        Me.coFilter1.PrimaryKeyIndex = 0
        Me.coFilter1.PrimayKeyList = False
        Me.coFilter1.PrimayKeyListEmptyEntry = False
        Me.coFilter1.ReadOnly = False
        Me.coFilter1.ReducedEditable = False
        Me.coFilter1.ShowHelp = False
        Me.coFilter1.Size = New System.Drawing.Size(220, 21)
        Me.coFilter1.SqlStatement = Nothing
        Me.coFilter1.TabIndex = 11
        Me.coFilter1.TextOnlyEditable = False
        Me.coFilter1.ToolTipText = ""
        '
        'lbColums1
        '
        Me.lbColums1.AutoEllipsis = True
        Me.lbColums1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbColums1.Editable = False
        Me.lbColums1.FitToGrid = False
        Me.lbColums1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbColums1.FixLanguage = False
        Me.lbColums1.Glass = False
        Me.lbColums1.Heading = False
        Me.lbColums1.HelpKeyword = Nothing
        Me.lbColums1.HelpNamespace = Nothing
        Me.lbColums1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbColums1.HelpString = Nothing
        Me.lbColums1.Location = New System.Drawing.Point(7, 64)
        Me.lbColums1.Mark = False
        Me.lbColums1.Name = "lbColums1"
        Me.lbColums1.ReducedEditable = False
        Me.lbColums1.ShowHelp = False
        Me.lbColums1.Size = New System.Drawing.Size(45, 16)
        Me.lbColums1.TabIndex = 8
        Me.lbColums1.Text = "Spalte"
        Me.lbColums1.TextOnlyEditable = False
        '
        'coColums1
        '
        Me.coColums1.AutoCompleteInList = True
        Me.coColums1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coColums1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coColums1.Code = Nothing
        Me.coColums1.DropDownListAlternativeDrawMode = False
        Me.coColums1.Editable = False
        Me.coColums1.FitToGrid = False
        Me.coColums1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coColums1.FixLanguage = False
        Me.coColums1.FormattingEnabled = True
        Me.coColums1.HelpKeyword = Nothing
        Me.coColums1.HelpNamespace = Nothing
        Me.coColums1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coColums1.HelpString = Nothing
        Me.coColums1.LanguageBox = False
        Me.coColums1.Location = New System.Drawing.Point(58, 61)
        Me.coColums1.Mark = False
        Me.coColums1.Name = "coColums1"
        Me.coColums1.NoTextSearchPatch = True
        Me.coColums1.OldName = ""
        Me.coColums1.PrimaryKey = False
        Me.coColums1.PrimaryKeyIndex = 0
        Me.coColums1.PrimayKeyList = False
        Me.coColums1.PrimayKeyListEmptyEntry = False
        Me.coColums1.ReadOnly = False
        Me.coColums1.ReducedEditable = False
        Me.coColums1.ShowHelp = False
        Me.coColums1.Size = New System.Drawing.Size(206, 21)
        Me.coColums1.SqlStatement = Nothing
        Me.coColums1.TabIndex = 9
        Me.coColums1.TextOnlyEditable = False
        Me.coColums1.ToolTipText = ""
        '
        'pbFilter2
        '
        Me.pbFilter2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFilter2.AutoEllipsis = True
        Me.pbFilter2.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbFilter2.Code = Nothing
        Me.pbFilter2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter2.Editable = False
        Me.pbFilter2.File = Nothing
        Me.pbFilter2.FileFilter = Nothing
        Me.pbFilter2.FitToGrid = False
        Me.pbFilter2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter2.FixLanguage = False
        Me.pbFilter2.HelpKeyword = Nothing
        Me.pbFilter2.HelpNamespace = ""
        Me.pbFilter2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter2.HelpString = ""
        Me.pbFilter2.Location = New System.Drawing.Point(678, 87)
        Me.pbFilter2.Mark = False
        Me.pbFilter2.Name = "pbFilter2"
        Me.pbFilter2.Picture = Controls1.PushButton.ePicture.None
        Me.pbFilter2.ReducedEditable = False
        Me.pbFilter2.Report = Nothing
        Me.pbFilter2.ShowHelp = False
        Me.pbFilter2.Size = New System.Drawing.Size(103, 24)
        Me.pbFilter2.TabIndex = 19
        Me.pbFilter2.Text = "Filter entfernen"
        Me.pbFilter2.TextOnlyEditable = False
        Me.pbFilter2.ToolTipText = ""
        Me.pbFilter2.TransparentColor = "#D4D0C8"
        Me.pbFilter2.UserdefindPicture = Nothing
        Me.pbFilter2.UseVisualStyleBackColor = True
        Me.pbFilter2.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbFilter3
        '
        Me.pbFilter3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFilter3.AutoEllipsis = True
        Me.pbFilter3.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbFilter3.Code = Nothing
        Me.pbFilter3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter3.Editable = False
        Me.pbFilter3.File = Nothing
        Me.pbFilter3.FileFilter = Nothing
        Me.pbFilter3.FitToGrid = False
        Me.pbFilter3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter3.FixLanguage = False
        Me.pbFilter3.HelpKeyword = Nothing
        Me.pbFilter3.HelpNamespace = ""
        Me.pbFilter3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter3.HelpString = ""
        Me.pbFilter3.Location = New System.Drawing.Point(678, 114)
        Me.pbFilter3.Mark = False
        Me.pbFilter3.Name = "pbFilter3"
        Me.pbFilter3.Picture = Controls1.PushButton.ePicture.None
        Me.pbFilter3.ReducedEditable = False
        Me.pbFilter3.Report = Nothing
        Me.pbFilter3.ShowHelp = False
        Me.pbFilter3.Size = New System.Drawing.Size(103, 24)
        Me.pbFilter3.TabIndex = 25
        Me.pbFilter3.Text = "Filter entfernen"
        Me.pbFilter3.TextOnlyEditable = False
        Me.pbFilter3.ToolTipText = ""
        Me.pbFilter3.TransparentColor = "#D4D0C8"
        Me.pbFilter3.UserdefindPicture = Nothing
        Me.pbFilter3.UseVisualStyleBackColor = True
        Me.pbFilter3.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbFilter4
        '
        Me.pbFilter4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFilter4.AutoEllipsis = True
        Me.pbFilter4.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbFilter4.Code = Nothing
        Me.pbFilter4.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter4.Editable = False
        Me.pbFilter4.File = Nothing
        Me.pbFilter4.FileFilter = Nothing
        Me.pbFilter4.FitToGrid = False
        Me.pbFilter4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter4.FixLanguage = False
        Me.pbFilter4.HelpKeyword = Nothing
        Me.pbFilter4.HelpNamespace = ""
        Me.pbFilter4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter4.HelpString = ""
        Me.pbFilter4.Location = New System.Drawing.Point(678, 141)
        Me.pbFilter4.Mark = False
        Me.pbFilter4.Name = "pbFilter4"
        Me.pbFilter4.Picture = Controls1.PushButton.ePicture.None
        Me.pbFilter4.ReducedEditable = False
        Me.pbFilter4.Report = Nothing
        Me.pbFilter4.ShowHelp = False
        Me.pbFilter4.Size = New System.Drawing.Size(103, 24)
        Me.pbFilter4.TabIndex = 31
        Me.pbFilter4.Text = "Filter entfernen"
        Me.pbFilter4.TextOnlyEditable = False
        Me.pbFilter4.ToolTipText = ""
        Me.pbFilter4.TransparentColor = "#D4D0C8"
        Me.pbFilter4.UserdefindPicture = Nothing
        Me.pbFilter4.UseVisualStyleBackColor = True
        Me.pbFilter4.Valence = Controls1.PushButton.eValence.Normal
        '
        'cbExact1
        '
        Me.cbExact1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExact1.AutoSize = True
        Me.cbExact1.Code = Nothing
        Me.cbExact1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExact1.Editable = False
        Me.cbExact1.FitToGrid = False
        Me.cbExact1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExact1.FixLanguage = False
        Me.cbExact1.Glass = False
        Me.cbExact1.HelpKeyword = Nothing
        Me.cbExact1.HelpNamespace = Nothing
        Me.cbExact1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExact1.HelpString = Nothing
        Me.cbExact1.Location = New System.Drawing.Point(568, 64)
        Me.cbExact1.Mark = False
        Me.cbExact1.Name = "cbExact1"
        Me.cbExact1.OldName = ""
        Me.cbExact1.ReducedEditable = False
        Me.cbExact1.ShowHelp = False
        Me.cbExact1.Size = New System.Drawing.Size(92, 17)
        Me.cbExact1.TabIndex = 12
        Me.cbExact1.Text = "exakte Suche"
        Me.cbExact1.TextOnlyEditable = False
        Me.cbExact1.ToolTipText = ""
        Me.cbExact1.UseVisualStyleBackColor = True
        '
        'cbExact2
        '
        Me.cbExact2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExact2.AutoSize = True
        Me.cbExact2.Code = Nothing
        Me.cbExact2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExact2.Editable = False
        Me.cbExact2.FitToGrid = False
        Me.cbExact2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExact2.FixLanguage = False
        Me.cbExact2.Glass = False
        Me.cbExact2.HelpKeyword = Nothing
        Me.cbExact2.HelpNamespace = Nothing
        Me.cbExact2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExact2.HelpString = Nothing
        Me.cbExact2.Location = New System.Drawing.Point(568, 92)
        Me.cbExact2.Mark = False
        Me.cbExact2.Name = "cbExact2"
        Me.cbExact2.OldName = ""
        Me.cbExact2.ReducedEditable = False
        Me.cbExact2.ShowHelp = False
        Me.cbExact2.Size = New System.Drawing.Size(92, 17)
        Me.cbExact2.TabIndex = 18
        Me.cbExact2.Text = "exakte Suche"
        Me.cbExact2.TextOnlyEditable = False
        Me.cbExact2.ToolTipText = ""
        Me.cbExact2.UseVisualStyleBackColor = True
        '
        'cbExact3
        '
        Me.cbExact3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExact3.AutoSize = True
        Me.cbExact3.Code = Nothing
        Me.cbExact3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExact3.Editable = False
        Me.cbExact3.FitToGrid = False
        Me.cbExact3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExact3.FixLanguage = False
        Me.cbExact3.Glass = False
        Me.cbExact3.HelpKeyword = Nothing
        Me.cbExact3.HelpNamespace = Nothing
        Me.cbExact3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExact3.HelpString = Nothing
        Me.cbExact3.Location = New System.Drawing.Point(568, 119)
        Me.cbExact3.Mark = False
        Me.cbExact3.Name = "cbExact3"
        Me.cbExact3.OldName = ""
        Me.cbExact3.ReducedEditable = False
        Me.cbExact3.ShowHelp = False
        Me.cbExact3.Size = New System.Drawing.Size(92, 17)
        Me.cbExact3.TabIndex = 24
        Me.cbExact3.Text = "exakte Suche"
        Me.cbExact3.TextOnlyEditable = False
        Me.cbExact3.ToolTipText = ""
        Me.cbExact3.UseVisualStyleBackColor = True
        '
        'cbExact4
        '
        Me.cbExact4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExact4.AutoSize = True
        Me.cbExact4.Code = Nothing
        Me.cbExact4.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExact4.Editable = False
        Me.cbExact4.FitToGrid = False
        Me.cbExact4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExact4.FixLanguage = False
        Me.cbExact4.Glass = False
        Me.cbExact4.HelpKeyword = Nothing
        Me.cbExact4.HelpNamespace = Nothing
        Me.cbExact4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExact4.HelpString = Nothing
        Me.cbExact4.Location = New System.Drawing.Point(568, 146)
        Me.cbExact4.Mark = False
        Me.cbExact4.Name = "cbExact4"
        Me.cbExact4.OldName = ""
        Me.cbExact4.ReducedEditable = False
        Me.cbExact4.ShowHelp = False
        Me.cbExact4.Size = New System.Drawing.Size(92, 17)
        Me.cbExact4.TabIndex = 30
        Me.cbExact4.Text = "exakte Suche"
        Me.cbExact4.TextOnlyEditable = False
        Me.cbExact4.ToolTipText = ""
        Me.cbExact4.UseVisualStyleBackColor = True
        '
        'cbExact6
        '
        Me.cbExact6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExact6.AutoSize = True
        Me.cbExact6.Code = Nothing
        Me.cbExact6.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExact6.Editable = False
        Me.cbExact6.FitToGrid = False
        Me.cbExact6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExact6.FixLanguage = False
        Me.cbExact6.Glass = False
        Me.cbExact6.HelpKeyword = Nothing
        Me.cbExact6.HelpNamespace = Nothing
        Me.cbExact6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExact6.HelpString = Nothing
        Me.cbExact6.Location = New System.Drawing.Point(568, 200)
        Me.cbExact6.Mark = False
        Me.cbExact6.Name = "cbExact6"
        Me.cbExact6.OldName = ""
        Me.cbExact6.ReducedEditable = False
        Me.cbExact6.ShowHelp = False
        Me.cbExact6.Size = New System.Drawing.Size(92, 17)
        Me.cbExact6.TabIndex = 42
        Me.cbExact6.Text = "exakte Suche"
        Me.cbExact6.TextOnlyEditable = False
        Me.cbExact6.ToolTipText = ""
        Me.cbExact6.UseVisualStyleBackColor = True
        '
        'cbExact5
        '
        Me.cbExact5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbExact5.AutoSize = True
        Me.cbExact5.Code = Nothing
        Me.cbExact5.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExact5.Editable = False
        Me.cbExact5.FitToGrid = False
        Me.cbExact5.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExact5.FixLanguage = False
        Me.cbExact5.Glass = False
        Me.cbExact5.HelpKeyword = Nothing
        Me.cbExact5.HelpNamespace = Nothing
        Me.cbExact5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExact5.HelpString = Nothing
        Me.cbExact5.Location = New System.Drawing.Point(568, 173)
        Me.cbExact5.Mark = False
        Me.cbExact5.Name = "cbExact5"
        Me.cbExact5.OldName = ""
        Me.cbExact5.ReducedEditable = False
        Me.cbExact5.ShowHelp = False
        Me.cbExact5.Size = New System.Drawing.Size(92, 17)
        Me.cbExact5.TabIndex = 36
        Me.cbExact5.Text = "exakte Suche"
        Me.cbExact5.TextOnlyEditable = False
        Me.cbExact5.ToolTipText = ""
        Me.cbExact5.UseVisualStyleBackColor = True
        '
        'pbFilter6
        '
        Me.pbFilter6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFilter6.AutoEllipsis = True
        Me.pbFilter6.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbFilter6.Code = Nothing
        Me.pbFilter6.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter6.Editable = False
        Me.pbFilter6.File = Nothing
        Me.pbFilter6.FileFilter = Nothing
        Me.pbFilter6.FitToGrid = False
        Me.pbFilter6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter6.FixLanguage = False
        Me.pbFilter6.HelpKeyword = Nothing
        Me.pbFilter6.HelpNamespace = ""
        Me.pbFilter6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter6.HelpString = ""
        Me.pbFilter6.Location = New System.Drawing.Point(678, 195)
        Me.pbFilter6.Mark = False
        Me.pbFilter6.Name = "pbFilter6"
        Me.pbFilter6.Picture = Controls1.PushButton.ePicture.None
        Me.pbFilter6.ReducedEditable = False
        Me.pbFilter6.Report = Nothing
        Me.pbFilter6.ShowHelp = False
        Me.pbFilter6.Size = New System.Drawing.Size(103, 24)
        Me.pbFilter6.TabIndex = 43
        Me.pbFilter6.Text = "Filter entfernen"
        Me.pbFilter6.TextOnlyEditable = False
        Me.pbFilter6.ToolTipText = ""
        Me.pbFilter6.TransparentColor = "#D4D0C8"
        Me.pbFilter6.UserdefindPicture = Nothing
        Me.pbFilter6.UseVisualStyleBackColor = True
        Me.pbFilter6.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbFilter5
        '
        Me.pbFilter5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbFilter5.AutoEllipsis = True
        Me.pbFilter5.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbFilter5.Code = Nothing
        Me.pbFilter5.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbFilter5.Editable = False
        Me.pbFilter5.File = Nothing
        Me.pbFilter5.FileFilter = Nothing
        Me.pbFilter5.FitToGrid = False
        Me.pbFilter5.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbFilter5.FixLanguage = False
        Me.pbFilter5.HelpKeyword = Nothing
        Me.pbFilter5.HelpNamespace = ""
        Me.pbFilter5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbFilter5.HelpString = ""
        Me.pbFilter5.Location = New System.Drawing.Point(678, 168)
        Me.pbFilter5.Mark = False
        Me.pbFilter5.Name = "pbFilter5"
        Me.pbFilter5.Picture = Controls1.PushButton.ePicture.None
        Me.pbFilter5.ReducedEditable = False
        Me.pbFilter5.Report = Nothing
        Me.pbFilter5.ShowHelp = False
        Me.pbFilter5.Size = New System.Drawing.Size(103, 24)
        Me.pbFilter5.TabIndex = 37
        Me.pbFilter5.Text = "Filter entfernen"
        Me.pbFilter5.TextOnlyEditable = False
        Me.pbFilter5.ToolTipText = ""
        Me.pbFilter5.TransparentColor = "#D4D0C8"
        Me.pbFilter5.UserdefindPicture = Nothing
        Me.pbFilter5.UseVisualStyleBackColor = True
        Me.pbFilter5.Valence = Controls1.PushButton.eValence.Normal
        '
        'lbFilter5
        '
        Me.lbFilter5.AutoEllipsis = True
        Me.lbFilter5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFilter5.Editable = False
        Me.lbFilter5.FitToGrid = False
        Me.lbFilter5.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFilter5.FixLanguage = False
        Me.lbFilter5.Glass = False
        Me.lbFilter5.Heading = False
        Me.lbFilter5.HelpKeyword = Nothing
        Me.lbFilter5.HelpNamespace = Nothing
        Me.lbFilter5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFilter5.HelpString = Nothing
        Me.lbFilter5.Location = New System.Drawing.Point(279, 173)
        Me.lbFilter5.Mark = False
        Me.lbFilter5.Name = "lbFilter5"
        Me.lbFilter5.ReducedEditable = False
        Me.lbFilter5.ShowHelp = False
        Me.lbFilter5.Size = New System.Drawing.Size(45, 16)
        Me.lbFilter5.TabIndex = 34
        Me.lbFilter5.Text = "Filter"
        Me.lbFilter5.TextOnlyEditable = False
        '
        'coFilter5
        '
        Me.coFilter5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coFilter5.AutoCompleteInList = False
        Me.coFilter5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coFilter5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coFilter5.Code = Nothing
        Me.coFilter5.DropDownListAlternativeDrawMode = False
        Me.coFilter5.Editable = False
        Me.coFilter5.FitToGrid = False
        Me.coFilter5.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFilter5.FixLanguage = False
        Me.coFilter5.FormattingEnabled = True
        Me.coFilter5.HelpKeyword = Nothing
        Me.coFilter5.HelpNamespace = Nothing
        Me.coFilter5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFilter5.HelpString = Nothing
        Me.coFilter5.LanguageBox = False
        Me.coFilter5.Location = New System.Drawing.Point(331, 170)
        Me.coFilter5.Mark = False
        Me.coFilter5.Name = "coFilter5"
        Me.coFilter5.NoTextSearchPatch = True
        Me.coFilter5.OldName = ""
        Me.coFilter5.PrimaryKey = False
        Me.coFilter5.PrimaryKeyIndex = 0
        Me.coFilter5.PrimayKeyList = False
        Me.coFilter5.PrimayKeyListEmptyEntry = False
        Me.coFilter5.ReadOnly = False
        Me.coFilter5.ReducedEditable = False
        Me.coFilter5.ShowHelp = False
        Me.coFilter5.Size = New System.Drawing.Size(220, 21)
        Me.coFilter5.SqlStatement = Nothing
        Me.coFilter5.TabIndex = 35
        Me.coFilter5.TextOnlyEditable = False
        Me.coFilter5.ToolTipText = ""
        '
        'lbColums5
        '
        Me.lbColums5.AutoEllipsis = True
        Me.lbColums5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbColums5.Editable = False
        Me.lbColums5.FitToGrid = False
        Me.lbColums5.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbColums5.FixLanguage = False
        Me.lbColums5.Glass = False
        Me.lbColums5.Heading = False
        Me.lbColums5.HelpKeyword = Nothing
        Me.lbColums5.HelpNamespace = Nothing
        Me.lbColums5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbColums5.HelpString = Nothing
        Me.lbColums5.Location = New System.Drawing.Point(7, 173)
        Me.lbColums5.Mark = False
        Me.lbColums5.Name = "lbColums5"
        Me.lbColums5.ReducedEditable = False
        Me.lbColums5.ShowHelp = False
        Me.lbColums5.Size = New System.Drawing.Size(45, 16)
        Me.lbColums5.TabIndex = 32
        Me.lbColums5.Text = "Spalte"
        Me.lbColums5.TextOnlyEditable = False
        '
        'coColums5
        '
        Me.coColums5.AutoCompleteInList = True
        Me.coColums5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coColums5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coColums5.Code = Nothing
        Me.coColums5.DropDownListAlternativeDrawMode = False
        Me.coColums5.Editable = False
        Me.coColums5.FitToGrid = False
        Me.coColums5.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coColums5.FixLanguage = False
        Me.coColums5.FormattingEnabled = True
        Me.coColums5.HelpKeyword = Nothing
        Me.coColums5.HelpNamespace = Nothing
        Me.coColums5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coColums5.HelpString = Nothing
        Me.coColums5.LanguageBox = False
        Me.coColums5.Location = New System.Drawing.Point(58, 170)
        Me.coColums5.Mark = False
        Me.coColums5.Name = "coColums5"
        Me.coColums5.NoTextSearchPatch = True
        Me.coColums5.OldName = ""
        Me.coColums5.PrimaryKey = False
        Me.coColums5.PrimaryKeyIndex = 0
        Me.coColums5.PrimayKeyList = False
        Me.coColums5.PrimayKeyListEmptyEntry = False
        Me.coColums5.ReadOnly = False
        Me.coColums5.ReducedEditable = False
        Me.coColums5.ShowHelp = False
        Me.coColums5.Size = New System.Drawing.Size(206, 21)
        Me.coColums5.SqlStatement = Nothing
        Me.coColums5.TabIndex = 33
        Me.coColums5.TextOnlyEditable = False
        Me.coColums5.ToolTipText = ""
        '
        'lbFilter6
        '
        Me.lbFilter6.AutoEllipsis = True
        Me.lbFilter6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFilter6.Editable = False
        Me.lbFilter6.FitToGrid = False
        Me.lbFilter6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFilter6.FixLanguage = False
        Me.lbFilter6.Glass = False
        Me.lbFilter6.Heading = False
        Me.lbFilter6.HelpKeyword = Nothing
        Me.lbFilter6.HelpNamespace = Nothing
        Me.lbFilter6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFilter6.HelpString = Nothing
        Me.lbFilter6.Location = New System.Drawing.Point(279, 200)
        Me.lbFilter6.Mark = False
        Me.lbFilter6.Name = "lbFilter6"
        Me.lbFilter6.ReducedEditable = False
        Me.lbFilter6.ShowHelp = False
        Me.lbFilter6.Size = New System.Drawing.Size(45, 16)
        Me.lbFilter6.TabIndex = 40
        Me.lbFilter6.Text = "Filter"
        Me.lbFilter6.TextOnlyEditable = False
        '
        'coFilter6
        '
        Me.coFilter6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coFilter6.AutoCompleteInList = False
        Me.coFilter6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coFilter6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coFilter6.Code = Nothing
        Me.coFilter6.DropDownListAlternativeDrawMode = False
        Me.coFilter6.Editable = False
        Me.coFilter6.FitToGrid = False
        Me.coFilter6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFilter6.FixLanguage = False
        Me.coFilter6.FormattingEnabled = True
        Me.coFilter6.HelpKeyword = Nothing
        Me.coFilter6.HelpNamespace = Nothing
        Me.coFilter6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFilter6.HelpString = Nothing
        Me.coFilter6.LanguageBox = False
        Me.coFilter6.Location = New System.Drawing.Point(331, 197)
        Me.coFilter6.Mark = False
        Me.coFilter6.Name = "coFilter6"
        Me.coFilter6.NoTextSearchPatch = True
        Me.coFilter6.OldName = ""
        Me.coFilter6.PrimaryKey = False
        Me.coFilter6.PrimaryKeyIndex = 0
        Me.coFilter6.PrimayKeyList = False
        Me.coFilter6.PrimayKeyListEmptyEntry = False
        Me.coFilter6.ReadOnly = False
        Me.coFilter6.ReducedEditable = False
        Me.coFilter6.ShowHelp = False
        Me.coFilter6.Size = New System.Drawing.Size(220, 21)
        Me.coFilter6.SqlStatement = Nothing
        Me.coFilter6.TabIndex = 41
        Me.coFilter6.TextOnlyEditable = False
        Me.coFilter6.ToolTipText = ""
        '
        'lbColums6
        '
        Me.lbColums6.AutoEllipsis = True
        Me.lbColums6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbColums6.Editable = False
        Me.lbColums6.FitToGrid = False
        Me.lbColums6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbColums6.FixLanguage = False
        Me.lbColums6.Glass = False
        Me.lbColums6.Heading = False
        Me.lbColums6.HelpKeyword = Nothing
        Me.lbColums6.HelpNamespace = Nothing
        Me.lbColums6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbColums6.HelpString = Nothing
        Me.lbColums6.Location = New System.Drawing.Point(7, 200)
        Me.lbColums6.Mark = False
        Me.lbColums6.Name = "lbColums6"
        Me.lbColums6.ReducedEditable = False
        Me.lbColums6.ShowHelp = False
        Me.lbColums6.Size = New System.Drawing.Size(45, 16)
        Me.lbColums6.TabIndex = 38
        Me.lbColums6.Text = "Spalte"
        Me.lbColums6.TextOnlyEditable = False
        '
        'coColums6
        '
        Me.coColums6.AutoCompleteInList = True
        Me.coColums6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coColums6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coColums6.Code = Nothing
        Me.coColums6.DropDownListAlternativeDrawMode = False
        Me.coColums6.Editable = False
        Me.coColums6.FitToGrid = False
        Me.coColums6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coColums6.FixLanguage = False
        Me.coColums6.FormattingEnabled = True
        Me.coColums6.HelpKeyword = Nothing
        Me.coColums6.HelpNamespace = Nothing
        Me.coColums6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coColums6.HelpString = Nothing
        Me.coColums6.LanguageBox = False
        Me.coColums6.Location = New System.Drawing.Point(58, 197)
        Me.coColums6.Mark = False
        Me.coColums6.Name = "coColums6"
        Me.coColums6.NoTextSearchPatch = True
        Me.coColums6.OldName = ""
        Me.coColums6.PrimaryKey = False
        Me.coColums6.PrimaryKeyIndex = 0
        Me.coColums6.PrimayKeyList = False
        Me.coColums6.PrimayKeyListEmptyEntry = False
        Me.coColums6.ReadOnly = False
        Me.coColums6.ReducedEditable = False
        Me.coColums6.ShowHelp = False
        Me.coColums6.Size = New System.Drawing.Size(206, 21)
        Me.coColums6.SqlStatement = Nothing
        Me.coColums6.TabIndex = 39
        Me.coColums6.TextOnlyEditable = False
        Me.coColums6.ToolTipText = ""
        '
        'pbPrintExport
        '
        Me.pbPrintExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrintExport.AutoEllipsis = True
        Me.pbPrintExport.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbPrintExport.Code = Nothing
        Me.pbPrintExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintExport.Editable = False
        Me.pbPrintExport.File = Nothing
        Me.pbPrintExport.FileFilter = Nothing
        Me.pbPrintExport.FitToGrid = False
        Me.pbPrintExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintExport.FixLanguage = False
        Me.pbPrintExport.HelpKeyword = Nothing
        Me.pbPrintExport.HelpNamespace = ""
        Me.pbPrintExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintExport.HelpString = ""
        Me.pbPrintExport.Location = New System.Drawing.Point(136, 512)
        Me.pbPrintExport.Mark = False
        Me.pbPrintExport.Name = "pbPrintExport"
        Me.pbPrintExport.Picture = Controls1.PushButton.ePicture.None
        Me.pbPrintExport.ReducedEditable = False
        Me.pbPrintExport.Report = Nothing
        Me.pbPrintExport.ShowHelp = False
        Me.pbPrintExport.Size = New System.Drawing.Size(126, 24)
        Me.pbPrintExport.TabIndex = 47
        Me.pbPrintExport.Text = "Dateie&xport"
        Me.pbPrintExport.TextOnlyEditable = False
        Me.pbPrintExport.ToolTipText = ""
        Me.pbPrintExport.TransparentColor = "#D4D0C8"
        Me.pbPrintExport.UserdefindPicture = Nothing
        Me.pbPrintExport.UseVisualStyleBackColor = True
        Me.pbPrintExport.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbPrintExcel
        '
        Me.pbPrintExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrintExcel.AutoEllipsis = True
        Me.pbPrintExcel.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbPrintExcel.Code = Nothing
        Me.pbPrintExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPrintExcel.Editable = False
        Me.pbPrintExcel.File = Nothing
        Me.pbPrintExcel.FileFilter = Nothing
        Me.pbPrintExcel.FitToGrid = False
        Me.pbPrintExcel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintExcel.FixLanguage = False
        Me.pbPrintExcel.HelpKeyword = Nothing
        Me.pbPrintExcel.HelpNamespace = ""
        Me.pbPrintExcel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintExcel.HelpString = ""
        Me.pbPrintExcel.Location = New System.Drawing.Point(268, 512)
        Me.pbPrintExcel.Mark = False
        Me.pbPrintExcel.Name = "pbPrintExcel"
        Me.pbPrintExcel.Picture = Controls1.PushButton.ePicture.None
        Me.pbPrintExcel.ReducedEditable = False
        Me.pbPrintExcel.Report = Nothing
        Me.pbPrintExcel.ShowHelp = False
        Me.pbPrintExcel.Size = New System.Drawing.Size(126, 24)
        Me.pbPrintExcel.TabIndex = 48
        Me.pbPrintExcel.Text = "&Export Excel"
        Me.pbPrintExcel.TextOnlyEditable = False
        Me.pbPrintExcel.ToolTipText = ""
        Me.pbPrintExcel.TransparentColor = "#D4D0C8"
        Me.pbPrintExcel.UserdefindPicture = Nothing
        Me.pbPrintExcel.UseVisualStyleBackColor = True
        Me.pbPrintExcel.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbDetail
        '
        Me.pbDetail.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbDetail.AutoEllipsis = True
        Me.pbDetail.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbDetail.Code = Nothing
        Me.pbDetail.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDetail.Editable = False
        Me.pbDetail.File = Nothing
        Me.pbDetail.FileFilter = Nothing
        Me.pbDetail.FitToGrid = False
        Me.pbDetail.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDetail.FixLanguage = False
        Me.pbDetail.HelpKeyword = Nothing
        Me.pbDetail.HelpNamespace = ""
        Me.pbDetail.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDetail.HelpString = ""
        Me.pbDetail.Location = New System.Drawing.Point(400, 512)
        Me.pbDetail.Mark = False
        Me.pbDetail.Name = "pbDetail"
        Me.pbDetail.Picture = Controls1.PushButton.ePicture.None
        Me.pbDetail.ReducedEditable = False
        Me.pbDetail.Report = Nothing
        Me.pbDetail.ShowHelp = False
        Me.pbDetail.Size = New System.Drawing.Size(126, 24)
        Me.pbDetail.TabIndex = 49
        Me.pbDetail.Text = "&Detailanzeige"
        Me.pbDetail.TextOnlyEditable = False
        Me.pbDetail.ToolTipText = ""
        Me.pbDetail.TransparentColor = "#D4D0C8"
        Me.pbDetail.UserdefindPicture = Nothing
        Me.pbDetail.UseVisualStyleBackColor = True
        Me.pbDetail.Valence = Controls1.PushButton.eValence.Normal
        Me.pbDetail.Visible = False
        '
        'lbListTyp
        '
        Me.lbListTyp.AutoEllipsis = True
        Me.lbListTyp.AutoSize = True
        Me.lbListTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbListTyp.Editable = False
        Me.lbListTyp.FitToGrid = False
        Me.lbListTyp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbListTyp.FixLanguage = False
        Me.lbListTyp.Glass = False
        Me.lbListTyp.Heading = False
        Me.lbListTyp.HelpKeyword = Nothing
        Me.lbListTyp.HelpNamespace = Nothing
        Me.lbListTyp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbListTyp.HelpString = Nothing
        Me.lbListTyp.Location = New System.Drawing.Point(565, 39)
        Me.lbListTyp.Mark = False
        Me.lbListTyp.Name = "lbListTyp"
        Me.lbListTyp.ReducedEditable = False
        Me.lbListTyp.ShowHelp = False
        Me.lbListTyp.Size = New System.Drawing.Size(38, 13)
        Me.lbListTyp.TabIndex = 6
        Me.lbListTyp.Text = "Datum"
        Me.lbListTyp.TextOnlyEditable = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuReport, Me.mnuReportOptions})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 51
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 20)
        Me.mnuFile.Text = "&Datei"
        '
        'mnuClose
        '
        Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        Me.mnuClose.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(162, 22)
        Me.mnuClose.Text = "&Beenden"
        '
        'mnuReport
        '
        Me.mnuReport.Name = "mnuReport"
        Me.mnuReport.Size = New System.Drawing.Size(100, 20)
        Me.mnuReport.Text = "Eigene Berichte"
        '
        'mnuReportOptions
        '
        Me.mnuReportOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReportOptionsSave, Me.mnuReportOptionsDelete})
        Me.mnuReportOptions.Name = "mnuReportOptions"
        Me.mnuReportOptions.Size = New System.Drawing.Size(154, 20)
        Me.mnuReportOptions.Text = "Eigene Berichte verwalten"
        '
        'mnuReportOptionsSave
        '
        Me.mnuReportOptionsSave.Name = "mnuReportOptionsSave"
        Me.mnuReportOptionsSave.Size = New System.Drawing.Size(165, 22)
        Me.mnuReportOptionsSave.Text = "Bericht &speichern"
        '
        'mnuReportOptionsDelete
        '
        Me.mnuReportOptionsDelete.Name = "mnuReportOptionsDelete"
        Me.mnuReportOptionsDelete.Size = New System.Drawing.Size(165, 22)
        Me.mnuReportOptionsDelete.Text = "Bericht &löschen"
        '
        'WadReportsLists
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.lbListTyp)
        Me.Controls.Add(Me.pbDetail)
        Me.Controls.Add(Me.pbPrintExcel)
        Me.Controls.Add(Me.pbPrintExport)
        Me.Controls.Add(Me.cbExact6)
        Me.Controls.Add(Me.cbExact5)
        Me.Controls.Add(Me.pbFilter6)
        Me.Controls.Add(Me.pbFilter5)
        Me.Controls.Add(Me.lbFilter5)
        Me.Controls.Add(Me.coFilter5)
        Me.Controls.Add(Me.lbColums5)
        Me.Controls.Add(Me.coColums5)
        Me.Controls.Add(Me.lbFilter6)
        Me.Controls.Add(Me.coFilter6)
        Me.Controls.Add(Me.lbColums6)
        Me.Controls.Add(Me.coColums6)
        Me.Controls.Add(Me.cbExact4)
        Me.Controls.Add(Me.cbExact3)
        Me.Controls.Add(Me.cbExact2)
        Me.Controls.Add(Me.cbExact1)
        Me.Controls.Add(Me.pbFilter4)
        Me.Controls.Add(Me.pbFilter3)
        Me.Controls.Add(Me.pbFilter2)
        Me.Controls.Add(Me.lbFilter1)
        Me.Controls.Add(Me.coFilter1)
        Me.Controls.Add(Me.lbColums1)
        Me.Controls.Add(Me.coColums1)
        Me.Controls.Add(Me.lbFilter3)
        Me.Controls.Add(Me.coFilter3)
        Me.Controls.Add(Me.lbColums3)
        Me.Controls.Add(Me.coColums3)
        Me.Controls.Add(Me.lbFilter4)
        Me.Controls.Add(Me.coFilter4)
        Me.Controls.Add(Me.lbColums4)
        Me.Controls.Add(Me.coColums4)
        Me.Controls.Add(Me.lbFilter2)
        Me.Controls.Add(Me.coFilter2)
        Me.Controls.Add(Me.lbColums2)
        Me.Controls.Add(Me.coColums2)
        Me.Controls.Add(Me.lbListsFrom)
        Me.Controls.Add(Me.lbListsTo)
        Me.Controls.Add(Me.dtpListsTo)
        Me.Controls.Add(Me.dtpListsFrom)
        Me.Controls.Add(Me.lbLists)
        Me.Controls.Add(Me.coLists)
        Me.Controls.Add(Me.pbFilter1)
        Me.Controls.Add(Me.pbRefresh)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.tblData)
        Me.Controls.Add(Me.pbPrintDocument)
        Me.Controls.Add(Me.pbCancel)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(763, 400)
        Me.Name = "WadReportsLists"
        Me.Text = "Berichte und Listen"
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
