<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportExportDbInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportExportDbInfo))
        Me.pgbLoad = New System.Windows.Forms.ProgressBar()
        Me.pbCancel = New Controls1.PushButton()
        Me.lbMain = New Controls1.Frame()
        Me.coUpdatable = New Controls1.ComboBox()
        Me.dfUpdatable = New Controls1.DataField()
        Me.lbUpdatable = New Controls1.Label()
        Me.coReports = New Controls1.ComboBox()
        Me.lbReports = New Controls1.Label()
        Me.dfNumberOfReports = New Controls1.DataField()
        Me.lbNumberOfReports = New Controls1.Label()
        Me.dfReportDb = New Controls1.DataField()
        Me.lbReportDb = New Controls1.Label()
        Me.frActualReportRows = New Controls1.Frame()
        Me.lbOldestModification = New Controls1.Label()
        Me.dfOldestModification = New Controls1.DataField()
        Me.lbEntries = New Controls1.Label()
        Me.dfEntries = New Controls1.DataField()
        Me.lbLastModification = New Controls1.Label()
        Me.lbNewestEnty = New Controls1.Label()
        Me.lbOldestEntry = New Controls1.Label()
        Me.dfLastModification = New Controls1.DataField()
        Me.dfNewestEntry = New Controls1.DataField()
        Me.dfOldestEntry = New Controls1.DataField()
        Me.dfDetetedDataEntries = New Controls1.DataField()
        Me.lbDetetedDataEntries = New Controls1.Label()
        Me.dfActualPrimaryKeys = New Controls1.DataField()
        Me.dfActualDataEntries = New Controls1.DataField()
        Me.lbActualPrimaryKeys = New Controls1.Label()
        Me.lbActualDataEntries = New Controls1.Label()
        Me.lbMain.SuspendLayout()
        Me.frActualReportRows.SuspendLayout()
        Me.SuspendLayout()
        '
        'pgbLoad
        '
        Me.pgbLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pgbLoad.Location = New System.Drawing.Point(12, 288)
        Me.pgbLoad.Name = "pgbLoad"
        Me.pgbLoad.Size = New System.Drawing.Size(100, 23)
        Me.pgbLoad.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgbLoad.TabIndex = 2
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.[Default]
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = Nothing
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = Nothing
        Me.pbCancel.Location = New System.Drawing.Point(431, 288)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.[Default]
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(75, 23)
        Me.pbCancel.TabIndex = 3
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'lbMain
        '
        Me.lbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbMain.Controls.Add(Me.coUpdatable)
        Me.lbMain.Controls.Add(Me.dfUpdatable)
        Me.lbMain.Controls.Add(Me.lbUpdatable)
        Me.lbMain.Controls.Add(Me.coReports)
        Me.lbMain.Controls.Add(Me.lbReports)
        Me.lbMain.Controls.Add(Me.dfNumberOfReports)
        Me.lbMain.Controls.Add(Me.lbNumberOfReports)
        Me.lbMain.Controls.Add(Me.dfReportDb)
        Me.lbMain.Controls.Add(Me.lbReportDb)
        Me.lbMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMain.Editable = False
        Me.lbMain.FitToGrid = False
        Me.lbMain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMain.FixLanguage = False
        Me.lbMain.Glass = False
        Me.lbMain.Location = New System.Drawing.Point(12, 11)
        Me.lbMain.Mark = False
        Me.lbMain.Name = "lbMain"
        Me.lbMain.ReducedEditable = False
        Me.lbMain.Root = False
        Me.lbMain.Size = New System.Drawing.Size(494, 105)
        Me.lbMain.TabIndex = 0
        Me.lbMain.TabStop = False
        Me.lbMain.Text = "Einstellungen"
        Me.lbMain.TextOnlyEditable = False
        Me.lbMain.TranslateDeleteQuestion = ""
        '
        'coUpdatable
        '
        Me.coUpdatable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coUpdatable.AutoCompleteInList = False
        Me.coUpdatable.BackColor = System.Drawing.SystemColors.Window
        Me.coUpdatable.Code = Nothing
        Me.coUpdatable.DropDownListAlternativeDrawMode = False
        Me.coUpdatable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coUpdatable.Editable = False
        Me.coUpdatable.FitToGrid = False
        Me.coUpdatable.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coUpdatable.FixLanguage = False
        Me.coUpdatable.FormattingEnabled = True
        Me.coUpdatable.HelpKeyword = Nothing
        Me.coUpdatable.HelpNamespace = Nothing
        Me.coUpdatable.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coUpdatable.HelpString = Nothing
        Me.coUpdatable.LanguageBox = False
        Me.coUpdatable.Location = New System.Drawing.Point(276, 74)
        Me.coUpdatable.Mark = False
        Me.coUpdatable.Name = "coUpdatable"
        Me.coUpdatable.NoTextSearchPatch = False
        Me.coUpdatable.OldName = ""
        Me.coUpdatable.PrimaryKey = False
        Me.coUpdatable.PrimaryKeyIndex = 0
        Me.coUpdatable.PrimayKeyList = False
        Me.coUpdatable.PrimayKeyListEmptyEntry = False
        Me.coUpdatable.ReadOnly = False
        Me.coUpdatable.ReducedEditable = False
        Me.coUpdatable.ShowHelp = False
        Me.coUpdatable.Size = New System.Drawing.Size(206, 21)
        Me.coUpdatable.SqlStatement = Nothing
        Me.coUpdatable.TabIndex = 8
        Me.coUpdatable.TextOnlyEditable = False
        Me.coUpdatable.ToolTipText = ""
        '
        'dfUpdatable
        '
        Me.dfUpdatable.AutoTime = False
        Me.dfUpdatable.BackColor = System.Drawing.SystemColors.Control
        Me.dfUpdatable.Code = Nothing
        Me.dfUpdatable.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfUpdatable.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfUpdatable.Editable = False
        Me.dfUpdatable.ErrorProvider = True
        Me.dfUpdatable.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfUpdatable.FitToGrid = False
        Me.dfUpdatable.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfUpdatable.FixLanguage = False
        Me.dfUpdatable.Format = ""
        Me.dfUpdatable.HelpKeyword = Nothing
        Me.dfUpdatable.HelpNamespace = Nothing
        Me.dfUpdatable.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfUpdatable.HelpString = Nothing
        Me.dfUpdatable.Location = New System.Drawing.Point(243, 74)
        Me.dfUpdatable.Mark = False
        Me.dfUpdatable.Mask = ""
        Me.dfUpdatable.MaxValue = 0.0R
        Me.dfUpdatable.MinValue = 0.0R
        Me.dfUpdatable.Name = "dfUpdatable"
        Me.dfUpdatable.OldName = ""
        Me.dfUpdatable.PrimaryKey = False
        Me.dfUpdatable.PrimaryKeyIndex = 0
        Me.dfUpdatable.ReadOnly = True
        Me.dfUpdatable.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfUpdatable.ReadOnlyField = True
        Me.dfUpdatable.ReducedEditable = False
        Me.dfUpdatable.ShowHelp = False
        Me.dfUpdatable.Size = New System.Drawing.Size(27, 20)
        Me.dfUpdatable.SubMask = ""
        Me.dfUpdatable.TabIndex = 7
        Me.dfUpdatable.TextOnlyEditable = False
        Me.dfUpdatable.ToolTipText = ""
        Me.dfUpdatable.Valence = 0
        Me.dfUpdatable.Value = ""
        '
        'lbUpdatable
        '
        Me.lbUpdatable.AutoSize = True
        Me.lbUpdatable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbUpdatable.Editable = False
        Me.lbUpdatable.FitToGrid = False
        Me.lbUpdatable.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbUpdatable.FixLanguage = False
        Me.lbUpdatable.Glass = False
        Me.lbUpdatable.Heading = False
        Me.lbUpdatable.HelpKeyword = Nothing
        Me.lbUpdatable.HelpNamespace = Nothing
        Me.lbUpdatable.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbUpdatable.HelpString = Nothing
        Me.lbUpdatable.Location = New System.Drawing.Point(6, 78)
        Me.lbUpdatable.Mark = False
        Me.lbUpdatable.Name = "lbUpdatable"
        Me.lbUpdatable.ReducedEditable = False
        Me.lbUpdatable.ShowHelp = False
        Me.lbUpdatable.Size = New System.Drawing.Size(210, 13)
        Me.lbUpdatable.TabIndex = 6
        Me.lbUpdatable.Text = "Aus der Datenbank aktualisierbare Reports"
        Me.lbUpdatable.TextOnlyEditable = False
        '
        'coReports
        '
        Me.coReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coReports.AutoCompleteInList = False
        Me.coReports.BackColor = System.Drawing.SystemColors.Window
        Me.coReports.Code = Nothing
        Me.coReports.DropDownListAlternativeDrawMode = False
        Me.coReports.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coReports.Editable = False
        Me.coReports.FitToGrid = False
        Me.coReports.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coReports.FixLanguage = False
        Me.coReports.FormattingEnabled = True
        Me.coReports.HelpKeyword = Nothing
        Me.coReports.HelpNamespace = Nothing
        Me.coReports.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coReports.HelpString = Nothing
        Me.coReports.LanguageBox = False
        Me.coReports.Location = New System.Drawing.Point(276, 46)
        Me.coReports.Mark = False
        Me.coReports.Name = "coReports"
        Me.coReports.NoTextSearchPatch = False
        Me.coReports.OldName = ""
        Me.coReports.PrimaryKey = False
        Me.coReports.PrimaryKeyIndex = 0
        Me.coReports.PrimayKeyList = False
        Me.coReports.PrimayKeyListEmptyEntry = False
        Me.coReports.ReadOnly = False
        Me.coReports.ReducedEditable = False
        Me.coReports.ShowHelp = False
        Me.coReports.Size = New System.Drawing.Size(206, 21)
        Me.coReports.SqlStatement = Nothing
        Me.coReports.TabIndex = 5
        Me.coReports.TextOnlyEditable = False
        Me.coReports.ToolTipText = ""
        '
        'lbReports
        '
        Me.lbReports.AutoSize = True
        Me.lbReports.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbReports.Editable = False
        Me.lbReports.FitToGrid = False
        Me.lbReports.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReports.FixLanguage = False
        Me.lbReports.Glass = False
        Me.lbReports.Heading = False
        Me.lbReports.HelpKeyword = Nothing
        Me.lbReports.HelpNamespace = Nothing
        Me.lbReports.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReports.HelpString = Nothing
        Me.lbReports.Location = New System.Drawing.Point(172, 49)
        Me.lbReports.Mark = False
        Me.lbReports.Name = "lbReports"
        Me.lbReports.ReducedEditable = False
        Me.lbReports.ShowHelp = False
        Me.lbReports.Size = New System.Drawing.Size(98, 13)
        Me.lbReports.TabIndex = 4
        Me.lbReports.Text = "Enthaltene Reports"
        Me.lbReports.TextOnlyEditable = False
        '
        'dfNumberOfReports
        '
        Me.dfNumberOfReports.AutoTime = False
        Me.dfNumberOfReports.BackColor = System.Drawing.SystemColors.Control
        Me.dfNumberOfReports.Code = Nothing
        Me.dfNumberOfReports.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNumberOfReports.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfNumberOfReports.Editable = False
        Me.dfNumberOfReports.ErrorProvider = True
        Me.dfNumberOfReports.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfNumberOfReports.FitToGrid = False
        Me.dfNumberOfReports.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNumberOfReports.FixLanguage = False
        Me.dfNumberOfReports.Format = ""
        Me.dfNumberOfReports.HelpKeyword = Nothing
        Me.dfNumberOfReports.HelpNamespace = Nothing
        Me.dfNumberOfReports.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNumberOfReports.HelpString = Nothing
        Me.dfNumberOfReports.Location = New System.Drawing.Point(129, 46)
        Me.dfNumberOfReports.Mark = False
        Me.dfNumberOfReports.Mask = ""
        Me.dfNumberOfReports.MaxValue = 0.0R
        Me.dfNumberOfReports.MinValue = 0.0R
        Me.dfNumberOfReports.Name = "dfNumberOfReports"
        Me.dfNumberOfReports.OldName = ""
        Me.dfNumberOfReports.PrimaryKey = False
        Me.dfNumberOfReports.PrimaryKeyIndex = 0
        Me.dfNumberOfReports.ReadOnly = True
        Me.dfNumberOfReports.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNumberOfReports.ReadOnlyField = True
        Me.dfNumberOfReports.ReducedEditable = False
        Me.dfNumberOfReports.ShowHelp = False
        Me.dfNumberOfReports.Size = New System.Drawing.Size(27, 20)
        Me.dfNumberOfReports.SubMask = ""
        Me.dfNumberOfReports.TabIndex = 3
        Me.dfNumberOfReports.TextOnlyEditable = False
        Me.dfNumberOfReports.ToolTipText = ""
        Me.dfNumberOfReports.Valence = 0
        Me.dfNumberOfReports.Value = ""
        '
        'lbNumberOfReports
        '
        Me.lbNumberOfReports.AutoSize = True
        Me.lbNumberOfReports.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNumberOfReports.Editable = False
        Me.lbNumberOfReports.FitToGrid = False
        Me.lbNumberOfReports.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNumberOfReports.FixLanguage = False
        Me.lbNumberOfReports.Glass = False
        Me.lbNumberOfReports.Heading = False
        Me.lbNumberOfReports.HelpKeyword = Nothing
        Me.lbNumberOfReports.HelpNamespace = Nothing
        Me.lbNumberOfReports.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNumberOfReports.HelpString = Nothing
        Me.lbNumberOfReports.Location = New System.Drawing.Point(6, 49)
        Me.lbNumberOfReports.Mark = False
        Me.lbNumberOfReports.Name = "lbNumberOfReports"
        Me.lbNumberOfReports.ReducedEditable = False
        Me.lbNumberOfReports.ShowHelp = False
        Me.lbNumberOfReports.Size = New System.Drawing.Size(79, 13)
        Me.lbNumberOfReports.TabIndex = 2
        Me.lbNumberOfReports.Text = "Anzahl Reports"
        Me.lbNumberOfReports.TextOnlyEditable = False
        '
        'dfReportDb
        '
        Me.dfReportDb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfReportDb.AutoTime = False
        Me.dfReportDb.BackColor = System.Drawing.SystemColors.Control
        Me.dfReportDb.Code = Nothing
        Me.dfReportDb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfReportDb.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfReportDb.Editable = False
        Me.dfReportDb.ErrorProvider = True
        Me.dfReportDb.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfReportDb.FitToGrid = False
        Me.dfReportDb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfReportDb.FixLanguage = False
        Me.dfReportDb.Format = ""
        Me.dfReportDb.HelpKeyword = Nothing
        Me.dfReportDb.HelpNamespace = Nothing
        Me.dfReportDb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfReportDb.HelpString = Nothing
        Me.dfReportDb.Location = New System.Drawing.Point(129, 20)
        Me.dfReportDb.Mark = False
        Me.dfReportDb.Mask = ""
        Me.dfReportDb.MaxValue = 0.0R
        Me.dfReportDb.MinValue = 0.0R
        Me.dfReportDb.Name = "dfReportDb"
        Me.dfReportDb.OldName = ""
        Me.dfReportDb.PrimaryKey = False
        Me.dfReportDb.PrimaryKeyIndex = 0
        Me.dfReportDb.ReadOnly = True
        Me.dfReportDb.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfReportDb.ReadOnlyField = True
        Me.dfReportDb.ReducedEditable = False
        Me.dfReportDb.ShowHelp = False
        Me.dfReportDb.Size = New System.Drawing.Size(353, 20)
        Me.dfReportDb.SubMask = ""
        Me.dfReportDb.TabIndex = 1
        Me.dfReportDb.TextOnlyEditable = False
        Me.dfReportDb.ToolTipText = ""
        Me.dfReportDb.Valence = 0
        Me.dfReportDb.Value = ""
        '
        'lbReportDb
        '
        Me.lbReportDb.AutoSize = True
        Me.lbReportDb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbReportDb.Editable = False
        Me.lbReportDb.FitToGrid = False
        Me.lbReportDb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReportDb.FixLanguage = False
        Me.lbReportDb.Glass = False
        Me.lbReportDb.Heading = False
        Me.lbReportDb.HelpKeyword = Nothing
        Me.lbReportDb.HelpNamespace = Nothing
        Me.lbReportDb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReportDb.HelpString = Nothing
        Me.lbReportDb.Location = New System.Drawing.Point(6, 23)
        Me.lbReportDb.Mark = False
        Me.lbReportDb.Name = "lbReportDb"
        Me.lbReportDb.ReducedEditable = False
        Me.lbReportDb.ShowHelp = False
        Me.lbReportDb.Size = New System.Drawing.Size(93, 13)
        Me.lbReportDb.TabIndex = 0
        Me.lbReportDb.Text = "Export Datenbank"
        Me.lbReportDb.TextOnlyEditable = False
        '
        'frActualReportRows
        '
        Me.frActualReportRows.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frActualReportRows.Controls.Add(Me.lbOldestModification)
        Me.frActualReportRows.Controls.Add(Me.dfOldestModification)
        Me.frActualReportRows.Controls.Add(Me.lbEntries)
        Me.frActualReportRows.Controls.Add(Me.dfEntries)
        Me.frActualReportRows.Controls.Add(Me.lbLastModification)
        Me.frActualReportRows.Controls.Add(Me.lbNewestEnty)
        Me.frActualReportRows.Controls.Add(Me.lbOldestEntry)
        Me.frActualReportRows.Controls.Add(Me.dfLastModification)
        Me.frActualReportRows.Controls.Add(Me.dfNewestEntry)
        Me.frActualReportRows.Controls.Add(Me.dfOldestEntry)
        Me.frActualReportRows.Controls.Add(Me.dfDetetedDataEntries)
        Me.frActualReportRows.Controls.Add(Me.lbDetetedDataEntries)
        Me.frActualReportRows.Controls.Add(Me.dfActualPrimaryKeys)
        Me.frActualReportRows.Controls.Add(Me.dfActualDataEntries)
        Me.frActualReportRows.Controls.Add(Me.lbActualPrimaryKeys)
        Me.frActualReportRows.Controls.Add(Me.lbActualDataEntries)
        Me.frActualReportRows.Cursor = System.Windows.Forms.Cursors.Default
        Me.frActualReportRows.Editable = False
        Me.frActualReportRows.FitToGrid = False
        Me.frActualReportRows.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frActualReportRows.FixLanguage = False
        Me.frActualReportRows.Glass = False
        Me.frActualReportRows.Location = New System.Drawing.Point(12, 122)
        Me.frActualReportRows.Mark = False
        Me.frActualReportRows.Name = "frActualReportRows"
        Me.frActualReportRows.ReducedEditable = False
        Me.frActualReportRows.Root = False
        Me.frActualReportRows.Size = New System.Drawing.Size(494, 157)
        Me.frActualReportRows.TabIndex = 1
        Me.frActualReportRows.TabStop = False
        Me.frActualReportRows.Text = "Datensätze"
        Me.frActualReportRows.TextOnlyEditable = False
        Me.frActualReportRows.TranslateDeleteQuestion = ""
        '
        'lbOldestModification
        '
        Me.lbOldestModification.AutoSize = True
        Me.lbOldestModification.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbOldestModification.Editable = False
        Me.lbOldestModification.FitToGrid = False
        Me.lbOldestModification.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOldestModification.FixLanguage = False
        Me.lbOldestModification.Glass = False
        Me.lbOldestModification.Heading = False
        Me.lbOldestModification.HelpKeyword = Nothing
        Me.lbOldestModification.HelpNamespace = Nothing
        Me.lbOldestModification.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOldestModification.HelpString = Nothing
        Me.lbOldestModification.Location = New System.Drawing.Point(6, 130)
        Me.lbOldestModification.Mark = False
        Me.lbOldestModification.Name = "lbOldestModification"
        Me.lbOldestModification.ReducedEditable = False
        Me.lbOldestModification.ShowHelp = False
        Me.lbOldestModification.Size = New System.Drawing.Size(108, 13)
        Me.lbOldestModification.TabIndex = 14
        Me.lbOldestModification.Text = "Älteste Aktualisierung"
        Me.lbOldestModification.TextOnlyEditable = False
        '
        'dfOldestModification
        '
        Me.dfOldestModification.AutoTime = False
        Me.dfOldestModification.BackColor = System.Drawing.SystemColors.Control
        Me.dfOldestModification.Code = Nothing
        Me.dfOldestModification.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOldestModification.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfOldestModification.Editable = False
        Me.dfOldestModification.ErrorProvider = True
        Me.dfOldestModification.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfOldestModification.FitToGrid = False
        Me.dfOldestModification.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOldestModification.FixLanguage = False
        Me.dfOldestModification.Format = ""
        Me.dfOldestModification.HelpKeyword = Nothing
        Me.dfOldestModification.HelpNamespace = Nothing
        Me.dfOldestModification.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOldestModification.HelpString = Nothing
        Me.dfOldestModification.Location = New System.Drawing.Point(128, 126)
        Me.dfOldestModification.Mark = False
        Me.dfOldestModification.Mask = ""
        Me.dfOldestModification.MaxValue = 0.0R
        Me.dfOldestModification.MinValue = 0.0R
        Me.dfOldestModification.Name = "dfOldestModification"
        Me.dfOldestModification.OldName = ""
        Me.dfOldestModification.PrimaryKey = False
        Me.dfOldestModification.PrimaryKeyIndex = 0
        Me.dfOldestModification.ReadOnly = True
        Me.dfOldestModification.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfOldestModification.ReadOnlyField = True
        Me.dfOldestModification.ReducedEditable = False
        Me.dfOldestModification.ShowHelp = False
        Me.dfOldestModification.Size = New System.Drawing.Size(100, 20)
        Me.dfOldestModification.SubMask = ""
        Me.dfOldestModification.TabIndex = 15
        Me.dfOldestModification.TextOnlyEditable = False
        Me.dfOldestModification.ToolTipText = ""
        Me.dfOldestModification.Valence = 0
        Me.dfOldestModification.Value = ""
        '
        'lbEntries
        '
        Me.lbEntries.AutoSize = True
        Me.lbEntries.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbEntries.Editable = False
        Me.lbEntries.FitToGrid = False
        Me.lbEntries.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEntries.FixLanguage = False
        Me.lbEntries.Glass = False
        Me.lbEntries.Heading = False
        Me.lbEntries.HelpKeyword = Nothing
        Me.lbEntries.HelpNamespace = Nothing
        Me.lbEntries.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEntries.HelpString = Nothing
        Me.lbEntries.Location = New System.Drawing.Point(6, 77)
        Me.lbEntries.Mark = False
        Me.lbEntries.Name = "lbEntries"
        Me.lbEntries.ReducedEditable = False
        Me.lbEntries.ShowHelp = False
        Me.lbEntries.Size = New System.Drawing.Size(96, 13)
        Me.lbEntries.TabIndex = 6
        Me.lbEntries.Text = "Einträge insgesamt"
        Me.lbEntries.TextOnlyEditable = False
        '
        'dfEntries
        '
        Me.dfEntries.AutoTime = False
        Me.dfEntries.BackColor = System.Drawing.SystemColors.Control
        Me.dfEntries.Code = Nothing
        Me.dfEntries.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEntries.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfEntries.Editable = False
        Me.dfEntries.ErrorProvider = True
        Me.dfEntries.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfEntries.FitToGrid = False
        Me.dfEntries.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEntries.FixLanguage = False
        Me.dfEntries.Format = ""
        Me.dfEntries.HelpKeyword = Nothing
        Me.dfEntries.HelpNamespace = Nothing
        Me.dfEntries.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEntries.HelpString = Nothing
        Me.dfEntries.Location = New System.Drawing.Point(129, 74)
        Me.dfEntries.Mark = False
        Me.dfEntries.Mask = ""
        Me.dfEntries.MaxValue = 0.0R
        Me.dfEntries.MinValue = 0.0R
        Me.dfEntries.Name = "dfEntries"
        Me.dfEntries.OldName = ""
        Me.dfEntries.PrimaryKey = False
        Me.dfEntries.PrimaryKeyIndex = 0
        Me.dfEntries.ReadOnly = True
        Me.dfEntries.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfEntries.ReadOnlyField = True
        Me.dfEntries.ReducedEditable = False
        Me.dfEntries.ShowHelp = False
        Me.dfEntries.Size = New System.Drawing.Size(100, 20)
        Me.dfEntries.SubMask = ""
        Me.dfEntries.TabIndex = 7
        Me.dfEntries.TextOnlyEditable = False
        Me.dfEntries.ToolTipText = ""
        Me.dfEntries.Valence = 0
        Me.dfEntries.Value = ""
        '
        'lbLastModification
        '
        Me.lbLastModification.AutoSize = True
        Me.lbLastModification.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLastModification.Editable = False
        Me.lbLastModification.FitToGrid = False
        Me.lbLastModification.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLastModification.FixLanguage = False
        Me.lbLastModification.Glass = False
        Me.lbLastModification.Heading = False
        Me.lbLastModification.HelpKeyword = Nothing
        Me.lbLastModification.HelpNamespace = Nothing
        Me.lbLastModification.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLastModification.HelpString = Nothing
        Me.lbLastModification.Location = New System.Drawing.Point(247, 130)
        Me.lbLastModification.Mark = False
        Me.lbLastModification.Name = "lbLastModification"
        Me.lbLastModification.ReducedEditable = False
        Me.lbLastModification.ShowHelp = False
        Me.lbLastModification.Size = New System.Drawing.Size(105, 13)
        Me.lbLastModification.TabIndex = 12
        Me.lbLastModification.Text = "Letzte Aktualisierung"
        Me.lbLastModification.TextOnlyEditable = False
        '
        'lbNewestEnty
        '
        Me.lbNewestEnty.AutoSize = True
        Me.lbNewestEnty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbNewestEnty.Editable = False
        Me.lbNewestEnty.FitToGrid = False
        Me.lbNewestEnty.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNewestEnty.FixLanguage = False
        Me.lbNewestEnty.Glass = False
        Me.lbNewestEnty.Heading = False
        Me.lbNewestEnty.HelpKeyword = Nothing
        Me.lbNewestEnty.HelpNamespace = Nothing
        Me.lbNewestEnty.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNewestEnty.HelpString = Nothing
        Me.lbNewestEnty.Location = New System.Drawing.Point(247, 103)
        Me.lbNewestEnty.Mark = False
        Me.lbNewestEnty.Name = "lbNewestEnty"
        Me.lbNewestEnty.ReducedEditable = False
        Me.lbNewestEnty.ShowHelp = False
        Me.lbNewestEnty.Size = New System.Drawing.Size(95, 13)
        Me.lbNewestEnty.TabIndex = 10
        Me.lbNewestEnty.Text = "Neuster Datensatz"
        Me.lbNewestEnty.TextOnlyEditable = False
        '
        'lbOldestEntry
        '
        Me.lbOldestEntry.AutoSize = True
        Me.lbOldestEntry.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbOldestEntry.Editable = False
        Me.lbOldestEntry.FitToGrid = False
        Me.lbOldestEntry.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOldestEntry.FixLanguage = False
        Me.lbOldestEntry.Glass = False
        Me.lbOldestEntry.Heading = False
        Me.lbOldestEntry.HelpKeyword = Nothing
        Me.lbOldestEntry.HelpNamespace = Nothing
        Me.lbOldestEntry.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOldestEntry.HelpString = Nothing
        Me.lbOldestEntry.Location = New System.Drawing.Point(6, 103)
        Me.lbOldestEntry.Mark = False
        Me.lbOldestEntry.Name = "lbOldestEntry"
        Me.lbOldestEntry.ReducedEditable = False
        Me.lbOldestEntry.ShowHelp = False
        Me.lbOldestEntry.Size = New System.Drawing.Size(93, 13)
        Me.lbOldestEntry.TabIndex = 8
        Me.lbOldestEntry.Text = "Ältester Datensatz"
        Me.lbOldestEntry.TextOnlyEditable = False
        '
        'dfLastModification
        '
        Me.dfLastModification.AutoTime = False
        Me.dfLastModification.BackColor = System.Drawing.SystemColors.Control
        Me.dfLastModification.Code = Nothing
        Me.dfLastModification.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLastModification.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfLastModification.Editable = False
        Me.dfLastModification.ErrorProvider = True
        Me.dfLastModification.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfLastModification.FitToGrid = False
        Me.dfLastModification.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLastModification.FixLanguage = False
        Me.dfLastModification.Format = ""
        Me.dfLastModification.HelpKeyword = Nothing
        Me.dfLastModification.HelpNamespace = Nothing
        Me.dfLastModification.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLastModification.HelpString = Nothing
        Me.dfLastModification.Location = New System.Drawing.Point(382, 126)
        Me.dfLastModification.Mark = False
        Me.dfLastModification.Mask = ""
        Me.dfLastModification.MaxValue = 0.0R
        Me.dfLastModification.MinValue = 0.0R
        Me.dfLastModification.Name = "dfLastModification"
        Me.dfLastModification.OldName = ""
        Me.dfLastModification.PrimaryKey = False
        Me.dfLastModification.PrimaryKeyIndex = 0
        Me.dfLastModification.ReadOnly = True
        Me.dfLastModification.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfLastModification.ReadOnlyField = True
        Me.dfLastModification.ReducedEditable = False
        Me.dfLastModification.ShowHelp = False
        Me.dfLastModification.Size = New System.Drawing.Size(100, 20)
        Me.dfLastModification.SubMask = ""
        Me.dfLastModification.TabIndex = 13
        Me.dfLastModification.TextOnlyEditable = False
        Me.dfLastModification.ToolTipText = ""
        Me.dfLastModification.Valence = 0
        Me.dfLastModification.Value = ""
        '
        'dfNewestEntry
        '
        Me.dfNewestEntry.AutoTime = False
        Me.dfNewestEntry.BackColor = System.Drawing.SystemColors.Control
        Me.dfNewestEntry.Code = Nothing
        Me.dfNewestEntry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNewestEntry.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfNewestEntry.Editable = False
        Me.dfNewestEntry.ErrorProvider = True
        Me.dfNewestEntry.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfNewestEntry.FitToGrid = False
        Me.dfNewestEntry.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNewestEntry.FixLanguage = False
        Me.dfNewestEntry.Format = ""
        Me.dfNewestEntry.HelpKeyword = Nothing
        Me.dfNewestEntry.HelpNamespace = Nothing
        Me.dfNewestEntry.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNewestEntry.HelpString = Nothing
        Me.dfNewestEntry.Location = New System.Drawing.Point(382, 99)
        Me.dfNewestEntry.Mark = False
        Me.dfNewestEntry.Mask = ""
        Me.dfNewestEntry.MaxValue = 0.0R
        Me.dfNewestEntry.MinValue = 0.0R
        Me.dfNewestEntry.Name = "dfNewestEntry"
        Me.dfNewestEntry.OldName = ""
        Me.dfNewestEntry.PrimaryKey = False
        Me.dfNewestEntry.PrimaryKeyIndex = 0
        Me.dfNewestEntry.ReadOnly = True
        Me.dfNewestEntry.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNewestEntry.ReadOnlyField = True
        Me.dfNewestEntry.ReducedEditable = False
        Me.dfNewestEntry.ShowHelp = False
        Me.dfNewestEntry.Size = New System.Drawing.Size(100, 20)
        Me.dfNewestEntry.SubMask = ""
        Me.dfNewestEntry.TabIndex = 11
        Me.dfNewestEntry.TextOnlyEditable = False
        Me.dfNewestEntry.ToolTipText = ""
        Me.dfNewestEntry.Valence = 0
        Me.dfNewestEntry.Value = ""
        '
        'dfOldestEntry
        '
        Me.dfOldestEntry.AutoTime = False
        Me.dfOldestEntry.BackColor = System.Drawing.SystemColors.Control
        Me.dfOldestEntry.Code = Nothing
        Me.dfOldestEntry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOldestEntry.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfOldestEntry.Editable = False
        Me.dfOldestEntry.ErrorProvider = True
        Me.dfOldestEntry.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfOldestEntry.FitToGrid = False
        Me.dfOldestEntry.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfOldestEntry.FixLanguage = False
        Me.dfOldestEntry.Format = ""
        Me.dfOldestEntry.HelpKeyword = Nothing
        Me.dfOldestEntry.HelpNamespace = Nothing
        Me.dfOldestEntry.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfOldestEntry.HelpString = Nothing
        Me.dfOldestEntry.Location = New System.Drawing.Point(128, 99)
        Me.dfOldestEntry.Mark = False
        Me.dfOldestEntry.Mask = ""
        Me.dfOldestEntry.MaxValue = 0.0R
        Me.dfOldestEntry.MinValue = 0.0R
        Me.dfOldestEntry.Name = "dfOldestEntry"
        Me.dfOldestEntry.OldName = ""
        Me.dfOldestEntry.PrimaryKey = False
        Me.dfOldestEntry.PrimaryKeyIndex = 0
        Me.dfOldestEntry.ReadOnly = True
        Me.dfOldestEntry.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfOldestEntry.ReadOnlyField = True
        Me.dfOldestEntry.ReducedEditable = False
        Me.dfOldestEntry.ShowHelp = False
        Me.dfOldestEntry.Size = New System.Drawing.Size(100, 20)
        Me.dfOldestEntry.SubMask = ""
        Me.dfOldestEntry.TabIndex = 9
        Me.dfOldestEntry.TextOnlyEditable = False
        Me.dfOldestEntry.ToolTipText = ""
        Me.dfOldestEntry.Valence = 0
        Me.dfOldestEntry.Value = ""
        '
        'dfDetetedDataEntries
        '
        Me.dfDetetedDataEntries.AutoTime = False
        Me.dfDetetedDataEntries.BackColor = System.Drawing.SystemColors.Control
        Me.dfDetetedDataEntries.Code = Nothing
        Me.dfDetetedDataEntries.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDetetedDataEntries.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfDetetedDataEntries.Editable = False
        Me.dfDetetedDataEntries.ErrorProvider = True
        Me.dfDetetedDataEntries.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfDetetedDataEntries.FitToGrid = False
        Me.dfDetetedDataEntries.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDetetedDataEntries.FixLanguage = False
        Me.dfDetetedDataEntries.Format = ""
        Me.dfDetetedDataEntries.HelpKeyword = Nothing
        Me.dfDetetedDataEntries.HelpNamespace = Nothing
        Me.dfDetetedDataEntries.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDetetedDataEntries.HelpString = Nothing
        Me.dfDetetedDataEntries.Location = New System.Drawing.Point(129, 47)
        Me.dfDetetedDataEntries.Mark = False
        Me.dfDetetedDataEntries.Mask = ""
        Me.dfDetetedDataEntries.MaxValue = 0.0R
        Me.dfDetetedDataEntries.MinValue = 0.0R
        Me.dfDetetedDataEntries.Name = "dfDetetedDataEntries"
        Me.dfDetetedDataEntries.OldName = ""
        Me.dfDetetedDataEntries.PrimaryKey = False
        Me.dfDetetedDataEntries.PrimaryKeyIndex = 0
        Me.dfDetetedDataEntries.ReadOnly = True
        Me.dfDetetedDataEntries.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDetetedDataEntries.ReadOnlyField = True
        Me.dfDetetedDataEntries.ReducedEditable = False
        Me.dfDetetedDataEntries.ShowHelp = False
        Me.dfDetetedDataEntries.Size = New System.Drawing.Size(100, 20)
        Me.dfDetetedDataEntries.SubMask = ""
        Me.dfDetetedDataEntries.TabIndex = 5
        Me.dfDetetedDataEntries.TextOnlyEditable = False
        Me.dfDetetedDataEntries.ToolTipText = ""
        Me.dfDetetedDataEntries.Valence = 0
        Me.dfDetetedDataEntries.Value = ""
        '
        'lbDetetedDataEntries
        '
        Me.lbDetetedDataEntries.AutoSize = True
        Me.lbDetetedDataEntries.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDetetedDataEntries.Editable = False
        Me.lbDetetedDataEntries.FitToGrid = False
        Me.lbDetetedDataEntries.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDetetedDataEntries.FixLanguage = False
        Me.lbDetetedDataEntries.Glass = False
        Me.lbDetetedDataEntries.Heading = False
        Me.lbDetetedDataEntries.HelpKeyword = Nothing
        Me.lbDetetedDataEntries.HelpNamespace = Nothing
        Me.lbDetetedDataEntries.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDetetedDataEntries.HelpString = Nothing
        Me.lbDetetedDataEntries.Location = New System.Drawing.Point(6, 51)
        Me.lbDetetedDataEntries.Mark = False
        Me.lbDetetedDataEntries.Name = "lbDetetedDataEntries"
        Me.lbDetetedDataEntries.ReducedEditable = False
        Me.lbDetetedDataEntries.ShowHelp = False
        Me.lbDetetedDataEntries.Size = New System.Drawing.Size(106, 13)
        Me.lbDetetedDataEntries.TabIndex = 4
        Me.lbDetetedDataEntries.Text = "Gelöschte Datesätze"
        Me.lbDetetedDataEntries.TextOnlyEditable = False
        '
        'dfActualPrimaryKeys
        '
        Me.dfActualPrimaryKeys.AutoTime = False
        Me.dfActualPrimaryKeys.BackColor = System.Drawing.SystemColors.Control
        Me.dfActualPrimaryKeys.Code = Nothing
        Me.dfActualPrimaryKeys.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfActualPrimaryKeys.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfActualPrimaryKeys.Editable = False
        Me.dfActualPrimaryKeys.ErrorProvider = True
        Me.dfActualPrimaryKeys.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfActualPrimaryKeys.FitToGrid = False
        Me.dfActualPrimaryKeys.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfActualPrimaryKeys.FixLanguage = False
        Me.dfActualPrimaryKeys.Format = ""
        Me.dfActualPrimaryKeys.HelpKeyword = Nothing
        Me.dfActualPrimaryKeys.HelpNamespace = Nothing
        Me.dfActualPrimaryKeys.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfActualPrimaryKeys.HelpString = Nothing
        Me.dfActualPrimaryKeys.Location = New System.Drawing.Point(382, 21)
        Me.dfActualPrimaryKeys.Mark = False
        Me.dfActualPrimaryKeys.Mask = ""
        Me.dfActualPrimaryKeys.MaxValue = 0.0R
        Me.dfActualPrimaryKeys.MinValue = 0.0R
        Me.dfActualPrimaryKeys.Name = "dfActualPrimaryKeys"
        Me.dfActualPrimaryKeys.OldName = ""
        Me.dfActualPrimaryKeys.PrimaryKey = False
        Me.dfActualPrimaryKeys.PrimaryKeyIndex = 0
        Me.dfActualPrimaryKeys.ReadOnly = True
        Me.dfActualPrimaryKeys.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfActualPrimaryKeys.ReadOnlyField = True
        Me.dfActualPrimaryKeys.ReducedEditable = False
        Me.dfActualPrimaryKeys.ShowHelp = False
        Me.dfActualPrimaryKeys.Size = New System.Drawing.Size(100, 20)
        Me.dfActualPrimaryKeys.SubMask = ""
        Me.dfActualPrimaryKeys.TabIndex = 3
        Me.dfActualPrimaryKeys.TextOnlyEditable = False
        Me.dfActualPrimaryKeys.ToolTipText = ""
        Me.dfActualPrimaryKeys.Valence = 0
        Me.dfActualPrimaryKeys.Value = ""
        '
        'dfActualDataEntries
        '
        Me.dfActualDataEntries.AutoTime = False
        Me.dfActualDataEntries.BackColor = System.Drawing.SystemColors.Control
        Me.dfActualDataEntries.Code = Nothing
        Me.dfActualDataEntries.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfActualDataEntries.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfActualDataEntries.Editable = False
        Me.dfActualDataEntries.ErrorProvider = True
        Me.dfActualDataEntries.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfActualDataEntries.FitToGrid = False
        Me.dfActualDataEntries.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfActualDataEntries.FixLanguage = False
        Me.dfActualDataEntries.Format = ""
        Me.dfActualDataEntries.HelpKeyword = Nothing
        Me.dfActualDataEntries.HelpNamespace = Nothing
        Me.dfActualDataEntries.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfActualDataEntries.HelpString = Nothing
        Me.dfActualDataEntries.Location = New System.Drawing.Point(129, 21)
        Me.dfActualDataEntries.Mark = False
        Me.dfActualDataEntries.Mask = ""
        Me.dfActualDataEntries.MaxValue = 0.0R
        Me.dfActualDataEntries.MinValue = 0.0R
        Me.dfActualDataEntries.Name = "dfActualDataEntries"
        Me.dfActualDataEntries.OldName = ""
        Me.dfActualDataEntries.PrimaryKey = False
        Me.dfActualDataEntries.PrimaryKeyIndex = 0
        Me.dfActualDataEntries.ReadOnly = True
        Me.dfActualDataEntries.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfActualDataEntries.ReadOnlyField = True
        Me.dfActualDataEntries.ReducedEditable = False
        Me.dfActualDataEntries.ShowHelp = False
        Me.dfActualDataEntries.Size = New System.Drawing.Size(100, 20)
        Me.dfActualDataEntries.SubMask = ""
        Me.dfActualDataEntries.TabIndex = 1
        Me.dfActualDataEntries.TextOnlyEditable = False
        Me.dfActualDataEntries.ToolTipText = ""
        Me.dfActualDataEntries.Valence = 0
        Me.dfActualDataEntries.Value = ""
        '
        'lbActualPrimaryKeys
        '
        Me.lbActualPrimaryKeys.AutoSize = True
        Me.lbActualPrimaryKeys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbActualPrimaryKeys.Editable = False
        Me.lbActualPrimaryKeys.FitToGrid = False
        Me.lbActualPrimaryKeys.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbActualPrimaryKeys.FixLanguage = False
        Me.lbActualPrimaryKeys.Glass = False
        Me.lbActualPrimaryKeys.Heading = False
        Me.lbActualPrimaryKeys.HelpKeyword = Nothing
        Me.lbActualPrimaryKeys.HelpNamespace = Nothing
        Me.lbActualPrimaryKeys.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbActualPrimaryKeys.HelpString = Nothing
        Me.lbActualPrimaryKeys.Location = New System.Drawing.Point(247, 25)
        Me.lbActualPrimaryKeys.Mark = False
        Me.lbActualPrimaryKeys.Name = "lbActualPrimaryKeys"
        Me.lbActualPrimaryKeys.ReducedEditable = False
        Me.lbActualPrimaryKeys.ShowHelp = False
        Me.lbActualPrimaryKeys.Size = New System.Drawing.Size(120, 13)
        Me.lbActualPrimaryKeys.TabIndex = 2
        Me.lbActualPrimaryKeys.Text = "Aktuelle Primärschlüssel"
        Me.lbActualPrimaryKeys.TextOnlyEditable = False
        '
        'lbActualDataEntries
        '
        Me.lbActualDataEntries.AutoSize = True
        Me.lbActualDataEntries.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbActualDataEntries.Editable = False
        Me.lbActualDataEntries.FitToGrid = False
        Me.lbActualDataEntries.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbActualDataEntries.FixLanguage = False
        Me.lbActualDataEntries.Glass = False
        Me.lbActualDataEntries.Heading = False
        Me.lbActualDataEntries.HelpKeyword = Nothing
        Me.lbActualDataEntries.HelpNamespace = Nothing
        Me.lbActualDataEntries.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbActualDataEntries.HelpString = Nothing
        Me.lbActualDataEntries.Location = New System.Drawing.Point(6, 25)
        Me.lbActualDataEntries.Mark = False
        Me.lbActualDataEntries.Name = "lbActualDataEntries"
        Me.lbActualDataEntries.ReducedEditable = False
        Me.lbActualDataEntries.ShowHelp = False
        Me.lbActualDataEntries.Size = New System.Drawing.Size(96, 13)
        Me.lbActualDataEntries.TabIndex = 0
        Me.lbActualDataEntries.Text = "Aktuelle Datesätze"
        Me.lbActualDataEntries.TextOnlyEditable = False
        '
        'ReportExportDbInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 322)
        Me.Controls.Add(Me.frActualReportRows)
        Me.Controls.Add(Me.pgbLoad)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.lbMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportExportDbInfo"
        Me.Text = "Export Datenbank"
        Me.lbMain.ResumeLayout(False)
        Me.lbMain.PerformLayout()
        Me.frActualReportRows.ResumeLayout(False)
        Me.frActualReportRows.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pgbLoad As System.Windows.Forms.ProgressBar
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents lbMain As Controls1.Frame
    Friend WithEvents dfNumberOfReports As Controls1.DataField
    Friend WithEvents lbNumberOfReports As Controls1.Label
    Friend WithEvents dfReportDb As Controls1.DataField
    Friend WithEvents lbReportDb As Controls1.Label
    Friend WithEvents frActualReportRows As Controls1.Frame
    Friend WithEvents lbEntries As Controls1.Label
    Friend WithEvents dfEntries As Controls1.DataField
    Friend WithEvents lbLastModification As Controls1.Label
    Friend WithEvents lbNewestEnty As Controls1.Label
    Friend WithEvents lbOldestEntry As Controls1.Label
    Friend WithEvents dfLastModification As Controls1.DataField
    Friend WithEvents dfNewestEntry As Controls1.DataField
    Friend WithEvents dfOldestEntry As Controls1.DataField
    Friend WithEvents dfDetetedDataEntries As Controls1.DataField
    Friend WithEvents lbDetetedDataEntries As Controls1.Label
    Friend WithEvents dfActualPrimaryKeys As Controls1.DataField
    Friend WithEvents dfActualDataEntries As Controls1.DataField
    Friend WithEvents lbActualPrimaryKeys As Controls1.Label
    Friend WithEvents lbActualDataEntries As Controls1.Label
    Friend WithEvents lbReports As Controls1.Label
    Friend WithEvents lbOldestModification As Controls1.Label
    Friend WithEvents dfOldestModification As Controls1.DataField
    Friend WithEvents coReports As Controls1.ComboBox
    Friend WithEvents coUpdatable As Controls1.ComboBox
    Friend WithEvents dfUpdatable As Controls1.DataField
    Friend WithEvents lbUpdatable As Controls1.Label
End Class
