<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportExportDataMapping
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportExportDataMapping))
        Me.frmMappingFileOptions = New Controls1.Frame()
        Me.cMappingDeleteFilesAfterImport = New Controls1.CheckBox()
        Me.pbMappingFileFilter = New Controls1.PushButton()
        Me.dfMappingFileFilter = New Controls1.DataField()
        Me.lbMappingFileFilter = New Controls1.Label()
        Me.pbMMappingDataFolderDelete = New Controls1.PushButton()
        Me.lbMappingDataFolder = New Controls1.Label()
        Me.pbMappingDataFolderSearch = New Controls1.PushButton()
        Me.dfMappingDataFolder = New Controls1.DataField()
        Me.coMappingCsvDelimiter = New Controls1.ComboBox()
        Me.dfMappingCsvTextQualifier = New Controls1.DataField()
        Me.cbMappingCsvFistLineHeader = New Controls1.CheckBox()
        Me.lbMappingCsvTextQualifier = New Controls1.Label()
        Me.lbMappingCsvDelimiter = New Controls1.Label()
        Me.frMappingTable = New Controls1.Frame()
        Me.pbMappingDelete = New Controls1.PushButton()
        Me.Label1 = New Controls1.Label()
        Me.PushButton1 = New Controls1.PushButton()
        Me.NumericUpDown1 = New Controls1.NumericUpDown()
        Me.lbMappingRank = New Controls1.Label()
        Me.pbMappingNew = New Controls1.PushButton()
        Me.coMapping = New Controls1.ComboBox()
        Me.lbMapping = New Controls1.Label()
        Me.cbMappingActive = New Controls1.CheckBox()
        Me.coMappingTable = New Controls1.ComboBox()
        Me.frMappingFields = New Controls1.Frame()
        Me.cbShowEmptyRows = New Controls1.CheckBox()
        Me.dfSampleFieldSequence = New Controls1.DataField()
        Me.pbLoadFileSample = New Controls1.PushButton()
        Me.lbMappingFieldsInfo = New Controls1.Label()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.mnuFields = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.ofdLoad = New System.Windows.Forms.OpenFileDialog()
        Me.frMappingSample = New Controls1.Frame()
        Me.rbMappingHl7 = New Controls1.RadioButton()
        Me.rbMappingCsv = New Controls1.RadioButton()
        Me.pbMappingSampleHelp = New Controls1.PushButton()
        Me.frmMappingFileOptions.SuspendLayout
        Me.frMappingTable.SuspendLayout
        CType(Me.NumericUpDown1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.frMappingFields.SuspendLayout
        CType(Me.tblData,System.ComponentModel.ISupportInitialize).BeginInit
        Me.mnuFields.SuspendLayout
        Me.frMappingSample.SuspendLayout
        Me.SuspendLayout
        '
        'frmMappingFileOptions
        '
        Me.frmMappingFileOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.frmMappingFileOptions.Controls.Add(Me.cMappingDeleteFilesAfterImport)
        Me.frmMappingFileOptions.Controls.Add(Me.pbMappingFileFilter)
        Me.frmMappingFileOptions.Controls.Add(Me.dfMappingFileFilter)
        Me.frmMappingFileOptions.Controls.Add(Me.lbMappingFileFilter)
        Me.frmMappingFileOptions.Controls.Add(Me.pbMMappingDataFolderDelete)
        Me.frmMappingFileOptions.Controls.Add(Me.lbMappingDataFolder)
        Me.frmMappingFileOptions.Controls.Add(Me.pbMappingDataFolderSearch)
        Me.frmMappingFileOptions.Controls.Add(Me.dfMappingDataFolder)
        Me.frmMappingFileOptions.Editable = false
        Me.frmMappingFileOptions.FitToGrid = false
        Me.frmMappingFileOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frmMappingFileOptions.FixLanguage = false
        Me.frmMappingFileOptions.Glass = false
        Me.frmMappingFileOptions.Location = New System.Drawing.Point(7, 113)
        Me.frmMappingFileOptions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frmMappingFileOptions.Mark = false
        Me.frmMappingFileOptions.Name = "frmMappingFileOptions"
        Me.frmMappingFileOptions.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frmMappingFileOptions.ReducedEditable = false
        Me.frmMappingFileOptions.Root = false
        Me.frmMappingFileOptions.Size = New System.Drawing.Size(902, 90)
        Me.frmMappingFileOptions.TabIndex = 1
        Me.frmMappingFileOptions.TabStop = false
        Me.frmMappingFileOptions.Text = "Einstellungen Importdateien"
        Me.frmMappingFileOptions.TextOnlyEditable = false
        Me.frmMappingFileOptions.TranslateDeleteQuestion = ""
        '
        'cMappingDeleteFilesAfterImport
        '
        Me.cMappingDeleteFilesAfterImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cMappingDeleteFilesAfterImport.AutoSize = true
        Me.cMappingDeleteFilesAfterImport.Code = Nothing
        Me.cMappingDeleteFilesAfterImport.Editable = false
        Me.cMappingDeleteFilesAfterImport.FitToGrid = false
        Me.cMappingDeleteFilesAfterImport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cMappingDeleteFilesAfterImport.FixLanguage = false
        Me.cMappingDeleteFilesAfterImport.Glass = false
        Me.cMappingDeleteFilesAfterImport.HelpKeyword = Nothing
        Me.cMappingDeleteFilesAfterImport.HelpNamespace = Nothing
        Me.cMappingDeleteFilesAfterImport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cMappingDeleteFilesAfterImport.HelpString = Nothing
        Me.cMappingDeleteFilesAfterImport.Location = New System.Drawing.Point(688, 24)
        Me.cMappingDeleteFilesAfterImport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cMappingDeleteFilesAfterImport.Mark = false
        Me.cMappingDeleteFilesAfterImport.Name = "cMappingDeleteFilesAfterImport"
        Me.cMappingDeleteFilesAfterImport.OldName = ""
        Me.cMappingDeleteFilesAfterImport.ReducedEditable = false
        Me.cMappingDeleteFilesAfterImport.ShowHelp = false
        Me.cMappingDeleteFilesAfterImport.Size = New System.Drawing.Size(205, 19)
        Me.cMappingDeleteFilesAfterImport.TabIndex = 4
        Me.cMappingDeleteFilesAfterImport.Text = "Dateien nach dem Import löschen"
        Me.cMappingDeleteFilesAfterImport.TextOnlyEditable = false
        Me.cMappingDeleteFilesAfterImport.ToolTipText = ""
        Me.cMappingDeleteFilesAfterImport.UseVisualStyleBackColor = true
        '
        'pbMappingFileFilter
        '
        Me.pbMappingFileFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbMappingFileFilter.AutoEllipsis = true
        Me.pbMappingFileFilter.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbMappingFileFilter.Code = Nothing
        Me.pbMappingFileFilter.Editable = false
        Me.pbMappingFileFilter.File = Nothing
        Me.pbMappingFileFilter.FileFilter = Nothing
        Me.pbMappingFileFilter.FitToGrid = false
        Me.pbMappingFileFilter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMappingFileFilter.FixLanguage = false
        Me.pbMappingFileFilter.HelpKeyword = Nothing
        Me.pbMappingFileFilter.HelpNamespace = Nothing
        Me.pbMappingFileFilter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMappingFileFilter.HelpString = Nothing
        Me.pbMappingFileFilter.Image = CType(resources.GetObject("pbMappingFileFilter.Image"),System.Drawing.Image)
        Me.pbMappingFileFilter.Location = New System.Drawing.Point(866, 48)
        Me.pbMappingFileFilter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMappingFileFilter.Mark = false
        Me.pbMappingFileFilter.Name = "pbMappingFileFilter"
        Me.pbMappingFileFilter.Picture = Controls1.PushButton.ePicture.Question_Mark
        Me.pbMappingFileFilter.ReducedEditable = false
        Me.pbMappingFileFilter.Report = Nothing
        Me.pbMappingFileFilter.ShowHelp = false
        Me.pbMappingFileFilter.Size = New System.Drawing.Size(28, 28)
        Me.pbMappingFileFilter.TabIndex = 7
        Me.pbMappingFileFilter.TextOnlyEditable = false
        Me.pbMappingFileFilter.ToolTipText = "Formatierungshilfe"
        Me.pbMappingFileFilter.TransparentColor = "#D4D0C8"
        Me.pbMappingFileFilter.UserdefindPicture = Nothing
        Me.pbMappingFileFilter.UseVisualStyleBackColor = true
        Me.pbMappingFileFilter.Valence = 0
        '
        'dfMappingFileFilter
        '
        Me.dfMappingFileFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dfMappingFileFilter.AutoTime = false
        Me.dfMappingFileFilter.BackColor = System.Drawing.SystemColors.Window
        Me.dfMappingFileFilter.Code = Nothing
        Me.dfMappingFileFilter.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMappingFileFilter.DataFieldType = Controls1.DataField.eFieldType.String_Data
        Me.dfMappingFileFilter.Editable = false
        Me.dfMappingFileFilter.ErrorProvider = true
        Me.dfMappingFileFilter.FieldType = Controls1.DataField.eFieldType2.String_Type
        Me.dfMappingFileFilter.FitToGrid = false
        Me.dfMappingFileFilter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMappingFileFilter.FixLanguage = false
        Me.dfMappingFileFilter.Format = ""
        Me.dfMappingFileFilter.HelpKeyword = Nothing
        Me.dfMappingFileFilter.HelpNamespace = Nothing
        Me.dfMappingFileFilter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMappingFileFilter.HelpString = Nothing
        Me.dfMappingFileFilter.Location = New System.Drawing.Point(225, 52)
        Me.dfMappingFileFilter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMappingFileFilter.Mark = false
        Me.dfMappingFileFilter.Mask = ""
        Me.dfMappingFileFilter.MaxValue = 0R
        Me.dfMappingFileFilter.MinValue = 0R
        Me.dfMappingFileFilter.Name = "dfMappingFileFilter"
        Me.dfMappingFileFilter.OldName = ""
        Me.dfMappingFileFilter.PrimaryKey = false
        Me.dfMappingFileFilter.PrimaryKeyIndex = 0
        Me.dfMappingFileFilter.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMappingFileFilter.ReadOnlyField = false
        Me.dfMappingFileFilter.ReducedEditable = false
        Me.dfMappingFileFilter.ShowHelp = false
        Me.dfMappingFileFilter.Size = New System.Drawing.Size(633, 23)
        Me.dfMappingFileFilter.SubMask = ""
        Me.dfMappingFileFilter.TabIndex = 6
        Me.dfMappingFileFilter.TextOnlyEditable = false
        Me.dfMappingFileFilter.ToolTipText = ""
        Me.dfMappingFileFilter.Valence = 0
        Me.dfMappingFileFilter.Value = ""
        '
        'lbMappingFileFilter
        '
        Me.lbMappingFileFilter.AutoEllipsis = true
        Me.lbMappingFileFilter.AutoSize = true
        Me.lbMappingFileFilter.Editable = false
        Me.lbMappingFileFilter.FitToGrid = false
        Me.lbMappingFileFilter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMappingFileFilter.FixLanguage = false
        Me.lbMappingFileFilter.Glass = false
        Me.lbMappingFileFilter.Heading = false
        Me.lbMappingFileFilter.HelpKeyword = Nothing
        Me.lbMappingFileFilter.HelpNamespace = Nothing
        Me.lbMappingFileFilter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMappingFileFilter.HelpString = Nothing
        Me.lbMappingFileFilter.Location = New System.Drawing.Point(10, 57)
        Me.lbMappingFileFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMappingFileFilter.Mark = false
        Me.lbMappingFileFilter.Name = "lbMappingFileFilter"
        Me.lbMappingFileFilter.ReducedEditable = false
        Me.lbMappingFileFilter.ShowHelp = false
        Me.lbMappingFileFilter.Size = New System.Drawing.Size(93, 15)
        Me.lbMappingFileFilter.TabIndex = 5
        Me.lbMappingFileFilter.Text = "Filter Dateiname"
        Me.lbMappingFileFilter.TextOnlyEditable = false
        '
        'pbMMappingDataFolderDelete
        '
        Me.pbMMappingDataFolderDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbMMappingDataFolderDelete.AutoEllipsis = true
        Me.pbMMappingDataFolderDelete.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbMMappingDataFolderDelete.Code = Nothing
        Me.pbMMappingDataFolderDelete.Editable = false
        Me.pbMMappingDataFolderDelete.File = Nothing
        Me.pbMMappingDataFolderDelete.FileFilter = Nothing
        Me.pbMMappingDataFolderDelete.FitToGrid = false
        Me.pbMMappingDataFolderDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMMappingDataFolderDelete.FixLanguage = false
        Me.pbMMappingDataFolderDelete.HelpKeyword = Nothing
        Me.pbMMappingDataFolderDelete.HelpNamespace = Nothing
        Me.pbMMappingDataFolderDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMMappingDataFolderDelete.HelpString = Nothing
        Me.pbMMappingDataFolderDelete.Image = CType(resources.GetObject("pbMMappingDataFolderDelete.Image"),System.Drawing.Image)
        Me.pbMMappingDataFolderDelete.Location = New System.Drawing.Point(589, 20)
        Me.pbMMappingDataFolderDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMMappingDataFolderDelete.Mark = false
        Me.pbMMappingDataFolderDelete.Name = "pbMMappingDataFolderDelete"
        Me.pbMMappingDataFolderDelete.Picture = Controls1.PushButton.ePicture.Delete_24
        Me.pbMMappingDataFolderDelete.ReducedEditable = false
        Me.pbMMappingDataFolderDelete.Report = Nothing
        Me.pbMMappingDataFolderDelete.ShowHelp = false
        Me.pbMMappingDataFolderDelete.Size = New System.Drawing.Size(28, 28)
        Me.pbMMappingDataFolderDelete.TabIndex = 2
        Me.pbMMappingDataFolderDelete.TextOnlyEditable = false
        Me.pbMMappingDataFolderDelete.ToolTipText = "Standardpfad wiederherstellen"
        Me.pbMMappingDataFolderDelete.TransparentColor = "#D4D0C8"
        Me.pbMMappingDataFolderDelete.UserdefindPicture = Nothing
        Me.pbMMappingDataFolderDelete.UseVisualStyleBackColor = true
        Me.pbMMappingDataFolderDelete.Valence = 0
        '
        'lbMappingDataFolder
        '
        Me.lbMappingDataFolder.AutoSize = true
        Me.lbMappingDataFolder.Editable = false
        Me.lbMappingDataFolder.FitToGrid = false
        Me.lbMappingDataFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMappingDataFolder.FixLanguage = false
        Me.lbMappingDataFolder.Glass = false
        Me.lbMappingDataFolder.Heading = false
        Me.lbMappingDataFolder.HelpKeyword = Nothing
        Me.lbMappingDataFolder.HelpNamespace = Nothing
        Me.lbMappingDataFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMappingDataFolder.HelpString = Nothing
        Me.lbMappingDataFolder.Location = New System.Drawing.Point(10, 27)
        Me.lbMappingDataFolder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMappingDataFolder.Mark = false
        Me.lbMappingDataFolder.Name = "lbMappingDataFolder"
        Me.lbMappingDataFolder.ReducedEditable = false
        Me.lbMappingDataFolder.ShowHelp = false
        Me.lbMappingDataFolder.Size = New System.Drawing.Size(101, 15)
        Me.lbMappingDataFolder.TabIndex = 0
        Me.lbMappingDataFolder.Text = "Importverzeichnis"
        Me.lbMappingDataFolder.TextOnlyEditable = false
        '
        'pbMappingDataFolderSearch
        '
        Me.pbMappingDataFolderSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbMappingDataFolderSearch.AutoEllipsis = true
        Me.pbMappingDataFolderSearch.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbMappingDataFolderSearch.Code = Nothing
        Me.pbMappingDataFolderSearch.Editable = false
        Me.pbMappingDataFolderSearch.File = Nothing
        Me.pbMappingDataFolderSearch.FileFilter = Nothing
        Me.pbMappingDataFolderSearch.FitToGrid = false
        Me.pbMappingDataFolderSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMappingDataFolderSearch.FixLanguage = false
        Me.pbMappingDataFolderSearch.HelpKeyword = Nothing
        Me.pbMappingDataFolderSearch.HelpNamespace = Nothing
        Me.pbMappingDataFolderSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMappingDataFolderSearch.HelpString = Nothing
        Me.pbMappingDataFolderSearch.Image = CType(resources.GetObject("pbMappingDataFolderSearch.Image"),System.Drawing.Image)
        Me.pbMappingDataFolderSearch.Location = New System.Drawing.Point(624, 20)
        Me.pbMappingDataFolderSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMappingDataFolderSearch.Mark = false
        Me.pbMappingDataFolderSearch.Name = "pbMappingDataFolderSearch"
        Me.pbMappingDataFolderSearch.Picture = Controls1.PushButton.ePicture.Search
        Me.pbMappingDataFolderSearch.ReducedEditable = false
        Me.pbMappingDataFolderSearch.Report = Nothing
        Me.pbMappingDataFolderSearch.ShowHelp = false
        Me.pbMappingDataFolderSearch.Size = New System.Drawing.Size(28, 28)
        Me.pbMappingDataFolderSearch.TabIndex = 3
        Me.pbMappingDataFolderSearch.TextOnlyEditable = false
        Me.pbMappingDataFolderSearch.ToolTipText = "Pfad auswählen"
        Me.pbMappingDataFolderSearch.TransparentColor = "#D4D0C8"
        Me.pbMappingDataFolderSearch.UserdefindPicture = Nothing
        Me.pbMappingDataFolderSearch.UseVisualStyleBackColor = true
        Me.pbMappingDataFolderSearch.Valence = 0
        '
        'dfMappingDataFolder
        '
        Me.dfMappingDataFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dfMappingDataFolder.AutoTime = false
        Me.dfMappingDataFolder.BackColor = System.Drawing.SystemColors.Control
        Me.dfMappingDataFolder.Code = Nothing
        Me.dfMappingDataFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMappingDataFolder.DataFieldType = Controls1.DataField.eFieldType.String_Data
        Me.dfMappingDataFolder.Editable = false
        Me.dfMappingDataFolder.ErrorProvider = true
        Me.dfMappingDataFolder.FieldType = Controls1.DataField.eFieldType2.String_Type
        Me.dfMappingDataFolder.FitToGrid = false
        Me.dfMappingDataFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMappingDataFolder.FixLanguage = false
        Me.dfMappingDataFolder.Format = ""
        Me.dfMappingDataFolder.HelpKeyword = Nothing
        Me.dfMappingDataFolder.HelpNamespace = Nothing
        Me.dfMappingDataFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMappingDataFolder.HelpString = Nothing
        Me.dfMappingDataFolder.Location = New System.Drawing.Point(225, 22)
        Me.dfMappingDataFolder.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMappingDataFolder.Mark = false
        Me.dfMappingDataFolder.Mask = ""
        Me.dfMappingDataFolder.MaxValue = 0R
        Me.dfMappingDataFolder.MinValue = 0R
        Me.dfMappingDataFolder.Name = "dfMappingDataFolder"
        Me.dfMappingDataFolder.OldName = ""
        Me.dfMappingDataFolder.PrimaryKey = false
        Me.dfMappingDataFolder.PrimaryKeyIndex = 0
        Me.dfMappingDataFolder.ReadOnly = true
        Me.dfMappingDataFolder.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMappingDataFolder.ReadOnlyField = true
        Me.dfMappingDataFolder.ReducedEditable = false
        Me.dfMappingDataFolder.ShowHelp = false
        Me.dfMappingDataFolder.Size = New System.Drawing.Size(356, 23)
        Me.dfMappingDataFolder.SubMask = ""
        Me.dfMappingDataFolder.TabIndex = 1
        Me.dfMappingDataFolder.TextOnlyEditable = false
        Me.dfMappingDataFolder.ToolTipText = ""
        Me.dfMappingDataFolder.Valence = 0
        Me.dfMappingDataFolder.Value = ""
        '
        'coMappingCsvDelimiter
        '
        Me.coMappingCsvDelimiter.AutoCompleteInList = false
        Me.coMappingCsvDelimiter.BackColor = System.Drawing.SystemColors.Window
        Me.coMappingCsvDelimiter.Code = Nothing
        Me.coMappingCsvDelimiter.DropDownListAlternativeDrawMode = false
        Me.coMappingCsvDelimiter.Editable = false
        Me.coMappingCsvDelimiter.FitToGrid = false
        Me.coMappingCsvDelimiter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coMappingCsvDelimiter.FixLanguage = false
        Me.coMappingCsvDelimiter.FormattingEnabled = true
        Me.coMappingCsvDelimiter.HelpKeyword = Nothing
        Me.coMappingCsvDelimiter.HelpNamespace = Nothing
        Me.coMappingCsvDelimiter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coMappingCsvDelimiter.HelpString = Nothing
        Me.coMappingCsvDelimiter.LanguageBox = false
        Me.coMappingCsvDelimiter.Location = New System.Drawing.Point(225, 46)
        Me.coMappingCsvDelimiter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coMappingCsvDelimiter.Mark = false
        Me.coMappingCsvDelimiter.Name = "coMappingCsvDelimiter"
        Me.coMappingCsvDelimiter.NoTextSearchPatch = true
        Me.coMappingCsvDelimiter.OldName = ""
        Me.coMappingCsvDelimiter.PrimaryKey = false
        Me.coMappingCsvDelimiter.PrimaryKeyIndex = 0
        Me.coMappingCsvDelimiter.PrimayKeyList = false
        Me.coMappingCsvDelimiter.PrimayKeyListEmptyEntry = false
        Me.coMappingCsvDelimiter.ReadOnly = false
        Me.coMappingCsvDelimiter.ReducedEditable = false
        Me.coMappingCsvDelimiter.ShowHelp = false
        Me.coMappingCsvDelimiter.Size = New System.Drawing.Size(106, 23)
        Me.coMappingCsvDelimiter.SqlStatement = Nothing
        Me.coMappingCsvDelimiter.TabIndex = 3
        Me.coMappingCsvDelimiter.TextOnlyEditable = false
        Me.coMappingCsvDelimiter.ToolTipText = ""
        '
        'dfMappingCsvTextQualifier
        '
        Me.dfMappingCsvTextQualifier.AutoTime = false
        Me.dfMappingCsvTextQualifier.BackColor = System.Drawing.SystemColors.Window
        Me.dfMappingCsvTextQualifier.Code = Nothing
        Me.dfMappingCsvTextQualifier.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMappingCsvTextQualifier.DataFieldType = Controls1.DataField.eFieldType.String_Data
        Me.dfMappingCsvTextQualifier.Editable = false
        Me.dfMappingCsvTextQualifier.ErrorProvider = true
        Me.dfMappingCsvTextQualifier.FieldType = Controls1.DataField.eFieldType2.String_Type
        Me.dfMappingCsvTextQualifier.FitToGrid = false
        Me.dfMappingCsvTextQualifier.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMappingCsvTextQualifier.FixLanguage = false
        Me.dfMappingCsvTextQualifier.Format = ""
        Me.dfMappingCsvTextQualifier.HelpKeyword = Nothing
        Me.dfMappingCsvTextQualifier.HelpNamespace = Nothing
        Me.dfMappingCsvTextQualifier.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMappingCsvTextQualifier.HelpString = Nothing
        Me.dfMappingCsvTextQualifier.Location = New System.Drawing.Point(510, 46)
        Me.dfMappingCsvTextQualifier.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMappingCsvTextQualifier.Mark = false
        Me.dfMappingCsvTextQualifier.Mask = ""
        Me.dfMappingCsvTextQualifier.MaxValue = 0R
        Me.dfMappingCsvTextQualifier.MinValue = 0R
        Me.dfMappingCsvTextQualifier.Name = "dfMappingCsvTextQualifier"
        Me.dfMappingCsvTextQualifier.OldName = ""
        Me.dfMappingCsvTextQualifier.PrimaryKey = false
        Me.dfMappingCsvTextQualifier.PrimaryKeyIndex = 0
        Me.dfMappingCsvTextQualifier.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMappingCsvTextQualifier.ReadOnlyField = false
        Me.dfMappingCsvTextQualifier.ReducedEditable = false
        Me.dfMappingCsvTextQualifier.ShowHelp = false
        Me.dfMappingCsvTextQualifier.Size = New System.Drawing.Size(72, 23)
        Me.dfMappingCsvTextQualifier.SubMask = ""
        Me.dfMappingCsvTextQualifier.TabIndex = 5
        Me.dfMappingCsvTextQualifier.TextOnlyEditable = false
        Me.dfMappingCsvTextQualifier.ToolTipText = ""
        Me.dfMappingCsvTextQualifier.Valence = 0
        Me.dfMappingCsvTextQualifier.Value = ""
        '
        'cbMappingCsvFistLineHeader
        '
        Me.cbMappingCsvFistLineHeader.AutoSize = true
        Me.cbMappingCsvFistLineHeader.Code = Nothing
        Me.cbMappingCsvFistLineHeader.Editable = false
        Me.cbMappingCsvFistLineHeader.FitToGrid = false
        Me.cbMappingCsvFistLineHeader.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbMappingCsvFistLineHeader.FixLanguage = false
        Me.cbMappingCsvFistLineHeader.Glass = false
        Me.cbMappingCsvFistLineHeader.HelpKeyword = Nothing
        Me.cbMappingCsvFistLineHeader.HelpNamespace = Nothing
        Me.cbMappingCsvFistLineHeader.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbMappingCsvFistLineHeader.HelpString = Nothing
        Me.cbMappingCsvFistLineHeader.Location = New System.Drawing.Point(624, 48)
        Me.cbMappingCsvFistLineHeader.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbMappingCsvFistLineHeader.Mark = false
        Me.cbMappingCsvFistLineHeader.Name = "cbMappingCsvFistLineHeader"
        Me.cbMappingCsvFistLineHeader.OldName = ""
        Me.cbMappingCsvFistLineHeader.ReducedEditable = false
        Me.cbMappingCsvFistLineHeader.ShowHelp = false
        Me.cbMappingCsvFistLineHeader.Size = New System.Drawing.Size(227, 19)
        Me.cbMappingCsvFistLineHeader.TabIndex = 6
        Me.cbMappingCsvFistLineHeader.Text = "Spaltennamen in der ersten Datenzeile"
        Me.cbMappingCsvFistLineHeader.TextOnlyEditable = false
        Me.cbMappingCsvFistLineHeader.ToolTipText = ""
        Me.cbMappingCsvFistLineHeader.UseVisualStyleBackColor = true
        '
        'lbMappingCsvTextQualifier
        '
        Me.lbMappingCsvTextQualifier.AutoEllipsis = true
        Me.lbMappingCsvTextQualifier.AutoSize = true
        Me.lbMappingCsvTextQualifier.Editable = false
        Me.lbMappingCsvTextQualifier.FitToGrid = false
        Me.lbMappingCsvTextQualifier.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMappingCsvTextQualifier.FixLanguage = false
        Me.lbMappingCsvTextQualifier.Glass = false
        Me.lbMappingCsvTextQualifier.Heading = false
        Me.lbMappingCsvTextQualifier.HelpKeyword = Nothing
        Me.lbMappingCsvTextQualifier.HelpNamespace = Nothing
        Me.lbMappingCsvTextQualifier.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMappingCsvTextQualifier.HelpString = Nothing
        Me.lbMappingCsvTextQualifier.Location = New System.Drawing.Point(364, 51)
        Me.lbMappingCsvTextQualifier.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMappingCsvTextQualifier.Mark = false
        Me.lbMappingCsvTextQualifier.Name = "lbMappingCsvTextQualifier"
        Me.lbMappingCsvTextQualifier.ReducedEditable = false
        Me.lbMappingCsvTextQualifier.ShowHelp = false
        Me.lbMappingCsvTextQualifier.Size = New System.Drawing.Size(89, 15)
        Me.lbMappingCsvTextQualifier.TabIndex = 4
        Me.lbMappingCsvTextQualifier.Text = "Textqualifizierer"
        Me.lbMappingCsvTextQualifier.TextOnlyEditable = false
        '
        'lbMappingCsvDelimiter
        '
        Me.lbMappingCsvDelimiter.AutoSize = true
        Me.lbMappingCsvDelimiter.Editable = false
        Me.lbMappingCsvDelimiter.FitToGrid = false
        Me.lbMappingCsvDelimiter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMappingCsvDelimiter.FixLanguage = false
        Me.lbMappingCsvDelimiter.Glass = false
        Me.lbMappingCsvDelimiter.Heading = false
        Me.lbMappingCsvDelimiter.HelpKeyword = Nothing
        Me.lbMappingCsvDelimiter.HelpNamespace = Nothing
        Me.lbMappingCsvDelimiter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMappingCsvDelimiter.HelpString = Nothing
        Me.lbMappingCsvDelimiter.Location = New System.Drawing.Point(10, 51)
        Me.lbMappingCsvDelimiter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMappingCsvDelimiter.Mark = false
        Me.lbMappingCsvDelimiter.Name = "lbMappingCsvDelimiter"
        Me.lbMappingCsvDelimiter.ReducedEditable = false
        Me.lbMappingCsvDelimiter.ShowHelp = false
        Me.lbMappingCsvDelimiter.Size = New System.Drawing.Size(121, 15)
        Me.lbMappingCsvDelimiter.TabIndex = 2
        Me.lbMappingCsvDelimiter.Text = "Spalten-Trennzeichen"
        Me.lbMappingCsvDelimiter.TextOnlyEditable = false
        '
        'frMappingTable
        '
        Me.frMappingTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.frMappingTable.Controls.Add(Me.pbMappingDelete)
        Me.frMappingTable.Controls.Add(Me.Label1)
        Me.frMappingTable.Controls.Add(Me.PushButton1)
        Me.frMappingTable.Controls.Add(Me.NumericUpDown1)
        Me.frMappingTable.Controls.Add(Me.lbMappingRank)
        Me.frMappingTable.Controls.Add(Me.pbMappingNew)
        Me.frMappingTable.Controls.Add(Me.coMapping)
        Me.frMappingTable.Controls.Add(Me.lbMapping)
        Me.frMappingTable.Controls.Add(Me.cbMappingActive)
        Me.frMappingTable.Controls.Add(Me.coMappingTable)
        Me.frMappingTable.Editable = false
        Me.frMappingTable.FitToGrid = false
        Me.frMappingTable.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMappingTable.FixLanguage = false
        Me.frMappingTable.Glass = false
        Me.frMappingTable.Location = New System.Drawing.Point(7, 14)
        Me.frMappingTable.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMappingTable.Mark = false
        Me.frMappingTable.Name = "frMappingTable"
        Me.frMappingTable.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMappingTable.ReducedEditable = false
        Me.frMappingTable.Root = false
        Me.frMappingTable.Size = New System.Drawing.Size(902, 92)
        Me.frMappingTable.TabIndex = 0
        Me.frMappingTable.TabStop = false
        Me.frMappingTable.Text = "Auswahl Datenbereich"
        Me.frMappingTable.TextOnlyEditable = false
        Me.frMappingTable.TranslateDeleteQuestion = ""
        '
        'pbMappingDelete
        '
        Me.pbMappingDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbMappingDelete.AutoEllipsis = true
        Me.pbMappingDelete.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbMappingDelete.Code = Nothing
        Me.pbMappingDelete.Editable = false
        Me.pbMappingDelete.File = Nothing
        Me.pbMappingDelete.FileFilter = Nothing
        Me.pbMappingDelete.FitToGrid = false
        Me.pbMappingDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMappingDelete.FixLanguage = false
        Me.pbMappingDelete.HelpKeyword = Nothing
        Me.pbMappingDelete.HelpNamespace = Nothing
        Me.pbMappingDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMappingDelete.HelpString = Nothing
        Me.pbMappingDelete.Image = CType(resources.GetObject("pbMappingDelete.Image"),System.Drawing.Image)
        Me.pbMappingDelete.Location = New System.Drawing.Point(589, 51)
        Me.pbMappingDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMappingDelete.Mark = false
        Me.pbMappingDelete.Name = "pbMappingDelete"
        Me.pbMappingDelete.Picture = Controls1.PushButton.ePicture.Delete_24
        Me.pbMappingDelete.ReducedEditable = false
        Me.pbMappingDelete.Report = Nothing
        Me.pbMappingDelete.ShowHelp = false
        Me.pbMappingDelete.Size = New System.Drawing.Size(28, 28)
        Me.pbMappingDelete.TabIndex = 5
        Me.pbMappingDelete.TextOnlyEditable = false
        Me.pbMappingDelete.ToolTipText = "Ausgewählte Zuordnung löschen"
        Me.pbMappingDelete.TransparentColor = "#D4D0C8"
        Me.pbMappingDelete.UserdefindPicture = Nothing
        Me.pbMappingDelete.UseVisualStyleBackColor = true
        Me.pbMappingDelete.Valence = 0
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = true
        Me.Label1.AutoSize = true
        Me.Label1.Editable = false
        Me.Label1.FitToGrid = false
        Me.Label1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Label1.FixLanguage = false
        Me.Label1.Glass = false
        Me.Label1.Heading = false
        Me.Label1.HelpKeyword = Nothing
        Me.Label1.HelpNamespace = Nothing
        Me.Label1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.Label1.HelpString = Nothing
        Me.Label1.Location = New System.Drawing.Point(10, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Mark = false
        Me.Label1.Name = "Label1"
        Me.Label1.ReducedEditable = false
        Me.Label1.ShowHelp = false
        Me.Label1.Size = New System.Drawing.Size(77, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Datenbereich"
        Me.Label1.TextOnlyEditable = false
        '
        'PushButton1
        '
        Me.PushButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.PushButton1.AutoEllipsis = true
        Me.PushButton1.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.PushButton1.Code = Nothing
        Me.PushButton1.Editable = false
        Me.PushButton1.File = Nothing
        Me.PushButton1.FileFilter = Nothing
        Me.PushButton1.FitToGrid = false
        Me.PushButton1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.PushButton1.FixLanguage = false
        Me.PushButton1.HelpKeyword = Nothing
        Me.PushButton1.HelpNamespace = Nothing
        Me.PushButton1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.PushButton1.HelpString = Nothing
        Me.PushButton1.Image = CType(resources.GetObject("PushButton1.Image"),System.Drawing.Image)
        Me.PushButton1.Location = New System.Drawing.Point(866, 51)
        Me.PushButton1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.PushButton1.Mark = false
        Me.PushButton1.Name = "PushButton1"
        Me.PushButton1.Picture = Controls1.PushButton.ePicture.Question_Mark
        Me.PushButton1.ReducedEditable = false
        Me.PushButton1.Report = Nothing
        Me.PushButton1.ShowHelp = false
        Me.PushButton1.Size = New System.Drawing.Size(28, 28)
        Me.PushButton1.TabIndex = 9
        Me.PushButton1.TextOnlyEditable = false
        Me.PushButton1.ToolTipText = "Hilfe"
        Me.PushButton1.TransparentColor = "#D4D0C8"
        Me.PushButton1.UserdefindPicture = Nothing
        Me.PushButton1.UseVisualStyleBackColor = true
        Me.PushButton1.Valence = 0
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Code = Nothing
        Me.NumericUpDown1.Editable = false
        Me.NumericUpDown1.FitToGrid = false
        Me.NumericUpDown1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.NumericUpDown1.FixLanguage = false
        Me.NumericUpDown1.HelpKeyword = Nothing
        Me.NumericUpDown1.HelpNamespace = Nothing
        Me.NumericUpDown1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.NumericUpDown1.HelpString = Nothing
        Me.NumericUpDown1.LanguageBox = false
        Me.NumericUpDown1.Location = New System.Drawing.Point(805, 53)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.NumericUpDown1.Mark = false
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.OldName = ""
        Me.NumericUpDown1.ReducedEditable = false
        Me.NumericUpDown1.SelectedText = ""
        Me.NumericUpDown1.SelectionLength = 0
        Me.NumericUpDown1.SelectionStart = 0
        Me.NumericUpDown1.ShowHelp = false
        Me.NumericUpDown1.Size = New System.Drawing.Size(54, 23)
        Me.NumericUpDown1.TabIndex = 8
        Me.NumericUpDown1.TextOnlyEditable = false
        Me.NumericUpDown1.ToolTipText = ""
        '
        'lbMappingRank
        '
        Me.lbMappingRank.AutoEllipsis = true
        Me.lbMappingRank.AutoSize = true
        Me.lbMappingRank.Editable = false
        Me.lbMappingRank.FitToGrid = false
        Me.lbMappingRank.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMappingRank.FixLanguage = false
        Me.lbMappingRank.Glass = false
        Me.lbMappingRank.Heading = false
        Me.lbMappingRank.HelpKeyword = Nothing
        Me.lbMappingRank.HelpNamespace = Nothing
        Me.lbMappingRank.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMappingRank.HelpString = Nothing
        Me.lbMappingRank.Location = New System.Drawing.Point(674, 58)
        Me.lbMappingRank.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMappingRank.Mark = false
        Me.lbMappingRank.Name = "lbMappingRank"
        Me.lbMappingRank.ReducedEditable = false
        Me.lbMappingRank.ShowHelp = false
        Me.lbMappingRank.Size = New System.Drawing.Size(70, 15)
        Me.lbMappingRank.TabIndex = 7
        Me.lbMappingRank.Text = "Reihenfolge"
        Me.lbMappingRank.TextOnlyEditable = false
        '
        'pbMappingNew
        '
        Me.pbMappingNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbMappingNew.AutoEllipsis = true
        Me.pbMappingNew.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbMappingNew.Code = Nothing
        Me.pbMappingNew.Editable = false
        Me.pbMappingNew.File = Nothing
        Me.pbMappingNew.FileFilter = Nothing
        Me.pbMappingNew.FitToGrid = false
        Me.pbMappingNew.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMappingNew.FixLanguage = false
        Me.pbMappingNew.HelpKeyword = Nothing
        Me.pbMappingNew.HelpNamespace = Nothing
        Me.pbMappingNew.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMappingNew.HelpString = Nothing
        Me.pbMappingNew.Image = CType(resources.GetObject("pbMappingNew.Image"),System.Drawing.Image)
        Me.pbMappingNew.Location = New System.Drawing.Point(624, 51)
        Me.pbMappingNew.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMappingNew.Mark = false
        Me.pbMappingNew.Name = "pbMappingNew"
        Me.pbMappingNew.Picture = Controls1.PushButton.ePicture.Plus
        Me.pbMappingNew.ReducedEditable = false
        Me.pbMappingNew.Report = Nothing
        Me.pbMappingNew.ShowHelp = false
        Me.pbMappingNew.Size = New System.Drawing.Size(28, 28)
        Me.pbMappingNew.TabIndex = 6
        Me.pbMappingNew.TextOnlyEditable = false
        Me.pbMappingNew.ToolTipText = "Neue Zuordnung"
        Me.pbMappingNew.TransparentColor = "#D4D0C8"
        Me.pbMappingNew.UserdefindPicture = Nothing
        Me.pbMappingNew.UseVisualStyleBackColor = true
        Me.pbMappingNew.Valence = 0
        '
        'coMapping
        '
        Me.coMapping.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.coMapping.AutoCompleteInList = true
        Me.coMapping.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coMapping.BackColor = System.Drawing.SystemColors.Window
        Me.coMapping.Code = Nothing
        Me.coMapping.DropDownListAlternativeDrawMode = false
        Me.coMapping.Editable = false
        Me.coMapping.FitToGrid = false
        Me.coMapping.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coMapping.FixLanguage = false
        Me.coMapping.FormattingEnabled = true
        Me.coMapping.HelpKeyword = Nothing
        Me.coMapping.HelpNamespace = Nothing
        Me.coMapping.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coMapping.HelpString = Nothing
        Me.coMapping.LanguageBox = false
        Me.coMapping.Location = New System.Drawing.Point(225, 53)
        Me.coMapping.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coMapping.Mark = false
        Me.coMapping.Name = "coMapping"
        Me.coMapping.NoTextSearchPatch = true
        Me.coMapping.OldName = ""
        Me.coMapping.PrimaryKey = false
        Me.coMapping.PrimaryKeyIndex = 0
        Me.coMapping.PrimayKeyList = false
        Me.coMapping.PrimayKeyListEmptyEntry = false
        Me.coMapping.ReadOnly = false
        Me.coMapping.ReducedEditable = false
        Me.coMapping.ShowHelp = false
        Me.coMapping.Size = New System.Drawing.Size(356, 23)
        Me.coMapping.SqlStatement = Nothing
        Me.coMapping.TabIndex = 4
        Me.coMapping.TextOnlyEditable = false
        Me.coMapping.ToolTipText = ""
        '
        'lbMapping
        '
        Me.lbMapping.AutoEllipsis = true
        Me.lbMapping.AutoSize = true
        Me.lbMapping.Editable = false
        Me.lbMapping.FitToGrid = false
        Me.lbMapping.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMapping.FixLanguage = false
        Me.lbMapping.Glass = false
        Me.lbMapping.Heading = false
        Me.lbMapping.HelpKeyword = Nothing
        Me.lbMapping.HelpNamespace = Nothing
        Me.lbMapping.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMapping.HelpString = Nothing
        Me.lbMapping.Location = New System.Drawing.Point(10, 57)
        Me.lbMapping.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMapping.Mark = false
        Me.lbMapping.Name = "lbMapping"
        Me.lbMapping.ReducedEditable = false
        Me.lbMapping.ShowHelp = false
        Me.lbMapping.Size = New System.Drawing.Size(122, 15)
        Me.lbMapping.TabIndex = 3
        Me.lbMapping.Text = "Name der Zuordnung"
        Me.lbMapping.TextOnlyEditable = false
        '
        'cbMappingActive
        '
        Me.cbMappingActive.AutoSize = true
        Me.cbMappingActive.Code = Nothing
        Me.cbMappingActive.Editable = false
        Me.cbMappingActive.FitToGrid = false
        Me.cbMappingActive.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbMappingActive.FixLanguage = false
        Me.cbMappingActive.Glass = false
        Me.cbMappingActive.HelpKeyword = Nothing
        Me.cbMappingActive.HelpNamespace = Nothing
        Me.cbMappingActive.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbMappingActive.HelpString = Nothing
        Me.cbMappingActive.Location = New System.Drawing.Point(589, 22)
        Me.cbMappingActive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbMappingActive.Mark = false
        Me.cbMappingActive.Name = "cbMappingActive"
        Me.cbMappingActive.OldName = ""
        Me.cbMappingActive.ReducedEditable = false
        Me.cbMappingActive.ShowHelp = false
        Me.cbMappingActive.Size = New System.Drawing.Size(53, 19)
        Me.cbMappingActive.TabIndex = 2
        Me.cbMappingActive.Text = "Aktiv"
        Me.cbMappingActive.TextOnlyEditable = false
        Me.cbMappingActive.ToolTipText = ""
        Me.cbMappingActive.UseVisualStyleBackColor = true
        '
        'coMappingTable
        '
        Me.coMappingTable.AutoCompleteInList = false
        Me.coMappingTable.BackColor = System.Drawing.SystemColors.Window
        Me.coMappingTable.Code = Nothing
        Me.coMappingTable.DropDownListAlternativeDrawMode = false
        Me.coMappingTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coMappingTable.Editable = false
        Me.coMappingTable.FitToGrid = false
        Me.coMappingTable.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coMappingTable.FixLanguage = false
        Me.coMappingTable.FormattingEnabled = true
        Me.coMappingTable.HelpKeyword = Nothing
        Me.coMappingTable.HelpNamespace = Nothing
        Me.coMappingTable.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coMappingTable.HelpString = Nothing
        Me.coMappingTable.LanguageBox = false
        Me.coMappingTable.Location = New System.Drawing.Point(225, 20)
        Me.coMappingTable.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coMappingTable.Mark = false
        Me.coMappingTable.Name = "coMappingTable"
        Me.coMappingTable.NoTextSearchPatch = true
        Me.coMappingTable.OldName = ""
        Me.coMappingTable.PrimaryKey = false
        Me.coMappingTable.PrimaryKeyIndex = 0
        Me.coMappingTable.PrimayKeyList = false
        Me.coMappingTable.PrimayKeyListEmptyEntry = false
        Me.coMappingTable.ReadOnly = false
        Me.coMappingTable.ReducedEditable = false
        Me.coMappingTable.ShowHelp = false
        Me.coMappingTable.Size = New System.Drawing.Size(356, 23)
        Me.coMappingTable.SqlStatement = Nothing
        Me.coMappingTable.TabIndex = 1
        Me.coMappingTable.TextOnlyEditable = false
        Me.coMappingTable.ToolTipText = ""
        '
        'frMappingFields
        '
        Me.frMappingFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.frMappingFields.Controls.Add(Me.cbShowEmptyRows)
        Me.frMappingFields.Controls.Add(Me.dfSampleFieldSequence)
        Me.frMappingFields.Controls.Add(Me.pbLoadFileSample)
        Me.frMappingFields.Controls.Add(Me.lbMappingFieldsInfo)
        Me.frMappingFields.Controls.Add(Me.tblData)
        Me.frMappingFields.Editable = false
        Me.frMappingFields.FitToGrid = false
        Me.frMappingFields.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMappingFields.FixLanguage = false
        Me.frMappingFields.Glass = false
        Me.frMappingFields.Location = New System.Drawing.Point(7, 299)
        Me.frMappingFields.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMappingFields.Mark = false
        Me.frMappingFields.Name = "frMappingFields"
        Me.frMappingFields.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMappingFields.ReducedEditable = false
        Me.frMappingFields.Root = false
        Me.frMappingFields.Size = New System.Drawing.Size(902, 305)
        Me.frMappingFields.TabIndex = 4
        Me.frMappingFields.TabStop = false
        Me.frMappingFields.Text = "Zuordnung Eingabefelder"
        Me.frMappingFields.TextOnlyEditable = false
        Me.frMappingFields.TranslateDeleteQuestion = ""
        '
        'cbShowEmptyRows
        '
        Me.cbShowEmptyRows.AutoSize = true
        Me.cbShowEmptyRows.Code = Nothing
        Me.cbShowEmptyRows.Editable = false
        Me.cbShowEmptyRows.FitToGrid = false
        Me.cbShowEmptyRows.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbShowEmptyRows.FixLanguage = false
        Me.cbShowEmptyRows.Glass = false
        Me.cbShowEmptyRows.HelpKeyword = Nothing
        Me.cbShowEmptyRows.HelpNamespace = Nothing
        Me.cbShowEmptyRows.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbShowEmptyRows.HelpString = Nothing
        Me.cbShowEmptyRows.Location = New System.Drawing.Point(14, 28)
        Me.cbShowEmptyRows.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbShowEmptyRows.Mark = false
        Me.cbShowEmptyRows.Name = "cbShowEmptyRows"
        Me.cbShowEmptyRows.OldName = ""
        Me.cbShowEmptyRows.ReducedEditable = false
        Me.cbShowEmptyRows.ShowHelp = false
        Me.cbShowEmptyRows.Size = New System.Drawing.Size(139, 19)
        Me.cbShowEmptyRows.TabIndex = 0
        Me.cbShowEmptyRows.Text = "Leere Felder anzeigen"
        Me.cbShowEmptyRows.TextOnlyEditable = false
        Me.cbShowEmptyRows.ToolTipText = ""
        Me.cbShowEmptyRows.UseVisualStyleBackColor = true
        '
        'dfSampleFieldSequence
        '
        Me.dfSampleFieldSequence.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dfSampleFieldSequence.AutoTime = false
        Me.dfSampleFieldSequence.BackColor = System.Drawing.SystemColors.Control
        Me.dfSampleFieldSequence.Code = Nothing
        Me.dfSampleFieldSequence.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSampleFieldSequence.DataFieldType = Controls1.DataField.eFieldType.String_Data
        Me.dfSampleFieldSequence.Editable = false
        Me.dfSampleFieldSequence.ErrorProvider = true
        Me.dfSampleFieldSequence.FieldType = Controls1.DataField.eFieldType2.String_Type
        Me.dfSampleFieldSequence.FitToGrid = false
        Me.dfSampleFieldSequence.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSampleFieldSequence.FixLanguage = false
        Me.dfSampleFieldSequence.Format = ""
        Me.dfSampleFieldSequence.HelpKeyword = Nothing
        Me.dfSampleFieldSequence.HelpNamespace = Nothing
        Me.dfSampleFieldSequence.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSampleFieldSequence.HelpString = Nothing
        Me.dfSampleFieldSequence.Location = New System.Drawing.Point(10, 54)
        Me.dfSampleFieldSequence.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSampleFieldSequence.Mark = false
        Me.dfSampleFieldSequence.Mask = ""
        Me.dfSampleFieldSequence.MaxValue = 0R
        Me.dfSampleFieldSequence.MinValue = 0R
        Me.dfSampleFieldSequence.Name = "dfSampleFieldSequence"
        Me.dfSampleFieldSequence.OldName = ""
        Me.dfSampleFieldSequence.PrimaryKey = false
        Me.dfSampleFieldSequence.PrimaryKeyIndex = 0
        Me.dfSampleFieldSequence.ReadOnly = true
        Me.dfSampleFieldSequence.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSampleFieldSequence.ReadOnlyField = true
        Me.dfSampleFieldSequence.ReducedEditable = false
        Me.dfSampleFieldSequence.ShowHelp = false
        Me.dfSampleFieldSequence.Size = New System.Drawing.Size(884, 23)
        Me.dfSampleFieldSequence.SubMask = ""
        Me.dfSampleFieldSequence.TabIndex = 2
        Me.dfSampleFieldSequence.TextOnlyEditable = false
        Me.dfSampleFieldSequence.ToolTipText = ""
        Me.dfSampleFieldSequence.Valence = 0
        Me.dfSampleFieldSequence.Value = ""
        '
        'pbLoadFileSample
        '
        Me.pbLoadFileSample.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbLoadFileSample.AutoEllipsis = true
        Me.pbLoadFileSample.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbLoadFileSample.Code = Nothing
        Me.pbLoadFileSample.Editable = false
        Me.pbLoadFileSample.File = Nothing
        Me.pbLoadFileSample.FileFilter = Nothing
        Me.pbLoadFileSample.FitToGrid = false
        Me.pbLoadFileSample.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbLoadFileSample.FixLanguage = false
        Me.pbLoadFileSample.HelpKeyword = Nothing
        Me.pbLoadFileSample.HelpNamespace = ""
        Me.pbLoadFileSample.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLoadFileSample.HelpString = ""
        Me.pbLoadFileSample.Location = New System.Drawing.Point(590, 22)
        Me.pbLoadFileSample.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbLoadFileSample.Mark = false
        Me.pbLoadFileSample.Name = "pbLoadFileSample"
        Me.pbLoadFileSample.Picture = Controls1.PushButton.ePicture.Index_Ascending
        Me.pbLoadFileSample.ReducedEditable = false
        Me.pbLoadFileSample.Report = Nothing
        Me.pbLoadFileSample.ShowHelp = false
        Me.pbLoadFileSample.Size = New System.Drawing.Size(304, 29)
        Me.pbLoadFileSample.TabIndex = 1
        Me.pbLoadFileSample.Text = "Beispieldatei zur Zuordnung laden"
        Me.pbLoadFileSample.TextOnlyEditable = false
        Me.pbLoadFileSample.ToolTipText = ""
        Me.pbLoadFileSample.TransparentColor = "#D4D0C8"
        Me.pbLoadFileSample.UserdefindPicture = Nothing
        Me.pbLoadFileSample.UseVisualStyleBackColor = true
        Me.pbLoadFileSample.Valence = 0
        '
        'lbMappingFieldsInfo
        '
        Me.lbMappingFieldsInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbMappingFieldsInfo.AutoEllipsis = true
        Me.lbMappingFieldsInfo.Editable = false
        Me.lbMappingFieldsInfo.FitToGrid = false
        Me.lbMappingFieldsInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMappingFieldsInfo.FixLanguage = false
        Me.lbMappingFieldsInfo.Glass = false
        Me.lbMappingFieldsInfo.Heading = false
        Me.lbMappingFieldsInfo.HelpKeyword = Nothing
        Me.lbMappingFieldsInfo.HelpNamespace = Nothing
        Me.lbMappingFieldsInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMappingFieldsInfo.HelpString = Nothing
        Me.lbMappingFieldsInfo.Location = New System.Drawing.Point(7, 276)
        Me.lbMappingFieldsInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMappingFieldsInfo.Mark = false
        Me.lbMappingFieldsInfo.Name = "lbMappingFieldsInfo"
        Me.lbMappingFieldsInfo.ReducedEditable = false
        Me.lbMappingFieldsInfo.ShowHelp = false
        Me.lbMappingFieldsInfo.Size = New System.Drawing.Size(888, 15)
        Me.lbMappingFieldsInfo.TabIndex = 4
        Me.lbMappingFieldsInfo.Text = "(Wählen Sie mit der linken Maustaste das Feld aus und benutzen Sie anschließend d"& _ 
            "ie rechte Maustaste um die Eingabefelder zuzuorden)"
        Me.lbMappingFieldsInfo.TextOnlyEditable = false
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = false
        Me.tblData.AllowUserToDeleteRows = false
        Me.tblData.AllowUserToResizeColumns = false
        Me.tblData.AllowUserToResizeRows = false
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Location = New System.Drawing.Point(10, 84)
        Me.tblData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData.MultiSelect = false
        Me.tblData.Name = "tblData"
        Me.tblData.ReadOnly = true
        Me.tblData.RowHeadersVisible = false
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.ShowCellToolTips = false
        Me.tblData.Size = New System.Drawing.Size(884, 177)
        Me.tblData.TabIndex = 3
        Me.tblData.TabStop = false
        '
        'mnuFields
        '
        Me.mnuFields.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuDelete, Me.mnuDeleteSeparator})
        Me.mnuFields.Name = "mnuFields"
        Me.mnuFields.Size = New System.Drawing.Size(179, 32)
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"),System.Drawing.Image)
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(178, 22)
        Me.mnuDelete.Text = "Zuordnung löschen"
        '
        'mnuDeleteSeparator
        '
        Me.mnuDeleteSeparator.Name = "mnuDeleteSeparator"
        Me.mnuDeleteSeparator.Size = New System.Drawing.Size(175, 6)
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = true
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Editable = false
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = false
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = false
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(812, 610)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = false
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Index_Ascending
        Me.pbCancel.ReducedEditable = false
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = false
        Me.pbCancel.Size = New System.Drawing.Size(97, 29)
        Me.pbCancel.TabIndex = 6
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = false
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = true
        Me.pbCancel.Valence = 0
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = true
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbSave.Code = Nothing
        Me.pbSave.Editable = false
        Me.pbSave.File = Nothing
        Me.pbSave.FileFilter = Nothing
        Me.pbSave.FitToGrid = false
        Me.pbSave.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSave.FixLanguage = false
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = ""
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = ""
        Me.pbSave.Location = New System.Drawing.Point(10, 610)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = false
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Index_Ascending
        Me.pbSave.ReducedEditable = false
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = false
        Me.pbSave.Size = New System.Drawing.Size(97, 29)
        Me.pbSave.TabIndex = 5
        Me.pbSave.Text = "&Speichern"
        Me.pbSave.TextOnlyEditable = false
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = true
        Me.pbSave.Valence = 0
        '
        'ofdLoad
        '
        Me.ofdLoad.Title = "Auswahl Datendatei"
        '
        'frMappingSample
        '
        Me.frMappingSample.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.frMappingSample.Controls.Add(Me.rbMappingHl7)
        Me.frMappingSample.Controls.Add(Me.rbMappingCsv)
        Me.frMappingSample.Controls.Add(Me.pbMappingSampleHelp)
        Me.frMappingSample.Controls.Add(Me.coMappingCsvDelimiter)
        Me.frMappingSample.Controls.Add(Me.cbMappingCsvFistLineHeader)
        Me.frMappingSample.Controls.Add(Me.lbMappingCsvDelimiter)
        Me.frMappingSample.Controls.Add(Me.dfMappingCsvTextQualifier)
        Me.frMappingSample.Controls.Add(Me.lbMappingCsvTextQualifier)
        Me.frMappingSample.Editable = false
        Me.frMappingSample.FitToGrid = false
        Me.frMappingSample.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMappingSample.FixLanguage = false
        Me.frMappingSample.Glass = false
        Me.frMappingSample.Location = New System.Drawing.Point(7, 210)
        Me.frMappingSample.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMappingSample.Mark = false
        Me.frMappingSample.Name = "frMappingSample"
        Me.frMappingSample.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMappingSample.ReducedEditable = false
        Me.frMappingSample.Root = false
        Me.frMappingSample.Size = New System.Drawing.Size(902, 82)
        Me.frMappingSample.TabIndex = 3
        Me.frMappingSample.TabStop = false
        Me.frMappingSample.Text = "Einstellungen Beispieldatei"
        Me.frMappingSample.TextOnlyEditable = false
        Me.frMappingSample.TranslateDeleteQuestion = ""
        '
        'rbMappingHl7
        '
        Me.rbMappingHl7.AutoSize = true
        Me.rbMappingHl7.Code = Nothing
        Me.rbMappingHl7.Editable = false
        Me.rbMappingHl7.FitToGrid = false
        Me.rbMappingHl7.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbMappingHl7.FixLanguage = false
        Me.rbMappingHl7.Glass = false
        Me.rbMappingHl7.GroupName = Nothing
        Me.rbMappingHl7.HelpKeyword = Nothing
        Me.rbMappingHl7.HelpNamespace = Nothing
        Me.rbMappingHl7.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbMappingHl7.HelpString = Nothing
        Me.rbMappingHl7.Location = New System.Drawing.Point(89, 22)
        Me.rbMappingHl7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbMappingHl7.Mark = false
        Me.rbMappingHl7.Name = "rbMappingHl7"
        Me.rbMappingHl7.OldName = ""
        Me.rbMappingHl7.ReducedEditable = false
        Me.rbMappingHl7.ShowHelp = false
        Me.rbMappingHl7.Size = New System.Drawing.Size(46, 19)
        Me.rbMappingHl7.TabIndex = 1
        Me.rbMappingHl7.Text = "HL7"
        Me.rbMappingHl7.TextOnlyEditable = false
        Me.rbMappingHl7.ToolTipText = ""
        Me.rbMappingHl7.UseVisualStyleBackColor = true
        Me.rbMappingHl7.Valence = 0
        '
        'rbMappingCsv
        '
        Me.rbMappingCsv.AutoSize = true
        Me.rbMappingCsv.Checked = true
        Me.rbMappingCsv.Code = Nothing
        Me.rbMappingCsv.Editable = false
        Me.rbMappingCsv.FitToGrid = false
        Me.rbMappingCsv.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbMappingCsv.FixLanguage = false
        Me.rbMappingCsv.Glass = false
        Me.rbMappingCsv.GroupName = Nothing
        Me.rbMappingCsv.HelpKeyword = Nothing
        Me.rbMappingCsv.HelpNamespace = Nothing
        Me.rbMappingCsv.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbMappingCsv.HelpString = Nothing
        Me.rbMappingCsv.Location = New System.Drawing.Point(14, 22)
        Me.rbMappingCsv.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbMappingCsv.Mark = false
        Me.rbMappingCsv.Name = "rbMappingCsv"
        Me.rbMappingCsv.OldName = ""
        Me.rbMappingCsv.ReducedEditable = false
        Me.rbMappingCsv.ShowHelp = false
        Me.rbMappingCsv.Size = New System.Drawing.Size(46, 19)
        Me.rbMappingCsv.TabIndex = 0
        Me.rbMappingCsv.TabStop = true
        Me.rbMappingCsv.Text = "CSV"
        Me.rbMappingCsv.TextOnlyEditable = false
        Me.rbMappingCsv.ToolTipText = ""
        Me.rbMappingCsv.UseVisualStyleBackColor = true
        Me.rbMappingCsv.Valence = 0
        '
        'pbMappingSampleHelp
        '
        Me.pbMappingSampleHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbMappingSampleHelp.AutoEllipsis = true
        Me.pbMappingSampleHelp.ButtonType = Controls1.PushButton.eButtonType.Button_Default
        Me.pbMappingSampleHelp.Code = Nothing
        Me.pbMappingSampleHelp.Editable = false
        Me.pbMappingSampleHelp.File = Nothing
        Me.pbMappingSampleHelp.FileFilter = Nothing
        Me.pbMappingSampleHelp.FitToGrid = false
        Me.pbMappingSampleHelp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMappingSampleHelp.FixLanguage = false
        Me.pbMappingSampleHelp.HelpKeyword = Nothing
        Me.pbMappingSampleHelp.HelpNamespace = Nothing
        Me.pbMappingSampleHelp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMappingSampleHelp.HelpString = Nothing
        Me.pbMappingSampleHelp.Image = CType(resources.GetObject("pbMappingSampleHelp.Image"),System.Drawing.Image)
        Me.pbMappingSampleHelp.Location = New System.Drawing.Point(866, 14)
        Me.pbMappingSampleHelp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMappingSampleHelp.Mark = false
        Me.pbMappingSampleHelp.Name = "pbMappingSampleHelp"
        Me.pbMappingSampleHelp.Picture = Controls1.PushButton.ePicture.Question_Mark
        Me.pbMappingSampleHelp.ReducedEditable = false
        Me.pbMappingSampleHelp.Report = Nothing
        Me.pbMappingSampleHelp.ShowHelp = false
        Me.pbMappingSampleHelp.Size = New System.Drawing.Size(28, 28)
        Me.pbMappingSampleHelp.TabIndex = 1
        Me.pbMappingSampleHelp.TextOnlyEditable = false
        Me.pbMappingSampleHelp.ToolTipText = "Hilfe"
        Me.pbMappingSampleHelp.TransparentColor = "#D4D0C8"
        Me.pbMappingSampleHelp.UserdefindPicture = Nothing
        Me.pbMappingSampleHelp.UseVisualStyleBackColor = true
        Me.pbMappingSampleHelp.Valence = 0
        '
        'ImportExportDataMapping
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 647)
        Me.Controls.Add(Me.frMappingSample)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.frMappingFields)
        Me.Controls.Add(Me.frMappingTable)
        Me.Controls.Add(Me.frmMappingFileOptions)
        Me.DoubleBuffered = true
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ImportExportDataMapping"
        Me.Text = "Datenimport Feldzuordnung"
        Me.frmMappingFileOptions.ResumeLayout(false)
        Me.frmMappingFileOptions.PerformLayout
        Me.frMappingTable.ResumeLayout(false)
        Me.frMappingTable.PerformLayout
        CType(Me.NumericUpDown1,System.ComponentModel.ISupportInitialize).EndInit
        Me.frMappingFields.ResumeLayout(false)
        Me.frMappingFields.PerformLayout
        CType(Me.tblData,System.ComponentModel.ISupportInitialize).EndInit
        Me.mnuFields.ResumeLayout(false)
        Me.frMappingSample.ResumeLayout(false)
        Me.frMappingSample.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents frmMappingFileOptions As Controls1.Frame
    Friend WithEvents lbMappingCsvDelimiter As Controls1.Label
    Friend WithEvents dfMappingFileFilter As Controls1.DataField
    Friend WithEvents lbMappingFileFilter As Controls1.Label
    Friend WithEvents pbMMappingDataFolderDelete As Controls1.PushButton
    Friend WithEvents lbMappingDataFolder As Controls1.Label
    Friend WithEvents pbMappingDataFolderSearch As Controls1.PushButton
    Friend WithEvents dfMappingDataFolder As Controls1.DataField
    Friend WithEvents pbMappingFileFilter As Controls1.PushButton
    Friend WithEvents cMappingDeleteFilesAfterImport As Controls1.CheckBox
    Friend WithEvents frMappingTable As Controls1.Frame
    Friend WithEvents coMappingTable As Controls1.ComboBox
    Friend WithEvents frMappingFields As Controls1.Frame
    Friend WithEvents lbMappingFieldsInfo As Controls1.Label
    Friend WithEvents tblData As System.Windows.Forms.DataGridView
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents cbMappingActive As Controls1.CheckBox
    Friend WithEvents dfMappingCsvTextQualifier As Controls1.DataField
    Friend WithEvents cbMappingCsvFistLineHeader As Controls1.CheckBox
    Friend WithEvents lbMappingCsvTextQualifier As Controls1.Label
    Friend WithEvents pbLoadFileSample As Controls1.PushButton
    Friend WithEvents ofdLoad As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dfSampleFieldSequence As Controls1.DataField
    Friend WithEvents coMappingCsvDelimiter As Controls1.ComboBox
    Friend WithEvents mnuFields As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cbShowEmptyRows As Controls1.CheckBox
    Friend WithEvents Label1 As Controls1.Label
    Friend WithEvents PushButton1 As Controls1.PushButton
    Friend WithEvents NumericUpDown1 As Controls1.NumericUpDown
    Friend WithEvents lbMappingRank As Controls1.Label
    Friend WithEvents pbMappingNew As Controls1.PushButton
    Friend WithEvents coMapping As Controls1.ComboBox
    Friend WithEvents lbMapping As Controls1.Label
    Friend WithEvents pbMappingDelete As Controls1.PushButton
    Friend WithEvents frMappingSample As Controls1.Frame
    Friend WithEvents pbMappingSampleHelp As Controls1.PushButton
    Friend WithEvents rbMappingHl7 As Controls1.RadioButton
    Friend WithEvents rbMappingCsv As Controls1.RadioButton
End Class
