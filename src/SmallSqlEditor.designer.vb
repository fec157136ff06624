Partial Class SmallSqlEditor
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SmallSqlEditor))
        Me.oStatusStrip = New System.Windows.Forms.StatusStrip
        Me.lbConnect = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbReadOnly = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbTimer = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbRows = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.mnuMenu = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewScript = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuLoadScript = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveScript = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConnection = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAllColumns = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAutomaticColumnW = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAutomaticColumnH = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSystemTables = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuTransaction = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuDatabaseVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuConnectionString = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSql = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDatabaseMain = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDatabase = New System.Windows.Forms.ToolStripComboBox
        Me.mnuBrecketMain = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBrecket = New System.Windows.Forms.ToolStripComboBox
        Me.mnuDelimiterMain = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelimiter = New System.Windows.Forms.ToolStripComboBox
        Me.mnuColumnDelimiterMain = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuColumnDelimiter = New System.Windows.Forms.ToolStripComboBox
        Me.mnuNewLineReplacementMain = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuNewLineReplacement = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSortColumn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuColumsNewLine = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExpandColumn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuExpandColumn2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTablename = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuColumname = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTablename2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSingleQuote = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDoubleQuote = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSqlCommands = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTruncate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTruncate2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpdate2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelect = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectConvert = New System.Windows.Forms.ToolStripMenuItem
        Me.scMain = New System.Windows.Forms.SplitContainer
        Me.tlpPanelLeft = New System.Windows.Forms.TableLayoutPanel
        Me.dfEditor = New System.Windows.Forms.RichTextBox
        Me.mnuContextEditor = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuZoomIn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomOut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomOriginal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsertText = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDeleteText = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelectAllText = New System.Windows.Forms.ToolStripMenuItem
        Me.tlpPanelRight = New System.Windows.Forms.TableLayoutPanel
        Me.panPanelRight = New System.Windows.Forms.Panel
        Me.pbNew = New Controls1.PushButton
        Me.lbColumns = New Controls1.Label
        Me.pbSend = New Controls1.PushButton
        Me.coColumns = New Controls1.ComboBox
        Me.pbScript = New Controls1.PushButton
        Me.panPanelLeft = New System.Windows.Forms.Panel
        Me.pbRefresh = New Controls1.PushButton
        Me.pbRed = New Controls1.PushButton
        Me.lbTables = New Controls1.Label
        Me.coTables = New Controls1.ComboBox
        Me.tblEditor = New System.Windows.Forms.DataGridView
        Me.mnuContextTable = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSaveTable = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCopyCellValue = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSearchNext = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ofdDialog = New System.Windows.Forms.OpenFileDialog
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.tscContainerMain = New System.Windows.Forms.ToolStripContainer
        Me.dfSearch = New Controls1.DataField
        Me.pbSearchNext = New Controls1.PushButton
        Me.pbSearch = New Controls1.PushButton
        Me.oStatusStrip.SuspendLayout()
        Me.mnuMenu.SuspendLayout()
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        Me.tlpPanelLeft.SuspendLayout()
        Me.mnuContextEditor.SuspendLayout()
        Me.tlpPanelRight.SuspendLayout()
        Me.panPanelRight.SuspendLayout()
        Me.panPanelLeft.SuspendLayout()
        CType(Me.tblEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuContextTable.SuspendLayout()
        Me.tscContainerMain.ContentPanel.SuspendLayout()
        Me.tscContainerMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'oStatusStrip
        '
        Me.oStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbConnect, Me.lbReadOnly, Me.lbTimer, Me.lbRows, Me.lbStatus})
        Me.oStatusStrip.Location = New System.Drawing.Point(0, 536)
        Me.oStatusStrip.Name = "oStatusStrip"
        Me.oStatusStrip.Size = New System.Drawing.Size(784, 25)
        Me.oStatusStrip.TabIndex = 5
        Me.oStatusStrip.Text = "StatusStrip1"
        '
        'lbConnect
        '
        Me.lbConnect.Name = "lbConnect"
        Me.lbConnect.Size = New System.Drawing.Size(0, 20)
        '
        'lbReadOnly
        '
        Me.lbReadOnly.Name = "lbReadOnly"
        Me.lbReadOnly.Size = New System.Drawing.Size(0, 20)
        '
        'lbTimer
        '
        Me.lbTimer.Name = "lbTimer"
        Me.lbTimer.Size = New System.Drawing.Size(33, 20)
        Me.lbTimer.Text = "0 sec"
        '
        'lbRows
        '
        Me.lbRows.Name = "lbRows"
        Me.lbRows.Size = New System.Drawing.Size(48, 20)
        Me.lbRows.Text = "0 Zeilen"
        '
        'lbStatus
        '
        Me.lbStatus.AutoSize = False
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(714, 20)
        Me.lbStatus.Spring = True
        Me.lbStatus.Text = "Fehler: "
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbStatus.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'mnuMenu
        '
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuConnection, Me.mnuOptions, Me.mnuSql, Me.mnuSqlCommands})
        Me.mnuMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(784, 24)
        Me.mnuMenu.TabIndex = 0
        Me.mnuMenu.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewScript, Me.mnuLoadScript, Me.mnuSaveScript, Me.mnuSeparator1, Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(46, 20)
        Me.mnuFile.Text = "&Datei"
        '
        'mnuNewScript
        '
        Me.mnuNewScript.Image = CType(resources.GetObject("mnuNewScript.Image"), System.Drawing.Image)
        Me.mnuNewScript.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuNewScript.Name = "mnuNewScript"
        Me.mnuNewScript.Size = New System.Drawing.Size(162, 22)
        Me.mnuNewScript.Text = "Neues Script"
        '
        'mnuLoadScript
        '
        Me.mnuLoadScript.Image = CType(resources.GetObject("mnuLoadScript.Image"), System.Drawing.Image)
        Me.mnuLoadScript.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuLoadScript.Name = "mnuLoadScript"
        Me.mnuLoadScript.Size = New System.Drawing.Size(162, 22)
        Me.mnuLoadScript.Text = "Script laden"
        '
        'mnuSaveScript
        '
        Me.mnuSaveScript.Image = CType(resources.GetObject("mnuSaveScript.Image"), System.Drawing.Image)
        Me.mnuSaveScript.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuSaveScript.Name = "mnuSaveScript"
        Me.mnuSaveScript.Size = New System.Drawing.Size(162, 22)
        Me.mnuSaveScript.Text = "Script speichern"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        Me.mnuSeparator1.Size = New System.Drawing.Size(159, 6)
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
        'mnuConnection
        '
        Me.mnuConnection.Name = "mnuConnection"
        Me.mnuConnection.Size = New System.Drawing.Size(80, 20)
        Me.mnuConnection.Text = "&Verbindung"
        '
        'mnuOptions
        '
        Me.mnuOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAllColumns, Me.mnuAutomaticColumnW, Me.mnuAutomaticColumnH, Me.mnuSystemTables, Me.mnuSeparator2, Me.mnuTransaction, Me.mnuSeparator3, Me.mnuDatabaseVersion, Me.mnuConnectionString, Me.mnuSeparator4, Me.mnuEdit})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(69, 20)
        Me.mnuOptions.Text = "&Optionen"
        '
        'mnuAllColumns
        '
        Me.mnuAllColumns.CheckOnClick = True
        Me.mnuAllColumns.Name = "mnuAllColumns"
        Me.mnuAllColumns.Size = New System.Drawing.Size(265, 22)
        Me.mnuAllColumns.Text = "Alle Spalten anzeigen"
        '
        'mnuAutomaticColumnW
        '
        Me.mnuAutomaticColumnW.Checked = True
        Me.mnuAutomaticColumnW.CheckOnClick = True
        Me.mnuAutomaticColumnW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuAutomaticColumnW.Name = "mnuAutomaticColumnW"
        Me.mnuAutomaticColumnW.Size = New System.Drawing.Size(265, 22)
        Me.mnuAutomaticColumnW.Text = "Automatische Zeilenbreite"
        '
        'mnuAutomaticColumnH
        '
        Me.mnuAutomaticColumnH.Checked = True
        Me.mnuAutomaticColumnH.CheckOnClick = True
        Me.mnuAutomaticColumnH.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuAutomaticColumnH.Name = "mnuAutomaticColumnH"
        Me.mnuAutomaticColumnH.Size = New System.Drawing.Size(265, 22)
        Me.mnuAutomaticColumnH.Text = "Automatische Zeilenhöhe"
        '
        'mnuSystemTables
        '
        Me.mnuSystemTables.CheckOnClick = True
        Me.mnuSystemTables.Name = "mnuSystemTables"
        Me.mnuSystemTables.Size = New System.Drawing.Size(265, 22)
        Me.mnuSystemTables.Text = "Systemtabellen anzeigen"
        Me.mnuSystemTables.ToolTipText = "Systemtabellen/weitere Datenbankschemas anzeigen"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(262, 6)
        '
        'mnuTransaction
        '
        Me.mnuTransaction.Checked = True
        Me.mnuTransaction.CheckOnClick = True
        Me.mnuTransaction.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuTransaction.Name = "mnuTransaction"
        Me.mnuTransaction.Size = New System.Drawing.Size(265, 22)
        Me.mnuTransaction.Text = "Script als eine Transaktion ausführen"
        '
        'mnuSeparator3
        '
        Me.mnuSeparator3.Name = "mnuSeparator3"
        Me.mnuSeparator3.Size = New System.Drawing.Size(262, 6)
        '
        'mnuDatabaseVersion
        '
        Me.mnuDatabaseVersion.Name = "mnuDatabaseVersion"
        Me.mnuDatabaseVersion.Size = New System.Drawing.Size(265, 22)
        Me.mnuDatabaseVersion.Text = "Datenbankversion anzeigen"
        '
        'mnuConnectionString
        '
        Me.mnuConnectionString.Name = "mnuConnectionString"
        Me.mnuConnectionString.Size = New System.Drawing.Size(265, 22)
        Me.mnuConnectionString.Text = "Connection String anzeigen"
        '
        'mnuSeparator4
        '
        Me.mnuSeparator4.Name = "mnuSeparator4"
        Me.mnuSeparator4.Size = New System.Drawing.Size(262, 6)
        '
        'mnuEdit
        '
        Me.mnuEdit.CheckOnClick = True
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(265, 22)
        Me.mnuEdit.Text = "Daten bearbeiten"
        Me.mnuEdit.ToolTipText = "Experimentell"
        '
        'mnuSql
        '
        Me.mnuSql.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatabaseMain, Me.mnuBrecketMain, Me.mnuDelimiterMain, Me.mnuColumnDelimiterMain, Me.mnuNewLineReplacementMain, Me.ToolStripSeparator1, Me.mnuSortColumn, Me.mnuColumsNewLine, Me.mnuSeparator5, Me.mnuExpandColumn, Me.mnuExpandColumn2, Me.mnuTablename, Me.mnuColumname, Me.mnuTablename2, Me.mnuSeparator6, Me.mnuSingleQuote, Me.mnuDoubleQuote})
        Me.mnuSql.Name = "mnuSql"
        Me.mnuSql.Size = New System.Drawing.Size(40, 20)
        Me.mnuSql.Text = "&SQL"
        '
        'mnuDatabaseMain
        '
        Me.mnuDatabaseMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDatabase})
        Me.mnuDatabaseMain.Name = "mnuDatabaseMain"
        Me.mnuDatabaseMain.Size = New System.Drawing.Size(250, 22)
        Me.mnuDatabaseMain.Text = "SQL Syntax"
        '
        'mnuDatabase
        '
        Me.mnuDatabase.AutoCompleteCustomSource.AddRange(New String() {"SQL Server", "SQL Server ab 2005", "ORACLE", "PostgreSQL", "MySQL"})
        Me.mnuDatabase.AutoSize = False
        Me.mnuDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnuDatabase.Items.AddRange(New Object() {"SQL Server", "PostgreSQL", "MySQL", "Oracle", "Access", "SQLite", "Sonstige"})
        Me.mnuDatabase.MaxDropDownItems = 10
        Me.mnuDatabase.Name = "mnuDatabase"
        Me.mnuDatabase.Size = New System.Drawing.Size(200, 23)
        '
        'mnuBrecketMain
        '
        Me.mnuBrecketMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBrecket})
        Me.mnuBrecketMain.Name = "mnuBrecketMain"
        Me.mnuBrecketMain.Size = New System.Drawing.Size(250, 22)
        Me.mnuBrecketMain.Text = "Klammerung"
        '
        'mnuBrecket
        '
        Me.mnuBrecket.AutoCompleteCustomSource.AddRange(New String() {"", """""", "[]", "``"})
        Me.mnuBrecket.AutoSize = False
        Me.mnuBrecket.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnuBrecket.MaxDropDownItems = 10
        Me.mnuBrecket.Name = "mnuBrecket"
        Me.mnuBrecket.Size = New System.Drawing.Size(200, 23)
        '
        'mnuDelimiterMain
        '
        Me.mnuDelimiterMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelimiter})
        Me.mnuDelimiterMain.Name = "mnuDelimiterMain"
        Me.mnuDelimiterMain.Size = New System.Drawing.Size(250, 22)
        Me.mnuDelimiterMain.Text = "CSV Spaltentrennzeichen"
        '
        'mnuDelimiter
        '
        Me.mnuDelimiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnuDelimiter.MaxDropDownItems = 10
        Me.mnuDelimiter.Name = "mnuDelimiter"
        Me.mnuDelimiter.Size = New System.Drawing.Size(121, 23)
        '
        'mnuColumnDelimiterMain
        '
        Me.mnuColumnDelimiterMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuColumnDelimiter})
        Me.mnuColumnDelimiterMain.Name = "mnuColumnDelimiterMain"
        Me.mnuColumnDelimiterMain.Size = New System.Drawing.Size(250, 22)
        Me.mnuColumnDelimiterMain.Text = "CSV Zeilentrennzeichen"
        '
        'mnuColumnDelimiter
        '
        Me.mnuColumnDelimiter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnuColumnDelimiter.MaxDropDownItems = 10
        Me.mnuColumnDelimiter.Name = "mnuColumnDelimiter"
        Me.mnuColumnDelimiter.Size = New System.Drawing.Size(121, 23)
        '
        'mnuNewLineReplacementMain
        '
        Me.mnuNewLineReplacementMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewLineReplacement})
        Me.mnuNewLineReplacementMain.Name = "mnuNewLineReplacementMain"
        Me.mnuNewLineReplacementMain.Size = New System.Drawing.Size(250, 22)
        Me.mnuNewLineReplacementMain.Text = "CSV Textersetzer für neue Zeile"
        '
        'mnuNewLineReplacement
        '
        Me.mnuNewLineReplacement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.mnuNewLineReplacement.MaxDropDownItems = 10
        Me.mnuNewLineReplacement.Name = "mnuNewLineReplacement"
        Me.mnuNewLineReplacement.Size = New System.Drawing.Size(121, 23)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(247, 6)
        '
        'mnuSortColumn
        '
        Me.mnuSortColumn.CheckOnClick = True
        Me.mnuSortColumn.Name = "mnuSortColumn"
        Me.mnuSortColumn.Size = New System.Drawing.Size(250, 22)
        Me.mnuSortColumn.Text = "Spalten aufsteigend sortieren"
        '
        'mnuColumsNewLine
        '
        Me.mnuColumsNewLine.Checked = True
        Me.mnuColumsNewLine.CheckOnClick = True
        Me.mnuColumsNewLine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuColumsNewLine.Name = "mnuColumsNewLine"
        Me.mnuColumsNewLine.Size = New System.Drawing.Size(250, 22)
        Me.mnuColumsNewLine.Text = "Spalten untereinander"
        '
        'mnuSeparator5
        '
        Me.mnuSeparator5.Name = "mnuSeparator5"
        Me.mnuSeparator5.Size = New System.Drawing.Size(247, 6)
        '
        'mnuExpandColumn
        '
        Me.mnuExpandColumn.Name = "mnuExpandColumn"
        Me.mnuExpandColumn.Size = New System.Drawing.Size(250, 22)
        Me.mnuExpandColumn.Text = "* -> Spaltennamen"
        '
        'mnuExpandColumn2
        '
        Me.mnuExpandColumn2.Name = "mnuExpandColumn2"
        Me.mnuExpandColumn2.Size = New System.Drawing.Size(250, 22)
        Me.mnuExpandColumn2.Text = "* -> Tabellennamen.Spaltenname"
        '
        'mnuTablename
        '
        Me.mnuTablename.Name = "mnuTablename"
        Me.mnuTablename.Size = New System.Drawing.Size(250, 22)
        Me.mnuTablename.Text = "Tabellenname vor Spaltenname"
        '
        'mnuColumname
        '
        Me.mnuColumname.Name = "mnuColumname"
        Me.mnuColumname.Size = New System.Drawing.Size(250, 22)
        Me.mnuColumname.Text = "Spaltenname Klammern"
        '
        'mnuTablename2
        '
        Me.mnuTablename2.Name = "mnuTablename2"
        Me.mnuTablename2.Size = New System.Drawing.Size(250, 22)
        Me.mnuTablename2.Text = "Tabellenname Klammern"
        '
        'mnuSeparator6
        '
        Me.mnuSeparator6.Name = "mnuSeparator6"
        Me.mnuSeparator6.Size = New System.Drawing.Size(247, 6)
        '
        'mnuSingleQuote
        '
        Me.mnuSingleQuote.Name = "mnuSingleQuote"
        Me.mnuSingleQuote.Size = New System.Drawing.Size(250, 22)
        Me.mnuSingleQuote.Text = """ -> '"
        '
        'mnuDoubleQuote
        '
        Me.mnuDoubleQuote.Name = "mnuDoubleQuote"
        Me.mnuDoubleQuote.Size = New System.Drawing.Size(250, 22)
        Me.mnuDoubleQuote.Text = "' -> """
        '
        'mnuSqlCommands
        '
        Me.mnuSqlCommands.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTruncate, Me.mnuTruncate2, Me.mnuDelete, Me.mnuSeparator7, Me.mnuInsert, Me.mnuUpdate2, Me.mnuUpdate, Me.mnuSeparator8, Me.mnuSelectAll, Me.mnuSelect, Me.mnuSelectConvert})
        Me.mnuSqlCommands.Name = "mnuSqlCommands"
        Me.mnuSqlCommands.Size = New System.Drawing.Size(58, 20)
        Me.mnuSqlCommands.Text = "&Befehle"
        '
        'mnuTruncate
        '
        Me.mnuTruncate.Name = "mnuTruncate"
        Me.mnuTruncate.Size = New System.Drawing.Size(171, 22)
        Me.mnuTruncate.Text = "Truncate"
        '
        'mnuTruncate2
        '
        Me.mnuTruncate2.Name = "mnuTruncate2"
        Me.mnuTruncate2.Size = New System.Drawing.Size(171, 22)
        Me.mnuTruncate2.Text = "Truncate (Alle)"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(171, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'mnuSeparator7
        '
        Me.mnuSeparator7.Name = "mnuSeparator7"
        Me.mnuSeparator7.Size = New System.Drawing.Size(168, 6)
        '
        'mnuInsert
        '
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.Size = New System.Drawing.Size(171, 22)
        Me.mnuInsert.Text = "Insert"
        '
        'mnuUpdate2
        '
        Me.mnuUpdate2.Name = "mnuUpdate2"
        Me.mnuUpdate2.Size = New System.Drawing.Size(171, 22)
        Me.mnuUpdate2.Text = "Update"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(171, 22)
        Me.mnuUpdate.Text = "Update  (Auswahl)"
        '
        'mnuSeparator8
        '
        Me.mnuSeparator8.Name = "mnuSeparator8"
        Me.mnuSeparator8.Size = New System.Drawing.Size(168, 6)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.Size = New System.Drawing.Size(171, 22)
        Me.mnuSelectAll.Text = "Select *"
        '
        'mnuSelect
        '
        Me.mnuSelect.Name = "mnuSelect"
        Me.mnuSelect.Size = New System.Drawing.Size(171, 22)
        Me.mnuSelect.Text = "Select"
        '
        'mnuSelectConvert
        '
        Me.mnuSelectConvert.Name = "mnuSelectConvert"
        Me.mnuSelectConvert.Size = New System.Drawing.Size(171, 22)
        Me.mnuSelectConvert.Text = "Select (Cast)"
        '
        'scMain
        '
        Me.scMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.scMain.Location = New System.Drawing.Point(0, 0)
        Me.scMain.Name = "scMain"
        Me.scMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.tlpPanelLeft)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.tblEditor)
        Me.scMain.Size = New System.Drawing.Size(784, 487)
        Me.scMain.SplitterDistance = 316
        Me.scMain.TabIndex = 10
        '
        'tlpPanelLeft
        '
        Me.tlpPanelLeft.ColumnCount = 1
        Me.tlpPanelLeft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPanelLeft.Controls.Add(Me.dfEditor, 0, 1)
        Me.tlpPanelLeft.Controls.Add(Me.tlpPanelRight, 0, 0)
        Me.tlpPanelLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPanelLeft.Location = New System.Drawing.Point(0, 0)
        Me.tlpPanelLeft.Name = "tlpPanelLeft"
        Me.tlpPanelLeft.RowCount = 2
        Me.tlpPanelLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.tlpPanelLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 302.0!))
        Me.tlpPanelLeft.Size = New System.Drawing.Size(784, 316)
        Me.tlpPanelLeft.TabIndex = 0
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.ContextMenuStrip = Me.mnuContextEditor
        Me.dfEditor.EnableAutoDragDrop = True
        Me.dfEditor.Location = New System.Drawing.Point(3, 40)
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.Size = New System.Drawing.Size(778, 296)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        '
        'mnuContextEditor
        '
        Me.mnuContextEditor.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZoomIn, Me.mnuZoomOut, Me.mnuZoomOriginal, Me.mnuSeparator9, Me.mnuUndo, Me.mnuRedo, Me.mnuSeparator10, Me.mnuCut, Me.mnuCopy, Me.mnuInsertText, Me.mnuDeleteText, Me.mnuSeparator11, Me.mnuSelectAllText})
        Me.mnuContextEditor.Name = "ContextMenuStrip1"
        Me.mnuContextEditor.Size = New System.Drawing.Size(201, 242)
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Image = CType(resources.GetObject("mnuZoomIn.Image"), System.Drawing.Image)
        Me.mnuZoomIn.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuZoomIn.Name = "mnuZoomIn"
        Me.mnuZoomIn.ShortcutKeyDisplayString = "Strg++"
        Me.mnuZoomIn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemplus), System.Windows.Forms.Keys)
        Me.mnuZoomIn.Size = New System.Drawing.Size(200, 22)
        Me.mnuZoomIn.Text = "Vergrößern"
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Image = CType(resources.GetObject("mnuZoomOut.Image"), System.Drawing.Image)
        Me.mnuZoomOut.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuZoomOut.Name = "mnuZoomOut"
        Me.mnuZoomOut.ShortcutKeyDisplayString = "Strg+-"
        Me.mnuZoomOut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemMinus), System.Windows.Forms.Keys)
        Me.mnuZoomOut.Size = New System.Drawing.Size(200, 22)
        Me.mnuZoomOut.Text = "Verkleinern"
        '
        'mnuZoomOriginal
        '
        Me.mnuZoomOriginal.Image = CType(resources.GetObject("mnuZoomOriginal.Image"), System.Drawing.Image)
        Me.mnuZoomOriginal.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuZoomOriginal.Name = "mnuZoomOriginal"
        Me.mnuZoomOriginal.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuZoomOriginal.Size = New System.Drawing.Size(200, 22)
        Me.mnuZoomOriginal.Text = "Originalgröße"
        '
        'mnuSeparator9
        '
        Me.mnuSeparator9.Name = "mnuSeparator9"
        Me.mnuSeparator9.Size = New System.Drawing.Size(197, 6)
        '
        'mnuUndo
        '
        Me.mnuUndo.Image = CType(resources.GetObject("mnuUndo.Image"), System.Drawing.Image)
        Me.mnuUndo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(200, 22)
        Me.mnuUndo.Text = "Rückgängig"
        '
        'mnuRedo
        '
        Me.mnuRedo.Image = CType(resources.GetObject("mnuRedo.Image"), System.Drawing.Image)
        Me.mnuRedo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuRedo.Size = New System.Drawing.Size(200, 22)
        Me.mnuRedo.Text = "Wiederholen"
        '
        'mnuSeparator10
        '
        Me.mnuSeparator10.Name = "mnuSeparator10"
        Me.mnuSeparator10.Size = New System.Drawing.Size(197, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut.Size = New System.Drawing.Size(200, 22)
        Me.mnuCut.Text = "Ausschneiden"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(200, 22)
        Me.mnuCopy.Text = "Kopieren"
        '
        'mnuInsertText
        '
        Me.mnuInsertText.Image = CType(resources.GetObject("mnuInsertText.Image"), System.Drawing.Image)
        Me.mnuInsertText.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuInsertText.Name = "mnuInsertText"
        Me.mnuInsertText.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuInsertText.Size = New System.Drawing.Size(200, 22)
        Me.mnuInsertText.Text = "Einfügen"
        '
        'mnuDeleteText
        '
        Me.mnuDeleteText.Image = CType(resources.GetObject("mnuDeleteText.Image"), System.Drawing.Image)
        Me.mnuDeleteText.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuDeleteText.Name = "mnuDeleteText"
        Me.mnuDeleteText.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuDeleteText.Size = New System.Drawing.Size(200, 22)
        Me.mnuDeleteText.Text = "Löschen"
        '
        'mnuSeparator11
        '
        Me.mnuSeparator11.Name = "mnuSeparator11"
        Me.mnuSeparator11.Size = New System.Drawing.Size(197, 6)
        '
        'mnuSelectAllText
        '
        Me.mnuSelectAllText.Image = CType(resources.GetObject("mnuSelectAllText.Image"), System.Drawing.Image)
        Me.mnuSelectAllText.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSelectAllText.Name = "mnuSelectAllText"
        Me.mnuSelectAllText.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAllText.Size = New System.Drawing.Size(200, 22)
        Me.mnuSelectAllText.Text = "Alles markieren "
        '
        'tlpPanelRight
        '
        Me.tlpPanelRight.ColumnCount = 2
        Me.tlpPanelRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPanelRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPanelRight.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPanelRight.Controls.Add(Me.panPanelRight, 1, 0)
        Me.tlpPanelRight.Controls.Add(Me.panPanelLeft, 0, 0)
        Me.tlpPanelRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPanelRight.Location = New System.Drawing.Point(3, 3)
        Me.tlpPanelRight.Name = "tlpPanelRight"
        Me.tlpPanelRight.RowCount = 1
        Me.tlpPanelRight.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPanelRight.Size = New System.Drawing.Size(778, 31)
        Me.tlpPanelRight.TabIndex = 1
        '
        'panPanelRight
        '
        Me.panPanelRight.Controls.Add(Me.pbNew)
        Me.panPanelRight.Controls.Add(Me.lbColumns)
        Me.panPanelRight.Controls.Add(Me.pbSend)
        Me.panPanelRight.Controls.Add(Me.coColumns)
        Me.panPanelRight.Controls.Add(Me.pbScript)
        Me.panPanelRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panPanelRight.Location = New System.Drawing.Point(392, 3)
        Me.panPanelRight.Name = "panPanelRight"
        Me.panPanelRight.Size = New System.Drawing.Size(383, 25)
        Me.panPanelRight.TabIndex = 0
        '
        'pbNew
        '
        Me.pbNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbNew.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbNew.Code = Nothing
        Me.pbNew.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.pbNew.Location = New System.Drawing.Point(295, 0)
        Me.pbNew.Mark = False
        Me.pbNew.Name = "pbNew"
        Me.pbNew.Picture = Controls1.PushButton.ePicture.Datei
        Me.pbNew.ReducedEditable = False
        Me.pbNew.Report = Nothing
        Me.pbNew.ShowHelp = False
        Me.pbNew.Size = New System.Drawing.Size(24, 24)
        Me.pbNew.TabIndex = 2
        Me.pbNew.TextOnlyEditable = False
        Me.pbNew.ToolTipText = "Scriptfenster leeren"
        Me.pbNew.TransparentColor = "#D4D0C8"
        Me.pbNew.UserdefindPicture = Nothing
        Me.pbNew.UseVisualStyleBackColor = True
        Me.pbNew.Valence = 0
        '
        'lbColumns
        '
        Me.lbColumns.AutoSize = True
        Me.lbColumns.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbColumns.Editable = False
        Me.lbColumns.FitToGrid = False
        Me.lbColumns.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbColumns.FixLanguage = False
        Me.lbColumns.Glass = False
        Me.lbColumns.Heading = False
        Me.lbColumns.HelpKeyword = Nothing
        Me.lbColumns.HelpNamespace = Nothing
        Me.lbColumns.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbColumns.HelpString = Nothing
        Me.lbColumns.Location = New System.Drawing.Point(5, 5)
        Me.lbColumns.Mark = False
        Me.lbColumns.Name = "lbColumns"
        Me.lbColumns.ReducedEditable = False
        Me.lbColumns.ShowHelp = False
        Me.lbColumns.Size = New System.Drawing.Size(43, 13)
        Me.lbColumns.TabIndex = 0
        Me.lbColumns.Text = "Spalten"
        Me.lbColumns.TextOnlyEditable = False
        '
        'pbSend
        '
        Me.pbSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSend.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbSend.Code = Nothing
        Me.pbSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSend.Editable = False
        Me.pbSend.File = Nothing
        Me.pbSend.FileFilter = Nothing
        Me.pbSend.FitToGrid = False
        Me.pbSend.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSend.FixLanguage = False
        Me.pbSend.HelpKeyword = Nothing
        Me.pbSend.HelpNamespace = Nothing
        Me.pbSend.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSend.HelpString = Nothing
        Me.pbSend.Image = CType(resources.GetObject("pbSend.Image"), System.Drawing.Image)
        Me.pbSend.Location = New System.Drawing.Point(353, 0)
        Me.pbSend.Mark = False
        Me.pbSend.Name = "pbSend"
        Me.pbSend.Picture = Controls1.PushButton.ePicture.Senden
        Me.pbSend.ReducedEditable = False
        Me.pbSend.Report = Nothing
        Me.pbSend.ShowHelp = False
        Me.pbSend.Size = New System.Drawing.Size(24, 24)
        Me.pbSend.TabIndex = 13
        Me.pbSend.TextOnlyEditable = False
        Me.pbSend.ToolTipText = "SQL Befehl ausführen"
        Me.pbSend.TransparentColor = "#D4D0C8"
        Me.pbSend.UserdefindPicture = Nothing
        Me.pbSend.UseVisualStyleBackColor = True
        Me.pbSend.Valence = 0
        '
        'coColumns
        '
        Me.coColumns.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coColumns.AutoCompleteCustomSource.AddRange(New String() {"", ""})
        Me.coColumns.AutoCompleteInList = False
        Me.coColumns.BackColor = System.Drawing.SystemColors.Window
        Me.coColumns.Code = Nothing
        Me.coColumns.DropDownListAlternativeDrawMode = False
        Me.coColumns.Editable = False
        Me.coColumns.Enabled = False
        Me.coColumns.FitToGrid = False
        Me.coColumns.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coColumns.FixLanguage = False
        Me.coColumns.FormattingEnabled = True
        Me.coColumns.HelpKeyword = Nothing
        Me.coColumns.HelpNamespace = Nothing
        Me.coColumns.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coColumns.HelpString = Nothing
        Me.coColumns.LanguageBox = False
        Me.coColumns.Location = New System.Drawing.Point(71, 3)
        Me.coColumns.Mark = False
        Me.coColumns.MaxDropDownItems = 20
        Me.coColumns.Name = "coColumns"
        Me.coColumns.NoTextSearchPatch = False
        Me.coColumns.OldName = ""
        Me.coColumns.PrimaryKey = False
        Me.coColumns.PrimaryKeyIndex = CType(0, Short)
        Me.coColumns.PrimayKeyList = False
        Me.coColumns.PrimayKeyListEmptyEntry = False
        Me.coColumns.ReadOnly = False
        Me.coColumns.ReducedEditable = False
        Me.coColumns.ShowHelp = False
        Me.coColumns.Size = New System.Drawing.Size(218, 21)
        Me.coColumns.SqlStatement = Nothing
        Me.coColumns.TabIndex = 1
        Me.coColumns.TextOnlyEditable = False
        Me.coColumns.ToolTipText = ""
        '
        'pbScript
        '
        Me.pbScript.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbScript.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbScript.Code = Nothing
        Me.pbScript.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbScript.Editable = False
        Me.pbScript.File = Nothing
        Me.pbScript.FileFilter = Nothing
        Me.pbScript.FitToGrid = False
        Me.pbScript.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbScript.FixLanguage = False
        Me.pbScript.HelpKeyword = Nothing
        Me.pbScript.HelpNamespace = Nothing
        Me.pbScript.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbScript.HelpString = Nothing
        Me.pbScript.Image = CType(resources.GetObject("pbScript.Image"), System.Drawing.Image)
        Me.pbScript.Location = New System.Drawing.Point(325, 0)
        Me.pbScript.Mark = False
        Me.pbScript.Name = "pbScript"
        Me.pbScript.Picture = Controls1.PushButton.ePicture.Senden
        Me.pbScript.ReducedEditable = False
        Me.pbScript.Report = Nothing
        Me.pbScript.ShowHelp = False
        Me.pbScript.Size = New System.Drawing.Size(24, 24)
        Me.pbScript.TabIndex = 3
        Me.pbScript.TextOnlyEditable = False
        Me.pbScript.ToolTipText = "Script ausführen"
        Me.pbScript.TransparentColor = "#D4D0C8"
        Me.pbScript.UserdefindPicture = Nothing
        Me.pbScript.UseVisualStyleBackColor = True
        Me.pbScript.Valence = 0
        '
        'panPanelLeft
        '
        Me.panPanelLeft.Controls.Add(Me.pbRefresh)
        Me.panPanelLeft.Controls.Add(Me.pbRed)
        Me.panPanelLeft.Controls.Add(Me.lbTables)
        Me.panPanelLeft.Controls.Add(Me.coTables)
        Me.panPanelLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panPanelLeft.Location = New System.Drawing.Point(3, 3)
        Me.panPanelLeft.Name = "panPanelLeft"
        Me.panPanelLeft.Size = New System.Drawing.Size(383, 25)
        Me.panPanelLeft.TabIndex = 0
        '
        'pbRefresh
        '
        Me.pbRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRefresh.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbRefresh.Code = Nothing
        Me.pbRefresh.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbRefresh.Editable = False
        Me.pbRefresh.File = Nothing
        Me.pbRefresh.FileFilter = Nothing
        Me.pbRefresh.FitToGrid = False
        Me.pbRefresh.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRefresh.FixLanguage = False
        Me.pbRefresh.HelpKeyword = Nothing
        Me.pbRefresh.HelpNamespace = Nothing
        Me.pbRefresh.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRefresh.HelpString = Nothing
        Me.pbRefresh.Image = CType(resources.GetObject("pbRefresh.Image"), System.Drawing.Image)
        Me.pbRefresh.Location = New System.Drawing.Point(355, 0)
        Me.pbRefresh.Mark = False
        Me.pbRefresh.Name = "pbRefresh"
        Me.pbRefresh.Picture = Controls1.PushButton.ePicture.Senden
        Me.pbRefresh.ReducedEditable = False
        Me.pbRefresh.Report = Nothing
        Me.pbRefresh.ShowHelp = False
        Me.pbRefresh.Size = New System.Drawing.Size(24, 24)
        Me.pbRefresh.TabIndex = 3
        Me.pbRefresh.TextOnlyEditable = False
        Me.pbRefresh.ToolTipText = "Select * ausführen"
        Me.pbRefresh.TransparentColor = "#D4D0C8"
        Me.pbRefresh.UserdefindPicture = Nothing
        Me.pbRefresh.UseVisualStyleBackColor = True
        Me.pbRefresh.Valence = 0
        '
        'pbRed
        '
        Me.pbRed.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbRed.Code = Nothing
        Me.pbRed.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbRed.Editable = False
        Me.pbRed.File = Nothing
        Me.pbRed.FileFilter = Nothing
        Me.pbRed.FitToGrid = False
        Me.pbRed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRed.FixLanguage = False
        Me.pbRed.HelpKeyword = Nothing
        Me.pbRed.HelpNamespace = Nothing
        Me.pbRed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRed.HelpString = Nothing
        Me.pbRed.Image = CType(resources.GetObject("pbRed.Image"), System.Drawing.Image)
        Me.pbRed.Location = New System.Drawing.Point(3, 0)
        Me.pbRed.Mark = False
        Me.pbRed.Name = "pbRed"
        Me.pbRed.Picture = Controls1.PushButton.ePicture.Openbasic
        Me.pbRed.ReducedEditable = False
        Me.pbRed.Report = Nothing
        Me.pbRed.ShowHelp = False
        Me.pbRed.Size = New System.Drawing.Size(24, 24)
        Me.pbRed.TabIndex = 0
        Me.pbRed.TextOnlyEditable = False
        Me.pbRed.ToolTipText = "Eingabe anzeigen/verstecken"
        Me.pbRed.TransparentColor = "#D4D0C8"
        Me.pbRed.UserdefindPicture = Nothing
        Me.pbRed.UseVisualStyleBackColor = True
        Me.pbRed.Valence = 0
        '
        'lbTables
        '
        Me.lbTables.AutoSize = True
        Me.lbTables.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTables.Editable = False
        Me.lbTables.FitToGrid = False
        Me.lbTables.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTables.FixLanguage = False
        Me.lbTables.Glass = False
        Me.lbTables.Heading = False
        Me.lbTables.HelpKeyword = Nothing
        Me.lbTables.HelpNamespace = Nothing
        Me.lbTables.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTables.HelpString = Nothing
        Me.lbTables.Location = New System.Drawing.Point(33, 5)
        Me.lbTables.Mark = False
        Me.lbTables.Name = "lbTables"
        Me.lbTables.ReducedEditable = False
        Me.lbTables.ShowHelp = False
        Me.lbTables.Size = New System.Drawing.Size(48, 13)
        Me.lbTables.TabIndex = 1
        Me.lbTables.Text = "Tabellen"
        Me.lbTables.TextOnlyEditable = False
        '
        'coTables
        '
        Me.coTables.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTables.AutoCompleteCustomSource.AddRange(New String() {"", ""})
        Me.coTables.AutoCompleteInList = False
        Me.coTables.BackColor = System.Drawing.SystemColors.Window
        Me.coTables.Code = Nothing
        Me.coTables.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.coTables.DropDownListAlternativeDrawMode = False
        Me.coTables.Editable = False
        Me.coTables.Enabled = False
        Me.coTables.FitToGrid = False
        Me.coTables.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTables.FixLanguage = False
        Me.coTables.FormattingEnabled = True
        Me.coTables.HelpKeyword = Nothing
        Me.coTables.HelpNamespace = Nothing
        Me.coTables.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTables.HelpString = Nothing
        Me.coTables.LanguageBox = False
        Me.coTables.Location = New System.Drawing.Point(87, 2)
        Me.coTables.Mark = False
        Me.coTables.MaxDropDownItems = 20
        Me.coTables.Name = "coTables"
        Me.coTables.NoTextSearchPatch = False
        Me.coTables.OldName = ""
        Me.coTables.PrimaryKey = False
        Me.coTables.PrimaryKeyIndex = CType(0, Short)
        Me.coTables.PrimayKeyList = False
        Me.coTables.PrimayKeyListEmptyEntry = False
        Me.coTables.ReadOnly = False
        Me.coTables.ReducedEditable = False
        Me.coTables.ShowHelp = False
        Me.coTables.Size = New System.Drawing.Size(262, 21)
        Me.coTables.SqlStatement = Nothing
        Me.coTables.TabIndex = 2
        Me.coTables.TextOnlyEditable = False
        Me.coTables.ToolTipText = ""
        '
        'tblEditor
        '
        Me.tblEditor.AllowUserToAddRows = False
        Me.tblEditor.AllowUserToDeleteRows = False
        Me.tblEditor.AllowUserToOrderColumns = True
        Me.tblEditor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblEditor.ContextMenuStrip = Me.mnuContextTable
        Me.tblEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblEditor.Location = New System.Drawing.Point(0, 0)
        Me.tblEditor.Name = "tblEditor"
        Me.tblEditor.ReadOnly = True
        Me.tblEditor.RowHeadersWidth = 20
        Me.tblEditor.ShowCellToolTips = False
        Me.tblEditor.Size = New System.Drawing.Size(784, 167)
        Me.tblEditor.TabIndex = 0
        '
        'mnuContextTable
        '
        Me.mnuContextTable.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSaveTable, Me.mnuSeparator14, Me.mnuCopyCellValue, Me.mnuSeparator12, Me.mnuSearch, Me.mnuSearchNext, Me.mnuSeparator13, Me.mnuPrint})
        Me.mnuContextTable.Name = "ContextMenuStrip1"
        Me.mnuContextTable.Size = New System.Drawing.Size(209, 132)
        '
        'mnuSaveTable
        '
        Me.mnuSaveTable.Image = CType(resources.GetObject("mnuSaveTable.Image"), System.Drawing.Image)
        Me.mnuSaveTable.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuSaveTable.Name = "mnuSaveTable"
        Me.mnuSaveTable.Size = New System.Drawing.Size(208, 22)
        Me.mnuSaveTable.Text = "Ergebnistabelle speichern"
        '
        'mnuSeparator14
        '
        Me.mnuSeparator14.Name = "mnuSeparator14"
        Me.mnuSeparator14.Size = New System.Drawing.Size(205, 6)
        '
        'mnuCopyCellValue
        '
        Me.mnuCopyCellValue.Image = CType(resources.GetObject("mnuCopyCellValue.Image"), System.Drawing.Image)
        Me.mnuCopyCellValue.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopyCellValue.Name = "mnuCopyCellValue"
        Me.mnuCopyCellValue.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopyCellValue.Size = New System.Drawing.Size(208, 22)
        Me.mnuCopyCellValue.Text = "Kopieren"
        '
        'mnuSeparator12
        '
        Me.mnuSeparator12.Name = "mnuSeparator12"
        Me.mnuSeparator12.Size = New System.Drawing.Size(205, 6)
        '
        'mnuSearch
        '
        Me.mnuSearch.Image = CType(resources.GetObject("mnuSearch.Image"), System.Drawing.Image)
        Me.mnuSearch.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSearch.Name = "mnuSearch"
        Me.mnuSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuSearch.Size = New System.Drawing.Size(208, 22)
        Me.mnuSearch.Text = "Suchen"
        '
        'mnuSearchNext
        '
        Me.mnuSearchNext.Image = CType(resources.GetObject("mnuSearchNext.Image"), System.Drawing.Image)
        Me.mnuSearchNext.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSearchNext.Name = "mnuSearchNext"
        Me.mnuSearchNext.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuSearchNext.Size = New System.Drawing.Size(208, 22)
        Me.mnuSearchNext.Text = "Weitersuchen"
        '
        'mnuSeparator13
        '
        Me.mnuSeparator13.Name = "mnuSeparator13"
        Me.mnuSeparator13.Size = New System.Drawing.Size(205, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(208, 22)
        Me.mnuPrint.Text = "&Drucken"
        '
        'ofdDialog
        '
        Me.ofdDialog.Filter = "Backupdateien|*.dat"
        Me.ofdDialog.Title = "Auswahl Backupdatei"
        '
        'tscContainerMain
        '
        Me.tscContainerMain.ContentPanel.Controls.Add(Me.scMain)
        Me.tscContainerMain.ContentPanel.Size = New System.Drawing.Size(784, 487)
        Me.tscContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tscContainerMain.Location = New System.Drawing.Point(0, 24)
        Me.tscContainerMain.Name = "tscContainerMain"
        Me.tscContainerMain.Size = New System.Drawing.Size(784, 512)
        Me.tscContainerMain.TabIndex = 4
        Me.tscContainerMain.Text = "ToolStripContainer1"
        '
        'dfSearch
        '
        Me.dfSearch.AllowDrop = True
        Me.dfSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSearch.AutoTime = False
        Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
        Me.dfSearch.Code = Nothing
        Me.dfSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfSearch.Editable = False
        Me.dfSearch.ErrorProvider = True
        Me.dfSearch.FieldType = Controls1.DataField.eFieldType2.TextBox
        Me.dfSearch.FitToGrid = False
        Me.dfSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSearch.FixLanguage = False
        Me.dfSearch.Format = ""
        Me.dfSearch.HelpKeyword = Nothing
        Me.dfSearch.HelpNamespace = Nothing
        Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSearch.HelpString = Nothing
        Me.dfSearch.Location = New System.Drawing.Point(339, 2)
        Me.dfSearch.Mark = False
        Me.dfSearch.Mask = ""
        Me.dfSearch.MaxValue = 0
        Me.dfSearch.MinValue = 0
        Me.dfSearch.Name = "dfSearch"
        Me.dfSearch.OldName = ""
        Me.dfSearch.PrimaryKey = False
        Me.dfSearch.PrimaryKeyIndex = CType(0, Short)
        Me.dfSearch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSearch.ReadOnlyField = False
        Me.dfSearch.ReducedEditable = False
        Me.dfSearch.ShowHelp = False
        Me.dfSearch.Size = New System.Drawing.Size(375, 20)
        Me.dfSearch.SubMask = ""
        Me.dfSearch.TabIndex = 1
        Me.dfSearch.TextOnlyEditable = False
        Me.dfSearch.ToolTipText = ""
        Me.dfSearch.Valence = 0
        Me.dfSearch.Value = ""
        '
        'pbSearchNext
        '
        Me.pbSearchNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSearchNext.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbSearchNext.Code = Nothing
        Me.pbSearchNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSearchNext.Editable = False
        Me.pbSearchNext.File = Nothing
        Me.pbSearchNext.FileFilter = Nothing
        Me.pbSearchNext.FitToGrid = False
        Me.pbSearchNext.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSearchNext.FixLanguage = False
        Me.pbSearchNext.HelpKeyword = Nothing
        Me.pbSearchNext.HelpNamespace = Nothing
        Me.pbSearchNext.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSearchNext.HelpString = Nothing
        Me.pbSearchNext.Image = CType(resources.GetObject("pbSearchNext.Image"), System.Drawing.Image)
        Me.pbSearchNext.Location = New System.Drawing.Point(748, 0)
        Me.pbSearchNext.Mark = False
        Me.pbSearchNext.Name = "pbSearchNext"
        Me.pbSearchNext.Picture = Controls1.PushButton.ePicture.Senden
        Me.pbSearchNext.ReducedEditable = False
        Me.pbSearchNext.Report = Nothing
        Me.pbSearchNext.ShowHelp = False
        Me.pbSearchNext.Size = New System.Drawing.Size(24, 24)
        Me.pbSearchNext.TabIndex = 3
        Me.pbSearchNext.TextOnlyEditable = False
        Me.pbSearchNext.ToolTipText = "Weitersuchen"
        Me.pbSearchNext.TransparentColor = "#D4D0C8"
        Me.pbSearchNext.UserdefindPicture = Nothing
        Me.pbSearchNext.UseVisualStyleBackColor = True
        Me.pbSearchNext.Valence = 0
        '
        'pbSearch
        '
        Me.pbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSearch.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbSearch.Code = Nothing
        Me.pbSearch.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.pbSearch.Location = New System.Drawing.Point(720, 0)
        Me.pbSearch.Mark = False
        Me.pbSearch.Name = "pbSearch"
        Me.pbSearch.Picture = Controls1.PushButton.ePicture.Suchen
        Me.pbSearch.ReducedEditable = False
        Me.pbSearch.Report = Nothing
        Me.pbSearch.ShowHelp = False
        Me.pbSearch.Size = New System.Drawing.Size(24, 24)
        Me.pbSearch.TabIndex = 2
        Me.pbSearch.TextOnlyEditable = False
        Me.pbSearch.ToolTipText = "Suchen"
        Me.pbSearch.TransparentColor = "#D4D0C8"
        Me.pbSearch.UserdefindPicture = Nothing
        Me.pbSearch.UseVisualStyleBackColor = True
        Me.pbSearch.Valence = 0
        '
        'SmallSqlEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.pbSearch)
        Me.Controls.Add(Me.dfSearch)
        Me.Controls.Add(Me.pbSearchNext)
        Me.Controls.Add(Me.tscContainerMain)
        Me.Controls.Add(Me.mnuMenu)
        Me.Controls.Add(Me.oStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SmallSqlEditor"
        Me.Text = "SQL Editor"
        Me.oStatusStrip.ResumeLayout(False)
        Me.oStatusStrip.PerformLayout()
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenu.PerformLayout()
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.ResumeLayout(False)
        Me.tlpPanelLeft.ResumeLayout(False)
        Me.mnuContextEditor.ResumeLayout(False)
        Me.tlpPanelRight.ResumeLayout(False)
        Me.panPanelRight.ResumeLayout(False)
        Me.panPanelRight.PerformLayout()
        Me.panPanelLeft.ResumeLayout(False)
        Me.panPanelLeft.PerformLayout()
        CType(Me.tblEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuContextTable.ResumeLayout(False)
        Me.tscContainerMain.ContentPanel.ResumeLayout(False)
        Me.tscContainerMain.ResumeLayout(False)
        Me.tscContainerMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
