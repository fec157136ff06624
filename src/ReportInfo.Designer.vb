<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportInfo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportInfo))
        Me.frDescription = New Controls1.Frame()
        Me.dfDescription = New Controls1.DataField()
        Me.frActualReportRows = New Controls1.Frame()
        Me.dfPrefetch = New Controls1.DataField()
        Me.lbPrefetch = New Controls1.Label()
        Me.lbEntries = New Controls1.Label()
        Me.dfEntries = New Controls1.DataField()
        Me.lbColumns = New Controls1.Label()
        Me.dfColumns = New Controls1.DataField()
        Me.lbLastModification = New Controls1.Label()
        Me.lbNewestEnty = New Controls1.Label()
        Me.lbOldestEntry = New Controls1.Label()
        Me.dfLastModification = New Controls1.DataField()
        Me.dfNewestEnty = New Controls1.DataField()
        Me.dfOldestEntry = New Controls1.DataField()
        Me.dfMissingPrimaryKeys = New Controls1.DataField()
        Me.lbMissingPrimaryKeys = New Controls1.Label()
        Me.dfDetetedDataEntries = New Controls1.DataField()
        Me.lbDetetedDataEntries = New Controls1.Label()
        Me.dfActualPrimaryKeys = New Controls1.DataField()
        Me.dfActualDataEntries = New Controls1.DataField()
        Me.lbActualPrimaryKeys = New Controls1.Label()
        Me.lbActualDataEntries = New Controls1.Label()
        Me.pbOk = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.lbMain = New Controls1.Frame()
        Me.dfNumberOfReports = New Controls1.DataField()
        Me.lbNumberOfReports = New Controls1.Label()
        Me.lbStartDb = New Controls1.Label()
        Me.cbStartDb = New Controls1.CheckBox()
        Me.dfExport = New Controls1.DataField()
        Me.lbExport = New Controls1.Label()
        Me.dfGroup = New Controls1.DataField()
        Me.lbGroup = New Controls1.Label()
        Me.dfReportDb = New Controls1.DataField()
        Me.lbReportDb = New Controls1.Label()
        Me.dfReport = New Controls1.DataField()
        Me.lbReport = New Controls1.Label()
        Me.frLocked = New Controls1.Frame()
        Me.cbCrypt = New Controls1.CheckBox()
        Me.lbCrypt = New Controls1.Label()
        Me.cbLocked = New Controls1.CheckBox()
        Me.lblbLocked2 = New Controls1.Label()
        Me.lbLocked = New Controls1.Label()
        Me.lbLastReportUpdate = New Controls1.Label()
        Me.dfLastReportUpdate = New Controls1.DataField()
        Me.frReport = New Controls1.Frame()
        Me.dfCataloges = New Controls1.DataField()
        Me.lbCataloges = New Controls1.Label()
        Me.dfScripts = New Controls1.DataField()
        Me.lbScripts = New Controls1.Label()
        Me.dfElements = New Controls1.DataField()
        Me.lbElements = New Controls1.Label()
        Me.pgbLoad = New System.Windows.Forms.ProgressBar()
        Me.frDescription.SuspendLayout()
        Me.frActualReportRows.SuspendLayout()
        Me.lbMain.SuspendLayout()
        Me.frLocked.SuspendLayout()
        Me.frReport.SuspendLayout()
        Me.SuspendLayout()
        '
        'frDescription
        '
        Me.frDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frDescription.Controls.Add(Me.dfDescription)
        Me.frDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDescription.Editable = False
        Me.frDescription.FitToGrid = False
        Me.frDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDescription.FixLanguage = False
        Me.frDescription.Glass = False
        Me.frDescription.Location = New System.Drawing.Point(12, 475)
        Me.frDescription.Mark = False
        Me.frDescription.Name = "frDescription"
        Me.frDescription.ReducedEditable = False
        Me.frDescription.Root = False
        Me.frDescription.Size = New System.Drawing.Size(494, 80)
        Me.frDescription.TabIndex = 4
        Me.frDescription.TabStop = False
        Me.frDescription.Text = "Bemerkungen"
        Me.frDescription.TextOnlyEditable = False
        Me.frDescription.TranslateDeleteQuestion = ""
        '
        'dfDescription
        '
        Me.dfDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDescription.AutoTime = False
        Me.dfDescription.BackColor = System.Drawing.SystemColors.Window
        Me.dfDescription.Code = Nothing
        Me.dfDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDescription.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfDescription.Editable = False
        Me.dfDescription.ErrorProvider = True
        Me.dfDescription.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfDescription.FitToGrid = False
        Me.dfDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDescription.FixLanguage = False
        Me.dfDescription.Format = ""
        Me.dfDescription.HelpKeyword = Nothing
        Me.dfDescription.HelpNamespace = Nothing
        Me.dfDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDescription.HelpString = Nothing
        Me.dfDescription.Location = New System.Drawing.Point(9, 19)
        Me.dfDescription.Mark = False
        Me.dfDescription.Mask = ""
        Me.dfDescription.MaxValue = 0.0R
        Me.dfDescription.MinValue = 0.0R
        Me.dfDescription.Multiline = True
        Me.dfDescription.Name = "dfDescription"
        Me.dfDescription.OldName = ""
        Me.dfDescription.PrimaryKey = False
        Me.dfDescription.PrimaryKeyIndex = 0
        Me.dfDescription.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDescription.ReadOnlyField = False
        Me.dfDescription.ReducedEditable = False
        Me.dfDescription.ShowHelp = False
        Me.dfDescription.Size = New System.Drawing.Size(473, 47)
        Me.dfDescription.SubMask = ""
        Me.dfDescription.TabIndex = 0
        Me.dfDescription.TextOnlyEditable = False
        Me.dfDescription.ToolTipText = ""
        Me.dfDescription.Valence = 0
        Me.dfDescription.Value = ""
        '
        'frActualReportRows
        '
        Me.frActualReportRows.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frActualReportRows.Controls.Add(Me.dfPrefetch)
        Me.frActualReportRows.Controls.Add(Me.lbPrefetch)
        Me.frActualReportRows.Controls.Add(Me.lbEntries)
        Me.frActualReportRows.Controls.Add(Me.dfEntries)
        Me.frActualReportRows.Controls.Add(Me.lbColumns)
        Me.frActualReportRows.Controls.Add(Me.dfColumns)
        Me.frActualReportRows.Controls.Add(Me.lbLastModification)
        Me.frActualReportRows.Controls.Add(Me.lbNewestEnty)
        Me.frActualReportRows.Controls.Add(Me.lbOldestEntry)
        Me.frActualReportRows.Controls.Add(Me.dfLastModification)
        Me.frActualReportRows.Controls.Add(Me.dfNewestEnty)
        Me.frActualReportRows.Controls.Add(Me.dfOldestEntry)
        Me.frActualReportRows.Controls.Add(Me.dfMissingPrimaryKeys)
        Me.frActualReportRows.Controls.Add(Me.lbMissingPrimaryKeys)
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
        Me.frActualReportRows.Location = New System.Drawing.Point(12, 312)
        Me.frActualReportRows.Mark = False
        Me.frActualReportRows.Name = "frActualReportRows"
        Me.frActualReportRows.ReducedEditable = False
        Me.frActualReportRows.Root = False
        Me.frActualReportRows.Size = New System.Drawing.Size(494, 157)
        Me.frActualReportRows.TabIndex = 3
        Me.frActualReportRows.TabStop = False
        Me.frActualReportRows.Text = "Datensätze"
        Me.frActualReportRows.TextOnlyEditable = False
        Me.frActualReportRows.TranslateDeleteQuestion = ""
        '
        'dfPrefetch
        '
        Me.dfPrefetch.AutoTime = False
        Me.dfPrefetch.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrefetch.Code = Nothing
        Me.dfPrefetch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrefetch.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfPrefetch.Editable = False
        Me.dfPrefetch.ErrorProvider = True
        Me.dfPrefetch.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfPrefetch.FitToGrid = False
        Me.dfPrefetch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrefetch.FixLanguage = False
        Me.dfPrefetch.Format = ""
        Me.dfPrefetch.HelpKeyword = Nothing
        Me.dfPrefetch.HelpNamespace = Nothing
        Me.dfPrefetch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrefetch.HelpString = Nothing
        Me.dfPrefetch.Location = New System.Drawing.Point(382, 126)
        Me.dfPrefetch.Mark = False
        Me.dfPrefetch.Mask = ""
        Me.dfPrefetch.MaxValue = 0.0R
        Me.dfPrefetch.MinValue = 0.0R
        Me.dfPrefetch.Name = "dfPrefetch"
        Me.dfPrefetch.OldName = ""
        Me.dfPrefetch.PrimaryKey = False
        Me.dfPrefetch.PrimaryKeyIndex = 0
        Me.dfPrefetch.ReadOnly = True
        Me.dfPrefetch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrefetch.ReadOnlyField = True
        Me.dfPrefetch.ReducedEditable = False
        Me.dfPrefetch.ShowHelp = False
        Me.dfPrefetch.Size = New System.Drawing.Size(100, 20)
        Me.dfPrefetch.SubMask = ""
        Me.dfPrefetch.TabIndex = 19
        Me.dfPrefetch.TextOnlyEditable = False
        Me.dfPrefetch.ToolTipText = ""
        Me.dfPrefetch.Valence = 0
        Me.dfPrefetch.Value = ""
        '
        'lbPrefetch
        '
        Me.lbPrefetch.AutoSize = True
        Me.lbPrefetch.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPrefetch.Editable = False
        Me.lbPrefetch.FitToGrid = False
        Me.lbPrefetch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrefetch.FixLanguage = False
        Me.lbPrefetch.Glass = False
        Me.lbPrefetch.Heading = False
        Me.lbPrefetch.HelpKeyword = Nothing
        Me.lbPrefetch.HelpNamespace = Nothing
        Me.lbPrefetch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrefetch.HelpString = Nothing
        Me.lbPrefetch.Location = New System.Drawing.Point(248, 129)
        Me.lbPrefetch.Mark = False
        Me.lbPrefetch.Name = "lbPrefetch"
        Me.lbPrefetch.ReducedEditable = False
        Me.lbPrefetch.ShowHelp = False
        Me.lbPrefetch.Size = New System.Drawing.Size(89, 13)
        Me.lbPrefetch.TabIndex = 18
        Me.lbPrefetch.Text = "Prefetch Einträge"
        Me.lbPrefetch.TextOnlyEditable = False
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
        Me.lbEntries.Location = New System.Drawing.Point(247, 77)
        Me.lbEntries.Mark = False
        Me.lbEntries.Name = "lbEntries"
        Me.lbEntries.ReducedEditable = False
        Me.lbEntries.ShowHelp = False
        Me.lbEntries.Size = New System.Drawing.Size(96, 13)
        Me.lbEntries.TabIndex = 10
        Me.lbEntries.Text = "Einträge insgesamt"
        Me.lbEntries.TextOnlyEditable = False
        '
        'dfEntries
        '
        Me.dfEntries.AutoTime = False
        Me.dfEntries.BackColor = System.Drawing.SystemColors.Control
        Me.dfEntries.Code = Nothing
        Me.dfEntries.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEntries.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfEntries.Editable = False
        Me.dfEntries.ErrorProvider = True
        Me.dfEntries.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfEntries.FitToGrid = False
        Me.dfEntries.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEntries.FixLanguage = False
        Me.dfEntries.Format = ""
        Me.dfEntries.HelpKeyword = Nothing
        Me.dfEntries.HelpNamespace = Nothing
        Me.dfEntries.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEntries.HelpString = Nothing
        Me.dfEntries.Location = New System.Drawing.Point(382, 74)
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
        Me.dfEntries.TabIndex = 11
        Me.dfEntries.TextOnlyEditable = False
        Me.dfEntries.ToolTipText = ""
        Me.dfEntries.Valence = 0
        Me.dfEntries.Value = ""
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
        Me.lbColumns.Location = New System.Drawing.Point(5, 77)
        Me.lbColumns.Mark = False
        Me.lbColumns.Name = "lbColumns"
        Me.lbColumns.ReducedEditable = False
        Me.lbColumns.ShowHelp = False
        Me.lbColumns.Size = New System.Drawing.Size(115, 13)
        Me.lbColumns.TabIndex = 8
        Me.lbColumns.Text = "Einträge pro Datensatz"
        Me.lbColumns.TextOnlyEditable = False
        '
        'dfColumns
        '
        Me.dfColumns.AutoTime = False
        Me.dfColumns.BackColor = System.Drawing.SystemColors.Control
        Me.dfColumns.Code = Nothing
        Me.dfColumns.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfColumns.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfColumns.Editable = False
        Me.dfColumns.ErrorProvider = True
        Me.dfColumns.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfColumns.FitToGrid = False
        Me.dfColumns.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfColumns.FixLanguage = False
        Me.dfColumns.Format = ""
        Me.dfColumns.HelpKeyword = Nothing
        Me.dfColumns.HelpNamespace = Nothing
        Me.dfColumns.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfColumns.HelpString = Nothing
        Me.dfColumns.Location = New System.Drawing.Point(128, 73)
        Me.dfColumns.Mark = False
        Me.dfColumns.Mask = ""
        Me.dfColumns.MaxValue = 0.0R
        Me.dfColumns.MinValue = 0.0R
        Me.dfColumns.Name = "dfColumns"
        Me.dfColumns.OldName = ""
        Me.dfColumns.PrimaryKey = False
        Me.dfColumns.PrimaryKeyIndex = 0
        Me.dfColumns.ReadOnly = True
        Me.dfColumns.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfColumns.ReadOnlyField = True
        Me.dfColumns.ReducedEditable = False
        Me.dfColumns.ShowHelp = False
        Me.dfColumns.Size = New System.Drawing.Size(100, 20)
        Me.dfColumns.SubMask = ""
        Me.dfColumns.TabIndex = 9
        Me.dfColumns.TextOnlyEditable = False
        Me.dfColumns.ToolTipText = ""
        Me.dfColumns.Valence = 0
        Me.dfColumns.Value = ""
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
        Me.lbLastModification.Location = New System.Drawing.Point(5, 129)
        Me.lbLastModification.Mark = False
        Me.lbLastModification.Name = "lbLastModification"
        Me.lbLastModification.ReducedEditable = False
        Me.lbLastModification.ShowHelp = False
        Me.lbLastModification.Size = New System.Drawing.Size(105, 13)
        Me.lbLastModification.TabIndex = 16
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
        Me.lbNewestEnty.TabIndex = 14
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
        Me.lbOldestEntry.Location = New System.Drawing.Point(5, 103)
        Me.lbOldestEntry.Mark = False
        Me.lbOldestEntry.Name = "lbOldestEntry"
        Me.lbOldestEntry.ReducedEditable = False
        Me.lbOldestEntry.ShowHelp = False
        Me.lbOldestEntry.Size = New System.Drawing.Size(93, 13)
        Me.lbOldestEntry.TabIndex = 12
        Me.lbOldestEntry.Text = "Ältester Datensatz"
        Me.lbOldestEntry.TextOnlyEditable = False
        '
        'dfLastModification
        '
        Me.dfLastModification.AutoTime = False
        Me.dfLastModification.BackColor = System.Drawing.SystemColors.Control
        Me.dfLastModification.Code = Nothing
        Me.dfLastModification.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLastModification.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfLastModification.Editable = False
        Me.dfLastModification.ErrorProvider = True
        Me.dfLastModification.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfLastModification.FitToGrid = False
        Me.dfLastModification.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLastModification.FixLanguage = False
        Me.dfLastModification.Format = ""
        Me.dfLastModification.HelpKeyword = Nothing
        Me.dfLastModification.HelpNamespace = Nothing
        Me.dfLastModification.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLastModification.HelpString = Nothing
        Me.dfLastModification.Location = New System.Drawing.Point(128, 126)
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
        Me.dfLastModification.TabIndex = 17
        Me.dfLastModification.TextOnlyEditable = False
        Me.dfLastModification.ToolTipText = ""
        Me.dfLastModification.Valence = 0
        Me.dfLastModification.Value = ""
        '
        'dfNewestEnty
        '
        Me.dfNewestEnty.AutoTime = False
        Me.dfNewestEnty.BackColor = System.Drawing.SystemColors.Control
        Me.dfNewestEnty.Code = Nothing
        Me.dfNewestEnty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNewestEnty.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfNewestEnty.Editable = False
        Me.dfNewestEnty.ErrorProvider = True
        Me.dfNewestEnty.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfNewestEnty.FitToGrid = False
        Me.dfNewestEnty.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNewestEnty.FixLanguage = False
        Me.dfNewestEnty.Format = ""
        Me.dfNewestEnty.HelpKeyword = Nothing
        Me.dfNewestEnty.HelpNamespace = Nothing
        Me.dfNewestEnty.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNewestEnty.HelpString = Nothing
        Me.dfNewestEnty.Location = New System.Drawing.Point(382, 99)
        Me.dfNewestEnty.Mark = False
        Me.dfNewestEnty.Mask = ""
        Me.dfNewestEnty.MaxValue = 0.0R
        Me.dfNewestEnty.MinValue = 0.0R
        Me.dfNewestEnty.Name = "dfNewestEnty"
        Me.dfNewestEnty.OldName = ""
        Me.dfNewestEnty.PrimaryKey = False
        Me.dfNewestEnty.PrimaryKeyIndex = 0
        Me.dfNewestEnty.ReadOnly = True
        Me.dfNewestEnty.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNewestEnty.ReadOnlyField = True
        Me.dfNewestEnty.ReducedEditable = False
        Me.dfNewestEnty.ShowHelp = False
        Me.dfNewestEnty.Size = New System.Drawing.Size(100, 20)
        Me.dfNewestEnty.SubMask = ""
        Me.dfNewestEnty.TabIndex = 15
        Me.dfNewestEnty.TextOnlyEditable = False
        Me.dfNewestEnty.ToolTipText = ""
        Me.dfNewestEnty.Valence = 0
        Me.dfNewestEnty.Value = ""
        '
        'dfOldestEntry
        '
        Me.dfOldestEntry.AutoTime = False
        Me.dfOldestEntry.BackColor = System.Drawing.SystemColors.Control
        Me.dfOldestEntry.Code = Nothing
        Me.dfOldestEntry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfOldestEntry.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfOldestEntry.Editable = False
        Me.dfOldestEntry.ErrorProvider = True
        Me.dfOldestEntry.FieldType = Controls1.DataField.eFieldType2.None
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
        Me.dfOldestEntry.TabIndex = 13
        Me.dfOldestEntry.TextOnlyEditable = False
        Me.dfOldestEntry.ToolTipText = ""
        Me.dfOldestEntry.Valence = 0
        Me.dfOldestEntry.Value = ""
        '
        'dfMissingPrimaryKeys
        '
        Me.dfMissingPrimaryKeys.AutoTime = False
        Me.dfMissingPrimaryKeys.BackColor = System.Drawing.SystemColors.Control
        Me.dfMissingPrimaryKeys.Code = Nothing
        Me.dfMissingPrimaryKeys.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMissingPrimaryKeys.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfMissingPrimaryKeys.Editable = False
        Me.dfMissingPrimaryKeys.ErrorProvider = True
        Me.dfMissingPrimaryKeys.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfMissingPrimaryKeys.FitToGrid = False
        Me.dfMissingPrimaryKeys.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMissingPrimaryKeys.FixLanguage = False
        Me.dfMissingPrimaryKeys.Format = ""
        Me.dfMissingPrimaryKeys.HelpKeyword = Nothing
        Me.dfMissingPrimaryKeys.HelpNamespace = Nothing
        Me.dfMissingPrimaryKeys.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMissingPrimaryKeys.HelpString = Nothing
        Me.dfMissingPrimaryKeys.Location = New System.Drawing.Point(382, 47)
        Me.dfMissingPrimaryKeys.Mark = False
        Me.dfMissingPrimaryKeys.Mask = ""
        Me.dfMissingPrimaryKeys.MaxValue = 0.0R
        Me.dfMissingPrimaryKeys.MinValue = 0.0R
        Me.dfMissingPrimaryKeys.Name = "dfMissingPrimaryKeys"
        Me.dfMissingPrimaryKeys.OldName = ""
        Me.dfMissingPrimaryKeys.PrimaryKey = False
        Me.dfMissingPrimaryKeys.PrimaryKeyIndex = 0
        Me.dfMissingPrimaryKeys.ReadOnly = True
        Me.dfMissingPrimaryKeys.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMissingPrimaryKeys.ReadOnlyField = True
        Me.dfMissingPrimaryKeys.ReducedEditable = False
        Me.dfMissingPrimaryKeys.ShowHelp = False
        Me.dfMissingPrimaryKeys.Size = New System.Drawing.Size(100, 20)
        Me.dfMissingPrimaryKeys.SubMask = ""
        Me.dfMissingPrimaryKeys.TabIndex = 7
        Me.dfMissingPrimaryKeys.TextOnlyEditable = False
        Me.dfMissingPrimaryKeys.ToolTipText = ""
        Me.dfMissingPrimaryKeys.Valence = 0
        Me.dfMissingPrimaryKeys.Value = ""
        '
        'lbMissingPrimaryKeys
        '
        Me.lbMissingPrimaryKeys.AutoSize = True
        Me.lbMissingPrimaryKeys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMissingPrimaryKeys.Editable = False
        Me.lbMissingPrimaryKeys.FitToGrid = False
        Me.lbMissingPrimaryKeys.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMissingPrimaryKeys.FixLanguage = False
        Me.lbMissingPrimaryKeys.Glass = False
        Me.lbMissingPrimaryKeys.Heading = False
        Me.lbMissingPrimaryKeys.HelpKeyword = Nothing
        Me.lbMissingPrimaryKeys.HelpNamespace = Nothing
        Me.lbMissingPrimaryKeys.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMissingPrimaryKeys.HelpString = Nothing
        Me.lbMissingPrimaryKeys.Location = New System.Drawing.Point(247, 51)
        Me.lbMissingPrimaryKeys.Mark = False
        Me.lbMissingPrimaryKeys.Name = "lbMissingPrimaryKeys"
        Me.lbMissingPrimaryKeys.ReducedEditable = False
        Me.lbMissingPrimaryKeys.ShowHelp = False
        Me.lbMissingPrimaryKeys.Size = New System.Drawing.Size(126, 13)
        Me.lbMissingPrimaryKeys.TabIndex = 6
        Me.lbMissingPrimaryKeys.Text = "Fehlende Primärschlüssel"
        Me.lbMissingPrimaryKeys.TextOnlyEditable = False
        '
        'dfDetetedDataEntries
        '
        Me.dfDetetedDataEntries.AutoTime = False
        Me.dfDetetedDataEntries.BackColor = System.Drawing.SystemColors.Control
        Me.dfDetetedDataEntries.Code = Nothing
        Me.dfDetetedDataEntries.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDetetedDataEntries.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfDetetedDataEntries.Editable = False
        Me.dfDetetedDataEntries.ErrorProvider = True
        Me.dfDetetedDataEntries.FieldType = Controls1.DataField.eFieldType2.None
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
        Me.lbDetetedDataEntries.Location = New System.Drawing.Point(5, 50)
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
        Me.dfActualPrimaryKeys.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfActualPrimaryKeys.Editable = False
        Me.dfActualPrimaryKeys.ErrorProvider = True
        Me.dfActualPrimaryKeys.FieldType = Controls1.DataField.eFieldType2.None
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
        Me.dfActualDataEntries.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfActualDataEntries.Editable = False
        Me.dfActualDataEntries.ErrorProvider = True
        Me.dfActualDataEntries.FieldType = Controls1.DataField.eFieldType2.None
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
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.AutoEllipsis = True
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.OK
        Me.pbOk.Code = Nothing
        Me.pbOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbOk.Editable = False
        Me.pbOk.File = Nothing
        Me.pbOk.FileFilter = Nothing
        Me.pbOk.FitToGrid = False
        Me.pbOk.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOk.FixLanguage = False
        Me.pbOk.HelpKeyword = Nothing
        Me.pbOk.HelpNamespace = Nothing
        Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOk.HelpString = Nothing
        Me.pbOk.Location = New System.Drawing.Point(350, 562)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.None
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(75, 23)
        Me.pbOk.TabIndex = 5
        Me.pbOk.Text = "&Ändern"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = True
        Me.pbOk.Valence = 0
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.OK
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
        Me.pbCancel.Location = New System.Drawing.Point(431, 562)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(75, 23)
        Me.pbCancel.TabIndex = 6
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
        Me.lbMain.Controls.Add(Me.dfNumberOfReports)
        Me.lbMain.Controls.Add(Me.lbNumberOfReports)
        Me.lbMain.Controls.Add(Me.lbStartDb)
        Me.lbMain.Controls.Add(Me.cbStartDb)
        Me.lbMain.Controls.Add(Me.dfExport)
        Me.lbMain.Controls.Add(Me.lbExport)
        Me.lbMain.Controls.Add(Me.dfGroup)
        Me.lbMain.Controls.Add(Me.lbGroup)
        Me.lbMain.Controls.Add(Me.dfReportDb)
        Me.lbMain.Controls.Add(Me.lbReportDb)
        Me.lbMain.Controls.Add(Me.dfReport)
        Me.lbMain.Controls.Add(Me.lbReport)
        Me.lbMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMain.Editable = False
        Me.lbMain.FitToGrid = False
        Me.lbMain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMain.FixLanguage = False
        Me.lbMain.Glass = False
        Me.lbMain.Location = New System.Drawing.Point(12, 12)
        Me.lbMain.Mark = False
        Me.lbMain.Name = "lbMain"
        Me.lbMain.ReducedEditable = False
        Me.lbMain.Root = False
        Me.lbMain.Size = New System.Drawing.Size(494, 152)
        Me.lbMain.TabIndex = 0
        Me.lbMain.TabStop = False
        Me.lbMain.Text = "Einstellungen"
        Me.lbMain.TextOnlyEditable = False
        Me.lbMain.TranslateDeleteQuestion = ""
        '
        'dfNumberOfReports
        '
        Me.dfNumberOfReports.AutoTime = False
        Me.dfNumberOfReports.BackColor = System.Drawing.SystemColors.Control
        Me.dfNumberOfReports.Code = Nothing
        Me.dfNumberOfReports.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNumberOfReports.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfNumberOfReports.Editable = False
        Me.dfNumberOfReports.ErrorProvider = True
        Me.dfNumberOfReports.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfNumberOfReports.FitToGrid = False
        Me.dfNumberOfReports.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNumberOfReports.FixLanguage = False
        Me.dfNumberOfReports.Format = ""
        Me.dfNumberOfReports.HelpKeyword = Nothing
        Me.dfNumberOfReports.HelpNamespace = Nothing
        Me.dfNumberOfReports.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNumberOfReports.HelpString = Nothing
        Me.dfNumberOfReports.Location = New System.Drawing.Point(409, 121)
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
        Me.dfNumberOfReports.Size = New System.Drawing.Size(73, 20)
        Me.dfNumberOfReports.SubMask = ""
        Me.dfNumberOfReports.TabIndex = 11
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
        Me.lbNumberOfReports.Location = New System.Drawing.Point(247, 125)
        Me.lbNumberOfReports.Mark = False
        Me.lbNumberOfReports.Name = "lbNumberOfReports"
        Me.lbNumberOfReports.ReducedEditable = False
        Me.lbNumberOfReports.ShowHelp = False
        Me.lbNumberOfReports.Size = New System.Drawing.Size(146, 13)
        Me.lbNumberOfReports.TabIndex = 10
        Me.lbNumberOfReports.Text = "Anzahl Reports in Datenbank"
        Me.lbNumberOfReports.TextOnlyEditable = False
        '
        'lbStartDb
        '
        Me.lbStartDb.AutoSize = True
        Me.lbStartDb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbStartDb.Editable = False
        Me.lbStartDb.FitToGrid = False
        Me.lbStartDb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbStartDb.FixLanguage = False
        Me.lbStartDb.Glass = False
        Me.lbStartDb.Heading = False
        Me.lbStartDb.HelpKeyword = Nothing
        Me.lbStartDb.HelpNamespace = Nothing
        Me.lbStartDb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbStartDb.HelpString = Nothing
        Me.lbStartDb.Location = New System.Drawing.Point(6, 125)
        Me.lbStartDb.Mark = False
        Me.lbStartDb.Name = "lbStartDb"
        Me.lbStartDb.ReducedEditable = False
        Me.lbStartDb.ShowHelp = False
        Me.lbStartDb.Size = New System.Drawing.Size(56, 13)
        Me.lbStartDb.TabIndex = 8
        Me.lbStartDb.Text = "Startreport"
        Me.lbStartDb.TextOnlyEditable = False
        '
        'cbStartDb
        '
        Me.cbStartDb.AutoCheck = False
        Me.cbStartDb.AutoSize = True
        Me.cbStartDb.Code = Nothing
        Me.cbStartDb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbStartDb.Editable = False
        Me.cbStartDb.FitToGrid = False
        Me.cbStartDb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbStartDb.FixLanguage = False
        Me.cbStartDb.Glass = False
        Me.cbStartDb.HelpKeyword = Nothing
        Me.cbStartDb.HelpNamespace = Nothing
        Me.cbStartDb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbStartDb.HelpString = Nothing
        Me.cbStartDb.Location = New System.Drawing.Point(129, 124)
        Me.cbStartDb.Mark = False
        Me.cbStartDb.Name = "cbStartDb"
        Me.cbStartDb.OldName = ""
        Me.cbStartDb.ReducedEditable = False
        Me.cbStartDb.ShowHelp = False
        Me.cbStartDb.Size = New System.Drawing.Size(15, 14)
        Me.cbStartDb.TabIndex = 9
        Me.cbStartDb.TextOnlyEditable = False
        Me.cbStartDb.ToolTipText = ""
        Me.cbStartDb.UseVisualStyleBackColor = False
        '
        'dfExport
        '
        Me.dfExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfExport.AutoTime = False
        Me.dfExport.BackColor = System.Drawing.SystemColors.Control
        Me.dfExport.Code = Nothing
        Me.dfExport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfExport.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfExport.Editable = False
        Me.dfExport.ErrorProvider = True
        Me.dfExport.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfExport.FitToGrid = False
        Me.dfExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfExport.FixLanguage = False
        Me.dfExport.Format = ""
        Me.dfExport.HelpKeyword = Nothing
        Me.dfExport.HelpNamespace = Nothing
        Me.dfExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfExport.HelpString = Nothing
        Me.dfExport.Location = New System.Drawing.Point(129, 96)
        Me.dfExport.Mark = False
        Me.dfExport.Mask = ""
        Me.dfExport.MaxValue = 0.0R
        Me.dfExport.MinValue = 0.0R
        Me.dfExport.Name = "dfExport"
        Me.dfExport.OldName = ""
        Me.dfExport.PrimaryKey = False
        Me.dfExport.PrimaryKeyIndex = 0
        Me.dfExport.ReadOnly = True
        Me.dfExport.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfExport.ReadOnlyField = True
        Me.dfExport.ReducedEditable = False
        Me.dfExport.ShowHelp = False
        Me.dfExport.Size = New System.Drawing.Size(353, 20)
        Me.dfExport.SubMask = ""
        Me.dfExport.TabIndex = 7
        Me.dfExport.TextOnlyEditable = False
        Me.dfExport.ToolTipText = ""
        Me.dfExport.Valence = 0
        Me.dfExport.Value = ""
        '
        'lbExport
        '
        Me.lbExport.AutoSize = True
        Me.lbExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbExport.Editable = False
        Me.lbExport.FitToGrid = False
        Me.lbExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbExport.FixLanguage = False
        Me.lbExport.Glass = False
        Me.lbExport.Heading = False
        Me.lbExport.HelpKeyword = Nothing
        Me.lbExport.HelpNamespace = Nothing
        Me.lbExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbExport.HelpString = Nothing
        Me.lbExport.Location = New System.Drawing.Point(6, 99)
        Me.lbExport.Mark = False
        Me.lbExport.Name = "lbExport"
        Me.lbExport.ReducedEditable = False
        Me.lbExport.ShowHelp = False
        Me.lbExport.Size = New System.Drawing.Size(102, 13)
        Me.lbExport.TabIndex = 6
        Me.lbExport.Text = "Ausgabeverzeichnis"
        Me.lbExport.TextOnlyEditable = False
        '
        'dfGroup
        '
        Me.dfGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfGroup.AutoTime = False
        Me.dfGroup.BackColor = System.Drawing.SystemColors.Control
        Me.dfGroup.Code = Nothing
        Me.dfGroup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfGroup.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfGroup.Editable = False
        Me.dfGroup.ErrorProvider = True
        Me.dfGroup.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfGroup.FitToGrid = False
        Me.dfGroup.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfGroup.FixLanguage = False
        Me.dfGroup.Format = ""
        Me.dfGroup.HelpKeyword = Nothing
        Me.dfGroup.HelpNamespace = Nothing
        Me.dfGroup.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfGroup.HelpString = Nothing
        Me.dfGroup.Location = New System.Drawing.Point(129, 70)
        Me.dfGroup.Mark = False
        Me.dfGroup.Mask = ""
        Me.dfGroup.MaxValue = 0.0R
        Me.dfGroup.MinValue = 0.0R
        Me.dfGroup.Name = "dfGroup"
        Me.dfGroup.OldName = ""
        Me.dfGroup.PrimaryKey = False
        Me.dfGroup.PrimaryKeyIndex = 0
        Me.dfGroup.ReadOnly = True
        Me.dfGroup.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfGroup.ReadOnlyField = True
        Me.dfGroup.ReducedEditable = False
        Me.dfGroup.ShowHelp = False
        Me.dfGroup.Size = New System.Drawing.Size(353, 20)
        Me.dfGroup.SubMask = ""
        Me.dfGroup.TabIndex = 5
        Me.dfGroup.TextOnlyEditable = False
        Me.dfGroup.ToolTipText = ""
        Me.dfGroup.Valence = 0
        Me.dfGroup.Value = ""
        '
        'lbGroup
        '
        Me.lbGroup.AutoSize = True
        Me.lbGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbGroup.Editable = False
        Me.lbGroup.FitToGrid = False
        Me.lbGroup.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbGroup.FixLanguage = False
        Me.lbGroup.Glass = False
        Me.lbGroup.Heading = False
        Me.lbGroup.HelpKeyword = Nothing
        Me.lbGroup.HelpNamespace = Nothing
        Me.lbGroup.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbGroup.HelpString = Nothing
        Me.lbGroup.Location = New System.Drawing.Point(6, 73)
        Me.lbGroup.Mark = False
        Me.lbGroup.Name = "lbGroup"
        Me.lbGroup.ReducedEditable = False
        Me.lbGroup.ShowHelp = False
        Me.lbGroup.Size = New System.Drawing.Size(66, 13)
        Me.lbGroup.TabIndex = 4
        Me.lbGroup.Text = "Organisation"
        Me.lbGroup.TextOnlyEditable = False
        '
        'dfReportDb
        '
        Me.dfReportDb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfReportDb.AutoTime = False
        Me.dfReportDb.BackColor = System.Drawing.SystemColors.Control
        Me.dfReportDb.Code = Nothing
        Me.dfReportDb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfReportDb.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfReportDb.Editable = False
        Me.dfReportDb.ErrorProvider = True
        Me.dfReportDb.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfReportDb.FitToGrid = False
        Me.dfReportDb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfReportDb.FixLanguage = False
        Me.dfReportDb.Format = ""
        Me.dfReportDb.HelpKeyword = Nothing
        Me.dfReportDb.HelpNamespace = Nothing
        Me.dfReportDb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfReportDb.HelpString = Nothing
        Me.dfReportDb.Location = New System.Drawing.Point(129, 46)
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
        Me.dfReportDb.TabIndex = 3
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
        Me.lbReportDb.Location = New System.Drawing.Point(6, 49)
        Me.lbReportDb.Mark = False
        Me.lbReportDb.Name = "lbReportDb"
        Me.lbReportDb.ReducedEditable = False
        Me.lbReportDb.ShowHelp = False
        Me.lbReportDb.Size = New System.Drawing.Size(95, 13)
        Me.lbReportDb.TabIndex = 2
        Me.lbReportDb.Text = "Report Datenbank"
        Me.lbReportDb.TextOnlyEditable = False
        '
        'dfReport
        '
        Me.dfReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfReport.AutoTime = False
        Me.dfReport.BackColor = System.Drawing.SystemColors.Control
        Me.dfReport.Code = Nothing
        Me.dfReport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfReport.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfReport.Editable = False
        Me.dfReport.ErrorProvider = True
        Me.dfReport.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfReport.FitToGrid = False
        Me.dfReport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfReport.FixLanguage = False
        Me.dfReport.Format = ""
        Me.dfReport.HelpKeyword = Nothing
        Me.dfReport.HelpNamespace = Nothing
        Me.dfReport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfReport.HelpString = Nothing
        Me.dfReport.Location = New System.Drawing.Point(129, 20)
        Me.dfReport.Mark = False
        Me.dfReport.Mask = ""
        Me.dfReport.MaxValue = 0.0R
        Me.dfReport.MinValue = 0.0R
        Me.dfReport.Name = "dfReport"
        Me.dfReport.OldName = ""
        Me.dfReport.PrimaryKey = False
        Me.dfReport.PrimaryKeyIndex = 0
        Me.dfReport.ReadOnly = True
        Me.dfReport.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfReport.ReadOnlyField = True
        Me.dfReport.ReducedEditable = False
        Me.dfReport.ShowHelp = False
        Me.dfReport.Size = New System.Drawing.Size(353, 20)
        Me.dfReport.SubMask = ""
        Me.dfReport.TabIndex = 1
        Me.dfReport.TextOnlyEditable = False
        Me.dfReport.ToolTipText = ""
        Me.dfReport.Valence = 0
        Me.dfReport.Value = ""
        '
        'lbReport
        '
        Me.lbReport.AutoSize = True
        Me.lbReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbReport.Editable = False
        Me.lbReport.FitToGrid = False
        Me.lbReport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReport.FixLanguage = False
        Me.lbReport.Glass = False
        Me.lbReport.Heading = False
        Me.lbReport.HelpKeyword = Nothing
        Me.lbReport.HelpNamespace = Nothing
        Me.lbReport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReport.HelpString = Nothing
        Me.lbReport.Location = New System.Drawing.Point(6, 23)
        Me.lbReport.Mark = False
        Me.lbReport.Name = "lbReport"
        Me.lbReport.ReducedEditable = False
        Me.lbReport.ShowHelp = False
        Me.lbReport.Size = New System.Drawing.Size(95, 13)
        Me.lbReport.TabIndex = 0
        Me.lbReport.Text = "Name des Reports"
        Me.lbReport.TextOnlyEditable = False
        '
        'frLocked
        '
        Me.frLocked.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frLocked.Controls.Add(Me.cbCrypt)
        Me.frLocked.Controls.Add(Me.lbCrypt)
        Me.frLocked.Controls.Add(Me.cbLocked)
        Me.frLocked.Controls.Add(Me.lblbLocked2)
        Me.frLocked.Controls.Add(Me.lbLocked)
        Me.frLocked.Cursor = System.Windows.Forms.Cursors.Default
        Me.frLocked.Editable = False
        Me.frLocked.FitToGrid = False
        Me.frLocked.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLocked.FixLanguage = False
        Me.frLocked.Glass = False
        Me.frLocked.Location = New System.Drawing.Point(12, 170)
        Me.frLocked.Mark = False
        Me.frLocked.Name = "frLocked"
        Me.frLocked.ReducedEditable = False
        Me.frLocked.Root = False
        Me.frLocked.Size = New System.Drawing.Size(494, 51)
        Me.frLocked.TabIndex = 1
        Me.frLocked.TabStop = False
        Me.frLocked.Text = "Bearbeitungsschutz/Datenverschlüsselung"
        Me.frLocked.TextOnlyEditable = False
        Me.frLocked.TranslateDeleteQuestion = ""
        '
        'cbCrypt
        '
        Me.cbCrypt.AutoCheck = False
        Me.cbCrypt.AutoSize = True
        Me.cbCrypt.Code = Nothing
        Me.cbCrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCrypt.Editable = False
        Me.cbCrypt.FitToGrid = False
        Me.cbCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbCrypt.FixLanguage = False
        Me.cbCrypt.Glass = False
        Me.cbCrypt.HelpKeyword = Nothing
        Me.cbCrypt.HelpNamespace = Nothing
        Me.cbCrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbCrypt.HelpString = Nothing
        Me.cbCrypt.Location = New System.Drawing.Point(409, 21)
        Me.cbCrypt.Mark = False
        Me.cbCrypt.Name = "cbCrypt"
        Me.cbCrypt.OldName = ""
        Me.cbCrypt.ReducedEditable = False
        Me.cbCrypt.ShowHelp = False
        Me.cbCrypt.Size = New System.Drawing.Size(15, 14)
        Me.cbCrypt.TabIndex = 3
        Me.cbCrypt.TextOnlyEditable = False
        Me.cbCrypt.ToolTipText = ""
        Me.cbCrypt.UseVisualStyleBackColor = False
        '
        'lbCrypt
        '
        Me.lbCrypt.AutoSize = True
        Me.lbCrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCrypt.Editable = False
        Me.lbCrypt.FitToGrid = False
        Me.lbCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCrypt.FixLanguage = False
        Me.lbCrypt.Glass = False
        Me.lbCrypt.Heading = False
        Me.lbCrypt.HelpKeyword = Nothing
        Me.lbCrypt.HelpNamespace = Nothing
        Me.lbCrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCrypt.HelpString = Nothing
        Me.lbCrypt.Location = New System.Drawing.Point(247, 21)
        Me.lbCrypt.Mark = False
        Me.lbCrypt.Name = "lbCrypt"
        Me.lbCrypt.ReducedEditable = False
        Me.lbCrypt.ShowHelp = False
        Me.lbCrypt.Size = New System.Drawing.Size(149, 13)
        Me.lbCrypt.TabIndex = 2
        Me.lbCrypt.Text = "Datenverschlüsselung gesetzt"
        Me.lbCrypt.TextOnlyEditable = False
        '
        'cbLocked
        '
        Me.cbLocked.AutoCheck = False
        Me.cbLocked.AutoSize = True
        Me.cbLocked.Code = Nothing
        Me.cbLocked.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbLocked.Editable = False
        Me.cbLocked.FitToGrid = False
        Me.cbLocked.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbLocked.FixLanguage = False
        Me.cbLocked.Glass = False
        Me.cbLocked.HelpKeyword = Nothing
        Me.cbLocked.HelpNamespace = Nothing
        Me.cbLocked.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbLocked.HelpString = Nothing
        Me.cbLocked.Location = New System.Drawing.Point(160, 21)
        Me.cbLocked.Mark = False
        Me.cbLocked.Name = "cbLocked"
        Me.cbLocked.OldName = ""
        Me.cbLocked.ReducedEditable = False
        Me.cbLocked.ShowHelp = False
        Me.cbLocked.Size = New System.Drawing.Size(15, 14)
        Me.cbLocked.TabIndex = 1
        Me.cbLocked.TextOnlyEditable = False
        Me.cbLocked.ToolTipText = ""
        Me.cbLocked.UseVisualStyleBackColor = False
        '
        'lblbLocked2
        '
        Me.lblbLocked2.AutoSize = True
        Me.lblbLocked2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblbLocked2.Editable = False
        Me.lblbLocked2.FitToGrid = False
        Me.lblbLocked2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lblbLocked2.FixLanguage = False
        Me.lblbLocked2.Glass = False
        Me.lblbLocked2.Heading = False
        Me.lblbLocked2.HelpKeyword = Nothing
        Me.lblbLocked2.HelpNamespace = Nothing
        Me.lblbLocked2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lblbLocked2.HelpString = Nothing
        Me.lblbLocked2.Location = New System.Drawing.Point(6, 48)
        Me.lblbLocked2.Mark = False
        Me.lblbLocked2.Name = "lblbLocked2"
        Me.lblbLocked2.ReducedEditable = False
        Me.lblbLocked2.ShowHelp = False
        Me.lblbLocked2.Size = New System.Drawing.Size(0, 13)
        Me.lblbLocked2.TabIndex = 4
        Me.lblbLocked2.TextOnlyEditable = False
        '
        'lbLocked
        '
        Me.lbLocked.AutoSize = True
        Me.lbLocked.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLocked.Editable = False
        Me.lbLocked.FitToGrid = False
        Me.lbLocked.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLocked.FixLanguage = False
        Me.lbLocked.Glass = False
        Me.lbLocked.Heading = False
        Me.lbLocked.HelpKeyword = Nothing
        Me.lbLocked.HelpNamespace = Nothing
        Me.lbLocked.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLocked.HelpString = Nothing
        Me.lbLocked.Location = New System.Drawing.Point(6, 22)
        Me.lbLocked.Mark = False
        Me.lbLocked.Name = "lbLocked"
        Me.lbLocked.ReducedEditable = False
        Me.lbLocked.ShowHelp = False
        Me.lbLocked.Size = New System.Drawing.Size(137, 13)
        Me.lbLocked.TabIndex = 0
        Me.lbLocked.Text = "Bearbeitungsschutz gesetzt"
        Me.lbLocked.TextOnlyEditable = False
        '
        'lbLastReportUpdate
        '
        Me.lbLastReportUpdate.AutoSize = True
        Me.lbLastReportUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLastReportUpdate.Editable = False
        Me.lbLastReportUpdate.FitToGrid = False
        Me.lbLastReportUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLastReportUpdate.FixLanguage = False
        Me.lbLastReportUpdate.Glass = False
        Me.lbLastReportUpdate.Heading = False
        Me.lbLastReportUpdate.HelpKeyword = Nothing
        Me.lbLastReportUpdate.HelpNamespace = Nothing
        Me.lbLastReportUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLastReportUpdate.HelpString = Nothing
        Me.lbLastReportUpdate.Location = New System.Drawing.Point(247, 52)
        Me.lbLastReportUpdate.Mark = False
        Me.lbLastReportUpdate.Name = "lbLastReportUpdate"
        Me.lbLastReportUpdate.ReducedEditable = False
        Me.lbLastReportUpdate.ShowHelp = False
        Me.lbLastReportUpdate.Size = New System.Drawing.Size(85, 13)
        Me.lbLastReportUpdate.TabIndex = 6
        Me.lbLastReportUpdate.Text = "Letzte Änderung"
        Me.lbLastReportUpdate.TextOnlyEditable = False
        '
        'dfLastReportUpdate
        '
        Me.dfLastReportUpdate.AutoTime = False
        Me.dfLastReportUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.dfLastReportUpdate.Code = Nothing
        Me.dfLastReportUpdate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLastReportUpdate.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfLastReportUpdate.Editable = False
        Me.dfLastReportUpdate.ErrorProvider = True
        Me.dfLastReportUpdate.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfLastReportUpdate.FitToGrid = False
        Me.dfLastReportUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLastReportUpdate.FixLanguage = False
        Me.dfLastReportUpdate.Format = ""
        Me.dfLastReportUpdate.HelpKeyword = Nothing
        Me.dfLastReportUpdate.HelpNamespace = Nothing
        Me.dfLastReportUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLastReportUpdate.HelpString = Nothing
        Me.dfLastReportUpdate.Location = New System.Drawing.Point(382, 48)
        Me.dfLastReportUpdate.Mark = False
        Me.dfLastReportUpdate.Mask = ""
        Me.dfLastReportUpdate.MaxValue = 0.0R
        Me.dfLastReportUpdate.MinValue = 0.0R
        Me.dfLastReportUpdate.Name = "dfLastReportUpdate"
        Me.dfLastReportUpdate.OldName = ""
        Me.dfLastReportUpdate.PrimaryKey = False
        Me.dfLastReportUpdate.PrimaryKeyIndex = 0
        Me.dfLastReportUpdate.ReadOnly = True
        Me.dfLastReportUpdate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfLastReportUpdate.ReadOnlyField = True
        Me.dfLastReportUpdate.ReducedEditable = False
        Me.dfLastReportUpdate.ShowHelp = False
        Me.dfLastReportUpdate.Size = New System.Drawing.Size(100, 20)
        Me.dfLastReportUpdate.SubMask = ""
        Me.dfLastReportUpdate.TabIndex = 7
        Me.dfLastReportUpdate.TextOnlyEditable = False
        Me.dfLastReportUpdate.ToolTipText = ""
        Me.dfLastReportUpdate.Valence = 0
        Me.dfLastReportUpdate.Value = ""
        '
        'frReport
        '
        Me.frReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frReport.Controls.Add(Me.dfCataloges)
        Me.frReport.Controls.Add(Me.lbCataloges)
        Me.frReport.Controls.Add(Me.dfScripts)
        Me.frReport.Controls.Add(Me.lbScripts)
        Me.frReport.Controls.Add(Me.dfElements)
        Me.frReport.Controls.Add(Me.lbElements)
        Me.frReport.Controls.Add(Me.lbLastReportUpdate)
        Me.frReport.Controls.Add(Me.dfLastReportUpdate)
        Me.frReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.frReport.Editable = False
        Me.frReport.FitToGrid = False
        Me.frReport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frReport.FixLanguage = False
        Me.frReport.Glass = False
        Me.frReport.Location = New System.Drawing.Point(12, 227)
        Me.frReport.Mark = False
        Me.frReport.Name = "frReport"
        Me.frReport.ReducedEditable = False
        Me.frReport.Root = False
        Me.frReport.Size = New System.Drawing.Size(494, 79)
        Me.frReport.TabIndex = 2
        Me.frReport.TabStop = False
        Me.frReport.Text = "Eingabeoberfläche"
        Me.frReport.TextOnlyEditable = False
        Me.frReport.TranslateDeleteQuestion = ""
        '
        'dfCataloges
        '
        Me.dfCataloges.AutoTime = False
        Me.dfCataloges.BackColor = System.Drawing.SystemColors.Control
        Me.dfCataloges.Code = Nothing
        Me.dfCataloges.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCataloges.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfCataloges.Editable = False
        Me.dfCataloges.ErrorProvider = True
        Me.dfCataloges.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfCataloges.FitToGrid = False
        Me.dfCataloges.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCataloges.FixLanguage = False
        Me.dfCataloges.Format = ""
        Me.dfCataloges.HelpKeyword = Nothing
        Me.dfCataloges.HelpNamespace = Nothing
        Me.dfCataloges.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCataloges.HelpString = Nothing
        Me.dfCataloges.Location = New System.Drawing.Point(129, 48)
        Me.dfCataloges.Mark = False
        Me.dfCataloges.Mask = ""
        Me.dfCataloges.MaxValue = 0.0R
        Me.dfCataloges.MinValue = 0.0R
        Me.dfCataloges.Name = "dfCataloges"
        Me.dfCataloges.OldName = ""
        Me.dfCataloges.PrimaryKey = False
        Me.dfCataloges.PrimaryKeyIndex = 0
        Me.dfCataloges.ReadOnly = True
        Me.dfCataloges.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCataloges.ReadOnlyField = True
        Me.dfCataloges.ReducedEditable = False
        Me.dfCataloges.ShowHelp = False
        Me.dfCataloges.Size = New System.Drawing.Size(100, 20)
        Me.dfCataloges.SubMask = ""
        Me.dfCataloges.TabIndex = 5
        Me.dfCataloges.TextOnlyEditable = False
        Me.dfCataloges.ToolTipText = ""
        Me.dfCataloges.Valence = 0
        Me.dfCataloges.Value = ""
        '
        'lbCataloges
        '
        Me.lbCataloges.AutoSize = True
        Me.lbCataloges.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCataloges.Editable = False
        Me.lbCataloges.FitToGrid = False
        Me.lbCataloges.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCataloges.FixLanguage = False
        Me.lbCataloges.Glass = False
        Me.lbCataloges.Heading = False
        Me.lbCataloges.HelpKeyword = Nothing
        Me.lbCataloges.HelpNamespace = Nothing
        Me.lbCataloges.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCataloges.HelpString = Nothing
        Me.lbCataloges.Location = New System.Drawing.Point(6, 52)
        Me.lbCataloges.Mark = False
        Me.lbCataloges.Name = "lbCataloges"
        Me.lbCataloges.ReducedEditable = False
        Me.lbCataloges.ShowHelp = False
        Me.lbCataloges.Size = New System.Drawing.Size(81, 13)
        Me.lbCataloges.TabIndex = 4
        Me.lbCataloges.Text = "Katalogeinträge"
        Me.lbCataloges.TextOnlyEditable = False
        '
        'dfScripts
        '
        Me.dfScripts.AutoTime = False
        Me.dfScripts.BackColor = System.Drawing.SystemColors.Control
        Me.dfScripts.Code = Nothing
        Me.dfScripts.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfScripts.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfScripts.Editable = False
        Me.dfScripts.ErrorProvider = True
        Me.dfScripts.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfScripts.FitToGrid = False
        Me.dfScripts.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfScripts.FixLanguage = False
        Me.dfScripts.Format = ""
        Me.dfScripts.HelpKeyword = Nothing
        Me.dfScripts.HelpNamespace = Nothing
        Me.dfScripts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfScripts.HelpString = Nothing
        Me.dfScripts.Location = New System.Drawing.Point(382, 20)
        Me.dfScripts.Mark = False
        Me.dfScripts.Mask = ""
        Me.dfScripts.MaxValue = 0.0R
        Me.dfScripts.MinValue = 0.0R
        Me.dfScripts.Name = "dfScripts"
        Me.dfScripts.OldName = ""
        Me.dfScripts.PrimaryKey = False
        Me.dfScripts.PrimaryKeyIndex = 0
        Me.dfScripts.ReadOnly = True
        Me.dfScripts.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfScripts.ReadOnlyField = True
        Me.dfScripts.ReducedEditable = False
        Me.dfScripts.ShowHelp = False
        Me.dfScripts.Size = New System.Drawing.Size(100, 20)
        Me.dfScripts.SubMask = ""
        Me.dfScripts.TabIndex = 3
        Me.dfScripts.TextOnlyEditable = False
        Me.dfScripts.ToolTipText = ""
        Me.dfScripts.Valence = 0
        Me.dfScripts.Value = ""
        '
        'lbScripts
        '
        Me.lbScripts.AutoSize = True
        Me.lbScripts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbScripts.Editable = False
        Me.lbScripts.FitToGrid = False
        Me.lbScripts.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbScripts.FixLanguage = False
        Me.lbScripts.Glass = False
        Me.lbScripts.Heading = False
        Me.lbScripts.HelpKeyword = Nothing
        Me.lbScripts.HelpNamespace = Nothing
        Me.lbScripts.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbScripts.HelpString = Nothing
        Me.lbScripts.Location = New System.Drawing.Point(247, 24)
        Me.lbScripts.Mark = False
        Me.lbScripts.Name = "lbScripts"
        Me.lbScripts.ReducedEditable = False
        Me.lbScripts.ShowHelp = False
        Me.lbScripts.Size = New System.Drawing.Size(40, 13)
        Me.lbScripts.TabIndex = 2
        Me.lbScripts.Text = "Scripte"
        Me.lbScripts.TextOnlyEditable = False
        '
        'dfElements
        '
        Me.dfElements.AutoTime = False
        Me.dfElements.BackColor = System.Drawing.SystemColors.Control
        Me.dfElements.Code = Nothing
        Me.dfElements.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfElements.DataFieldType = Controls1.DataField.eFieldType.None
        Me.dfElements.Editable = False
        Me.dfElements.ErrorProvider = True
        Me.dfElements.FieldType = Controls1.DataField.eFieldType2.None
        Me.dfElements.FitToGrid = False
        Me.dfElements.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfElements.FixLanguage = False
        Me.dfElements.Format = ""
        Me.dfElements.HelpKeyword = Nothing
        Me.dfElements.HelpNamespace = Nothing
        Me.dfElements.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfElements.HelpString = Nothing
        Me.dfElements.Location = New System.Drawing.Point(128, 19)
        Me.dfElements.Mark = False
        Me.dfElements.Mask = ""
        Me.dfElements.MaxValue = 0.0R
        Me.dfElements.MinValue = 0.0R
        Me.dfElements.Name = "dfElements"
        Me.dfElements.OldName = ""
        Me.dfElements.PrimaryKey = False
        Me.dfElements.PrimaryKeyIndex = 0
        Me.dfElements.ReadOnly = True
        Me.dfElements.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfElements.ReadOnlyField = True
        Me.dfElements.ReducedEditable = False
        Me.dfElements.ShowHelp = False
        Me.dfElements.Size = New System.Drawing.Size(100, 20)
        Me.dfElements.SubMask = ""
        Me.dfElements.TabIndex = 1
        Me.dfElements.TextOnlyEditable = False
        Me.dfElements.ToolTipText = ""
        Me.dfElements.Valence = 0
        Me.dfElements.Value = ""
        '
        'lbElements
        '
        Me.lbElements.AutoSize = True
        Me.lbElements.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbElements.Editable = False
        Me.lbElements.FitToGrid = False
        Me.lbElements.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbElements.FixLanguage = False
        Me.lbElements.Glass = False
        Me.lbElements.Heading = False
        Me.lbElements.HelpKeyword = Nothing
        Me.lbElements.HelpNamespace = Nothing
        Me.lbElements.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbElements.HelpString = Nothing
        Me.lbElements.Location = New System.Drawing.Point(5, 23)
        Me.lbElements.Mark = False
        Me.lbElements.Name = "lbElements"
        Me.lbElements.ReducedEditable = False
        Me.lbElements.ShowHelp = False
        Me.lbElements.Size = New System.Drawing.Size(81, 13)
        Me.lbElements.TabIndex = 0
        Me.lbElements.Text = "Steuerelemente"
        Me.lbElements.TextOnlyEditable = False
        '
        'pgbLoad
        '
        Me.pgbLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pgbLoad.Location = New System.Drawing.Point(12, 562)
        Me.pgbLoad.Name = "pgbLoad"
        Me.pgbLoad.Size = New System.Drawing.Size(100, 23)
        Me.pgbLoad.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pgbLoad.TabIndex = 7
        '
        'ReportInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 596)
        Me.Controls.Add(Me.pgbLoad)
        Me.Controls.Add(Me.frReport)
        Me.Controls.Add(Me.frDescription)
        Me.Controls.Add(Me.frActualReportRows)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.lbMain)
        Me.Controls.Add(Me.frLocked)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportInfo"
        Me.Text = "Report"
        Me.frDescription.ResumeLayout(False)
        Me.frDescription.PerformLayout()
        Me.frActualReportRows.ResumeLayout(False)
        Me.frActualReportRows.PerformLayout()
        Me.lbMain.ResumeLayout(False)
        Me.lbMain.PerformLayout()
        Me.frLocked.ResumeLayout(False)
        Me.frLocked.PerformLayout()
        Me.frReport.ResumeLayout(False)
        Me.frReport.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frDescription As Controls1.Frame
    Friend WithEvents dfDescription As Controls1.DataField
    Friend WithEvents frActualReportRows As Controls1.Frame
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents lbMain As Controls1.Frame
    Friend WithEvents dfGroup As Controls1.DataField
    Friend WithEvents lbGroup As Controls1.Label
    Friend WithEvents dfReportDb As Controls1.DataField
    Friend WithEvents lbReportDb As Controls1.Label
    Friend WithEvents dfReport As Controls1.DataField
    Friend WithEvents lbReport As Controls1.Label
    Friend WithEvents frLocked As Controls1.Frame
    Friend WithEvents lblbLocked2 As Controls1.Label
    Friend WithEvents lbLocked As Controls1.Label
    Friend WithEvents cbLocked As Controls1.CheckBox
    Friend WithEvents dfExport As Controls1.DataField
    Friend WithEvents lbExport As Controls1.Label
    Friend WithEvents lbStartDb As Controls1.Label
    Friend WithEvents cbStartDb As Controls1.CheckBox
    Friend WithEvents cbCrypt As Controls1.CheckBox
    Friend WithEvents lbCrypt As Controls1.Label
    Friend WithEvents dfActualPrimaryKeys As Controls1.DataField
    Friend WithEvents dfActualDataEntries As Controls1.DataField
    Friend WithEvents lbActualPrimaryKeys As Controls1.Label
    Friend WithEvents lbActualDataEntries As Controls1.Label
    Friend WithEvents dfDetetedDataEntries As Controls1.DataField
    Friend WithEvents lbDetetedDataEntries As Controls1.Label
    Friend WithEvents dfMissingPrimaryKeys As Controls1.DataField
    Friend WithEvents lbMissingPrimaryKeys As Controls1.Label
    Friend WithEvents lbLastModification As Controls1.Label
    Friend WithEvents lbNewestEnty As Controls1.Label
    Friend WithEvents lbOldestEntry As Controls1.Label
    Friend WithEvents dfLastModification As Controls1.DataField
    Friend WithEvents dfNewestEnty As Controls1.DataField
    Friend WithEvents dfOldestEntry As Controls1.DataField
    Friend WithEvents lbLastReportUpdate As Controls1.Label
    Friend WithEvents dfLastReportUpdate As Controls1.DataField
    Friend WithEvents frReport As Controls1.Frame
    Friend WithEvents dfCataloges As Controls1.DataField
    Friend WithEvents lbCataloges As Controls1.Label
    Friend WithEvents dfScripts As Controls1.DataField
    Friend WithEvents lbScripts As Controls1.Label
    Friend WithEvents dfElements As Controls1.DataField
    Friend WithEvents lbElements As Controls1.Label
    Friend WithEvents dfNumberOfReports As Controls1.DataField
    Friend WithEvents lbNumberOfReports As Controls1.Label
    Friend WithEvents lbColumns As Controls1.Label
    Friend WithEvents dfColumns As Controls1.DataField
    Friend WithEvents lbEntries As Controls1.Label
    Friend WithEvents dfEntries As Controls1.DataField
    Friend WithEvents pgbLoad As System.Windows.Forms.ProgressBar
    Friend WithEvents lbPrefetch As Controls1.Label
    Friend WithEvents dfPrefetch As Controls1.DataField

End Class
