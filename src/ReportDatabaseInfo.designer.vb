<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportDatabaseInfo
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportDatabaseInfo))
    Me.frReport = New Controls1.Frame
    Me.dfCataloges = New Controls1.DataField
    Me.lbCataloges = New Controls1.Label
    Me.dfScripts = New Controls1.DataField
    Me.lbScripts = New Controls1.Label
    Me.dfElements = New Controls1.DataField
    Me.lbElements = New Controls1.Label
    Me.lbLastReportUpdate = New Controls1.Label
    Me.dfLastReportUpdate = New Controls1.DataField
    Me.frActualReportRows = New Controls1.Frame
    Me.lbEntries = New Controls1.Label
    Me.dfEntries = New Controls1.DataField
    Me.lbLastModification = New Controls1.Label
    Me.lbNewestEnty = New Controls1.Label
    Me.lbOldestEntry = New Controls1.Label
    Me.dfLastModification = New Controls1.DataField
    Me.dfNewestEnty = New Controls1.DataField
    Me.dfOldestEntry = New Controls1.DataField
    Me.dfDetetedDataEntries = New Controls1.DataField
    Me.lbDetetedDataEntries = New Controls1.Label
    Me.dfActualPrimaryKeys = New Controls1.DataField
    Me.dfActualDataEntries = New Controls1.DataField
    Me.lbActualPrimaryKeys = New Controls1.Label
    Me.lbActualDataEntries = New Controls1.Label
    Me.lbMain = New Controls1.Frame
    Me.coReports = New Controls1.ComboBox
    Me.lbReports = New Controls1.Label
    Me.dfMain = New Controls1.DataField
    Me.lbGroup = New Controls1.Label
    Me.dfNumberOfReports = New Controls1.DataField
    Me.lbNumberOfReports = New Controls1.Label
    Me.dfReportDb = New Controls1.DataField
    Me.lbReportDb = New Controls1.Label
    Me.pbCancel = New Controls1.PushButton
    Me.pgbLoad = New System.Windows.Forms.ProgressBar
    Me.frDatabase = New Controls1.Frame
    Me.dfCacheSize = New Controls1.DataField
    Me.lbCacheSize = New Controls1.Label
    Me.lbDbPageCount = New Controls1.Label
    Me.lbDbPageCountSize = New Controls1.Label
    Me.dfDbPageCountSize = New Controls1.DataField
    Me.dfDbPageCount = New Controls1.DataField
    Me.DbFreePageCountSize = New Controls1.Label
    Me.dfDbFreePageCountSize = New Controls1.DataField
    Me.lbDbFreePageCount = New Controls1.Label
    Me.dfDbFreePageCount = New Controls1.DataField
    Me.lbDbPageCountUsedSize = New Controls1.Label
    Me.dfDbPageCountUsedSize = New Controls1.DataField
    Me.lbDbPageCountUsed = New Controls1.Label
    Me.dfDbPageCountUsed = New Controls1.DataField
    Me.lbDbPageSize = New Controls1.Label
    Me.dfDbPageSize = New Controls1.DataField
    Me.dfDbStat = New Controls1.DataField
    Me.lbDbStat = New Controls1.Label
    Me.frReport.SuspendLayout()
    Me.frActualReportRows.SuspendLayout()
    Me.lbMain.SuspendLayout()
    Me.frDatabase.SuspendLayout()
    Me.SuspendLayout()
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
    Me.frReport.Location = New System.Drawing.Point(12, 125)
    Me.frReport.Mark = False
    Me.frReport.Name = "frReport"
    Me.frReport.ReducedEditable = False
    Me.frReport.Root = False
    Me.frReport.Size = New System.Drawing.Size(494, 79)
    Me.frReport.TabIndex = 1
    Me.frReport.TabStop = False
    Me.frReport.Text = "Eingabeoberflächen"
    Me.frReport.TextOnlyEditable = False
    Me.frReport.TranslateDeleteQuestion = ""
    '
    'dfCataloges
    '
    Me.dfCataloges.AutoTime = False
    Me.dfCataloges.BackColor = System.Drawing.SystemColors.Control
    Me.dfCataloges.Code = Nothing
    Me.dfCataloges.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfCataloges.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfCataloges.Editable = False
    Me.dfCataloges.ErrorProvider = True
    Me.dfCataloges.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfCataloges.MaxValue = 0
    Me.dfCataloges.MinValue = 0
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
    Me.dfScripts.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfScripts.Editable = False
    Me.dfScripts.ErrorProvider = True
    Me.dfScripts.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfScripts.MaxValue = 0
    Me.dfScripts.MinValue = 0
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
    Me.dfElements.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfElements.Editable = False
    Me.dfElements.ErrorProvider = True
    Me.dfElements.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfElements.MaxValue = 0
    Me.dfElements.MinValue = 0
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
    Me.dfLastReportUpdate.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfLastReportUpdate.Editable = False
    Me.dfLastReportUpdate.ErrorProvider = True
    Me.dfLastReportUpdate.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfLastReportUpdate.MaxValue = 0
    Me.dfLastReportUpdate.MinValue = 0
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
    'frActualReportRows
    '
    Me.frActualReportRows.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.frActualReportRows.Controls.Add(Me.lbEntries)
    Me.frActualReportRows.Controls.Add(Me.dfEntries)
    Me.frActualReportRows.Controls.Add(Me.lbLastModification)
    Me.frActualReportRows.Controls.Add(Me.lbNewestEnty)
    Me.frActualReportRows.Controls.Add(Me.lbOldestEntry)
    Me.frActualReportRows.Controls.Add(Me.dfLastModification)
    Me.frActualReportRows.Controls.Add(Me.dfNewestEnty)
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
    Me.frActualReportRows.Location = New System.Drawing.Point(12, 210)
    Me.frActualReportRows.Mark = False
    Me.frActualReportRows.Name = "frActualReportRows"
    Me.frActualReportRows.ReducedEditable = False
    Me.frActualReportRows.Root = False
    Me.frActualReportRows.Size = New System.Drawing.Size(494, 157)
    Me.frActualReportRows.TabIndex = 2
    Me.frActualReportRows.TabStop = False
    Me.frActualReportRows.Text = "Datensätze"
    Me.frActualReportRows.TextOnlyEditable = False
    Me.frActualReportRows.TranslateDeleteQuestion = ""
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
    Me.dfEntries.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfEntries.Editable = False
    Me.dfEntries.ErrorProvider = True
    Me.dfEntries.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfEntries.MaxValue = 0
    Me.dfEntries.MinValue = 0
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
    Me.lbLastModification.Location = New System.Drawing.Point(5, 129)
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
    Me.lbOldestEntry.Location = New System.Drawing.Point(5, 103)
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
    Me.dfLastModification.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfLastModification.Editable = False
    Me.dfLastModification.ErrorProvider = True
    Me.dfLastModification.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfLastModification.MaxValue = 0
    Me.dfLastModification.MinValue = 0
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
    'dfNewestEnty
    '
    Me.dfNewestEnty.AutoTime = False
    Me.dfNewestEnty.BackColor = System.Drawing.SystemColors.Control
    Me.dfNewestEnty.Code = Nothing
    Me.dfNewestEnty.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfNewestEnty.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfNewestEnty.Editable = False
    Me.dfNewestEnty.ErrorProvider = True
    Me.dfNewestEnty.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfNewestEnty.MaxValue = 0
    Me.dfNewestEnty.MinValue = 0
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
    Me.dfNewestEnty.TabIndex = 11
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
    Me.dfOldestEntry.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfOldestEntry.Editable = False
    Me.dfOldestEntry.ErrorProvider = True
    Me.dfOldestEntry.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfOldestEntry.MaxValue = 0
    Me.dfOldestEntry.MinValue = 0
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
    Me.dfDetetedDataEntries.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDetetedDataEntries.Editable = False
    Me.dfDetetedDataEntries.ErrorProvider = True
    Me.dfDetetedDataEntries.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfDetetedDataEntries.MaxValue = 0
    Me.dfDetetedDataEntries.MinValue = 0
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
    Me.dfActualPrimaryKeys.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfActualPrimaryKeys.Editable = False
    Me.dfActualPrimaryKeys.ErrorProvider = True
    Me.dfActualPrimaryKeys.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfActualPrimaryKeys.MaxValue = 0
    Me.dfActualPrimaryKeys.MinValue = 0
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
    Me.dfActualDataEntries.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfActualDataEntries.Editable = False
    Me.dfActualDataEntries.ErrorProvider = True
    Me.dfActualDataEntries.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfActualDataEntries.MaxValue = 0
    Me.dfActualDataEntries.MinValue = 0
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
    'lbMain
    '
    Me.lbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.lbMain.Controls.Add(Me.coReports)
    Me.lbMain.Controls.Add(Me.lbReports)
    Me.lbMain.Controls.Add(Me.dfMain)
    Me.lbMain.Controls.Add(Me.lbGroup)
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
    Me.lbMain.Location = New System.Drawing.Point(12, 12)
    Me.lbMain.Mark = False
    Me.lbMain.Name = "lbMain"
    Me.lbMain.ReducedEditable = False
    Me.lbMain.Root = False
    Me.lbMain.Size = New System.Drawing.Size(494, 107)
    Me.lbMain.TabIndex = 0
    Me.lbMain.TabStop = False
    Me.lbMain.Text = "Einstellungen"
    Me.lbMain.TextOnlyEditable = False
    Me.lbMain.TranslateDeleteQuestion = ""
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
    Me.coReports.TabIndex = 4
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
    Me.lbReports.Location = New System.Drawing.Point(172, 50)
    Me.lbReports.Mark = False
    Me.lbReports.Name = "lbReports"
    Me.lbReports.ReducedEditable = False
    Me.lbReports.ShowHelp = False
    Me.lbReports.Size = New System.Drawing.Size(98, 13)
    Me.lbReports.TabIndex = 3
    Me.lbReports.Text = "Enthaltene Reports"
    Me.lbReports.TextOnlyEditable = False
    '
    'dfMain
    '
    Me.dfMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.dfMain.AutoTime = False
    Me.dfMain.BackColor = System.Drawing.SystemColors.Control
    Me.dfMain.Code = Nothing
    Me.dfMain.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfMain.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfMain.Editable = False
    Me.dfMain.ErrorProvider = True
    Me.dfMain.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfMain.FitToGrid = False
    Me.dfMain.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfMain.FixLanguage = False
    Me.dfMain.Format = ""
    Me.dfMain.HelpKeyword = Nothing
    Me.dfMain.HelpNamespace = Nothing
    Me.dfMain.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfMain.HelpString = Nothing
    Me.dfMain.Location = New System.Drawing.Point(129, 70)
    Me.dfMain.Mark = False
    Me.dfMain.Mask = ""
    Me.dfMain.MaxValue = 0
    Me.dfMain.MinValue = 0
    Me.dfMain.Name = "dfMain"
    Me.dfMain.OldName = ""
    Me.dfMain.PrimaryKey = False
    Me.dfMain.PrimaryKeyIndex = 0
    Me.dfMain.ReadOnly = True
    Me.dfMain.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfMain.ReadOnlyField = True
    Me.dfMain.ReducedEditable = False
    Me.dfMain.ShowHelp = False
    Me.dfMain.Size = New System.Drawing.Size(353, 20)
    Me.dfMain.SubMask = ""
    Me.dfMain.TabIndex = 6
    Me.dfMain.TextOnlyEditable = False
    Me.dfMain.ToolTipText = ""
    Me.dfMain.Valence = 0
    Me.dfMain.Value = ""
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
    Me.lbGroup.Size = New System.Drawing.Size(56, 13)
    Me.lbGroup.TabIndex = 5
    Me.lbGroup.Text = "Startreport"
    Me.lbGroup.TextOnlyEditable = False
    '
    'dfNumberOfReports
    '
    Me.dfNumberOfReports.AutoTime = False
    Me.dfNumberOfReports.BackColor = System.Drawing.SystemColors.Control
    Me.dfNumberOfReports.Code = Nothing
    Me.dfNumberOfReports.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfNumberOfReports.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfNumberOfReports.Editable = False
    Me.dfNumberOfReports.ErrorProvider = True
    Me.dfNumberOfReports.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfNumberOfReports.MaxValue = 0
    Me.dfNumberOfReports.MinValue = 0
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
    Me.dfNumberOfReports.TabIndex = 2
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
    Me.dfReportDb.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfReportDb.Editable = False
    Me.dfReportDb.ErrorProvider = True
    Me.dfReportDb.FieldType = Controls1.DataField.eFieldType2.text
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
    Me.dfReportDb.MaxValue = 0
    Me.dfReportDb.MinValue = 0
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
    Me.lbReportDb.Size = New System.Drawing.Size(95, 13)
    Me.lbReportDb.TabIndex = 0
    Me.lbReportDb.Text = "Report Datenbank"
    Me.lbReportDb.TextOnlyEditable = False
    '
    'pbCancel
    '
    Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.pbCancel.AutoEllipsis = True
    Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.none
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
    Me.pbCancel.Location = New System.Drawing.Point(431, 544)
    Me.pbCancel.Mark = False
    Me.pbCancel.Name = "pbCancel"
    Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
    Me.pbCancel.ReducedEditable = False
    Me.pbCancel.Report = Nothing
    Me.pbCancel.ShowHelp = False
    Me.pbCancel.Size = New System.Drawing.Size(75, 23)
    Me.pbCancel.TabIndex = 5
    Me.pbCancel.Text = "&Schließen"
    Me.pbCancel.TextOnlyEditable = False
    Me.pbCancel.ToolTipText = ""
    Me.pbCancel.TransparentColor = "#D4D0C8"
    Me.pbCancel.UserdefindPicture = Nothing
    Me.pbCancel.UseVisualStyleBackColor = True
    Me.pbCancel.Valence = 0
    '
    'pgbLoad
    '
    Me.pgbLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.pgbLoad.Location = New System.Drawing.Point(12, 544)
    Me.pgbLoad.Name = "pgbLoad"
    Me.pgbLoad.Size = New System.Drawing.Size(100, 23)
    Me.pgbLoad.Style = System.Windows.Forms.ProgressBarStyle.Marquee
    Me.pgbLoad.TabIndex = 4
    '
    'frDatabase
    '
    Me.frDatabase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.frDatabase.Controls.Add(Me.dfCacheSize)
    Me.frDatabase.Controls.Add(Me.lbCacheSize)
    Me.frDatabase.Controls.Add(Me.lbDbPageCount)
    Me.frDatabase.Controls.Add(Me.lbDbPageCountSize)
    Me.frDatabase.Controls.Add(Me.dfDbPageCountSize)
    Me.frDatabase.Controls.Add(Me.dfDbPageCount)
    Me.frDatabase.Controls.Add(Me.DbFreePageCountSize)
    Me.frDatabase.Controls.Add(Me.dfDbFreePageCountSize)
    Me.frDatabase.Controls.Add(Me.lbDbFreePageCount)
    Me.frDatabase.Controls.Add(Me.dfDbFreePageCount)
    Me.frDatabase.Controls.Add(Me.lbDbPageCountUsedSize)
    Me.frDatabase.Controls.Add(Me.dfDbPageCountUsedSize)
    Me.frDatabase.Controls.Add(Me.lbDbPageCountUsed)
    Me.frDatabase.Controls.Add(Me.dfDbPageCountUsed)
    Me.frDatabase.Controls.Add(Me.lbDbPageSize)
    Me.frDatabase.Controls.Add(Me.dfDbPageSize)
    Me.frDatabase.Controls.Add(Me.dfDbStat)
    Me.frDatabase.Controls.Add(Me.lbDbStat)
    Me.frDatabase.Cursor = System.Windows.Forms.Cursors.Default
    Me.frDatabase.Editable = False
    Me.frDatabase.FitToGrid = False
    Me.frDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.frDatabase.FixLanguage = False
    Me.frDatabase.Glass = False
    Me.frDatabase.Location = New System.Drawing.Point(12, 379)
    Me.frDatabase.Mark = False
    Me.frDatabase.Name = "frDatabase"
    Me.frDatabase.ReducedEditable = False
    Me.frDatabase.Root = False
    Me.frDatabase.Size = New System.Drawing.Size(494, 157)
    Me.frDatabase.TabIndex = 3
    Me.frDatabase.TabStop = False
    Me.frDatabase.Text = "Datenbank"
    Me.frDatabase.TextOnlyEditable = False
    Me.frDatabase.TranslateDeleteQuestion = ""
    '
    'dfCacheSize
    '
    Me.dfCacheSize.AutoTime = False
    Me.dfCacheSize.BackColor = System.Drawing.SystemColors.Control
    Me.dfCacheSize.Code = Nothing
    Me.dfCacheSize.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfCacheSize.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfCacheSize.Editable = False
    Me.dfCacheSize.ErrorProvider = True
    Me.dfCacheSize.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfCacheSize.FitToGrid = False
    Me.dfCacheSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfCacheSize.FixLanguage = False
    Me.dfCacheSize.Format = ""
    Me.dfCacheSize.HelpKeyword = Nothing
    Me.dfCacheSize.HelpNamespace = Nothing
    Me.dfCacheSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfCacheSize.HelpString = Nothing
    Me.dfCacheSize.Location = New System.Drawing.Point(381, 47)
    Me.dfCacheSize.Mark = False
    Me.dfCacheSize.Mask = ""
    Me.dfCacheSize.MaxValue = 0
    Me.dfCacheSize.MinValue = 0
    Me.dfCacheSize.Name = "dfCacheSize"
    Me.dfCacheSize.OldName = ""
    Me.dfCacheSize.PrimaryKey = False
    Me.dfCacheSize.PrimaryKeyIndex = 0
    Me.dfCacheSize.ReadOnly = True
    Me.dfCacheSize.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfCacheSize.ReadOnlyField = True
    Me.dfCacheSize.ReducedEditable = False
    Me.dfCacheSize.ShowHelp = False
    Me.dfCacheSize.Size = New System.Drawing.Size(100, 20)
    Me.dfCacheSize.SubMask = ""
    Me.dfCacheSize.TabIndex = 5
    Me.dfCacheSize.TextOnlyEditable = False
    Me.dfCacheSize.ToolTipText = ""
    Me.dfCacheSize.Valence = 0
    Me.dfCacheSize.Value = ""
    '
    'lbCacheSize
    '
    Me.lbCacheSize.AutoSize = True
    Me.lbCacheSize.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbCacheSize.Editable = False
    Me.lbCacheSize.FitToGrid = False
    Me.lbCacheSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbCacheSize.FixLanguage = False
    Me.lbCacheSize.Glass = False
    Me.lbCacheSize.Heading = False
    Me.lbCacheSize.HelpKeyword = Nothing
    Me.lbCacheSize.HelpNamespace = Nothing
    Me.lbCacheSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbCacheSize.HelpString = Nothing
    Me.lbCacheSize.Location = New System.Drawing.Point(247, 51)
    Me.lbCacheSize.Mark = False
    Me.lbCacheSize.Name = "lbCacheSize"
    Me.lbCacheSize.ReducedEditable = False
    Me.lbCacheSize.ShowHelp = False
    Me.lbCacheSize.Size = New System.Drawing.Size(35, 13)
    Me.lbCacheSize.TabIndex = 4
    Me.lbCacheSize.Text = "Puffer"
    Me.lbCacheSize.TextOnlyEditable = False
    '
    'lbDbPageCount
    '
    Me.lbDbPageCount.AutoSize = True
    Me.lbDbPageCount.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDbPageCount.Editable = False
    Me.lbDbPageCount.FitToGrid = False
    Me.lbDbPageCount.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDbPageCount.FixLanguage = False
    Me.lbDbPageCount.Glass = False
    Me.lbDbPageCount.Heading = False
    Me.lbDbPageCount.HelpKeyword = Nothing
    Me.lbDbPageCount.HelpNamespace = Nothing
    Me.lbDbPageCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDbPageCount.HelpString = Nothing
    Me.lbDbPageCount.Location = New System.Drawing.Point(6, 77)
    Me.lbDbPageCount.Mark = False
    Me.lbDbPageCount.Name = "lbDbPageCount"
    Me.lbDbPageCount.ReducedEditable = False
    Me.lbDbPageCount.ShowHelp = False
    Me.lbDbPageCount.Size = New System.Drawing.Size(90, 13)
    Me.lbDbPageCount.TabIndex = 6
    Me.lbDbPageCount.Text = "Blöcke insgesamt"
    Me.lbDbPageCount.TextOnlyEditable = False
    '
    'lbDbPageCountSize
    '
    Me.lbDbPageCountSize.AutoSize = True
    Me.lbDbPageCountSize.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDbPageCountSize.Editable = False
    Me.lbDbPageCountSize.FitToGrid = False
    Me.lbDbPageCountSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDbPageCountSize.FixLanguage = False
    Me.lbDbPageCountSize.Glass = False
    Me.lbDbPageCountSize.Heading = False
    Me.lbDbPageCountSize.HelpKeyword = Nothing
    Me.lbDbPageCountSize.HelpNamespace = Nothing
    Me.lbDbPageCountSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDbPageCountSize.HelpString = Nothing
    Me.lbDbPageCountSize.Location = New System.Drawing.Point(247, 77)
    Me.lbDbPageCountSize.Mark = False
    Me.lbDbPageCountSize.Name = "lbDbPageCountSize"
    Me.lbDbPageCountSize.ReducedEditable = False
    Me.lbDbPageCountSize.ShowHelp = False
    Me.lbDbPageCountSize.Size = New System.Drawing.Size(43, 13)
    Me.lbDbPageCountSize.TabIndex = 8
    Me.lbDbPageCountSize.Text = "Gesamt"
    Me.lbDbPageCountSize.TextOnlyEditable = False
    '
    'dfDbPageCountSize
    '
    Me.dfDbPageCountSize.AutoTime = False
    Me.dfDbPageCountSize.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbPageCountSize.Code = Nothing
    Me.dfDbPageCountSize.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbPageCountSize.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbPageCountSize.Editable = False
    Me.dfDbPageCountSize.ErrorProvider = True
    Me.dfDbPageCountSize.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbPageCountSize.FitToGrid = False
    Me.dfDbPageCountSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbPageCountSize.FixLanguage = False
    Me.dfDbPageCountSize.Format = ""
    Me.dfDbPageCountSize.HelpKeyword = Nothing
    Me.dfDbPageCountSize.HelpNamespace = Nothing
    Me.dfDbPageCountSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbPageCountSize.HelpString = Nothing
    Me.dfDbPageCountSize.Location = New System.Drawing.Point(381, 73)
    Me.dfDbPageCountSize.Mark = False
    Me.dfDbPageCountSize.Mask = ""
    Me.dfDbPageCountSize.MaxValue = 0
    Me.dfDbPageCountSize.MinValue = 0
    Me.dfDbPageCountSize.Name = "dfDbPageCountSize"
    Me.dfDbPageCountSize.OldName = ""
    Me.dfDbPageCountSize.PrimaryKey = False
    Me.dfDbPageCountSize.PrimaryKeyIndex = 0
    Me.dfDbPageCountSize.ReadOnly = True
    Me.dfDbPageCountSize.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbPageCountSize.ReadOnlyField = True
    Me.dfDbPageCountSize.ReducedEditable = False
    Me.dfDbPageCountSize.ShowHelp = False
    Me.dfDbPageCountSize.Size = New System.Drawing.Size(100, 20)
    Me.dfDbPageCountSize.SubMask = ""
    Me.dfDbPageCountSize.TabIndex = 9
    Me.dfDbPageCountSize.TextOnlyEditable = False
    Me.dfDbPageCountSize.ToolTipText = ""
    Me.dfDbPageCountSize.Valence = 0
    Me.dfDbPageCountSize.Value = ""
    '
    'dfDbPageCount
    '
    Me.dfDbPageCount.AutoTime = False
    Me.dfDbPageCount.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbPageCount.Code = Nothing
    Me.dfDbPageCount.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbPageCount.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbPageCount.Editable = False
    Me.dfDbPageCount.ErrorProvider = True
    Me.dfDbPageCount.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbPageCount.FitToGrid = False
    Me.dfDbPageCount.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbPageCount.FixLanguage = False
    Me.dfDbPageCount.Format = ""
    Me.dfDbPageCount.HelpKeyword = Nothing
    Me.dfDbPageCount.HelpNamespace = Nothing
    Me.dfDbPageCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbPageCount.HelpString = Nothing
    Me.dfDbPageCount.Location = New System.Drawing.Point(129, 73)
    Me.dfDbPageCount.Mark = False
    Me.dfDbPageCount.Mask = ""
    Me.dfDbPageCount.MaxValue = 0
    Me.dfDbPageCount.MinValue = 0
    Me.dfDbPageCount.Name = "dfDbPageCount"
    Me.dfDbPageCount.OldName = ""
    Me.dfDbPageCount.PrimaryKey = False
    Me.dfDbPageCount.PrimaryKeyIndex = 0
    Me.dfDbPageCount.ReadOnly = True
    Me.dfDbPageCount.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbPageCount.ReadOnlyField = True
    Me.dfDbPageCount.ReducedEditable = False
    Me.dfDbPageCount.ShowHelp = False
    Me.dfDbPageCount.Size = New System.Drawing.Size(100, 20)
    Me.dfDbPageCount.SubMask = ""
    Me.dfDbPageCount.TabIndex = 7
    Me.dfDbPageCount.TextOnlyEditable = False
    Me.dfDbPageCount.ToolTipText = ""
    Me.dfDbPageCount.Valence = 0
    Me.dfDbPageCount.Value = ""
    '
    'DbFreePageCountSize
    '
    Me.DbFreePageCountSize.AutoSize = True
    Me.DbFreePageCountSize.Cursor = System.Windows.Forms.Cursors.Default
    Me.DbFreePageCountSize.Editable = False
    Me.DbFreePageCountSize.FitToGrid = False
    Me.DbFreePageCountSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.DbFreePageCountSize.FixLanguage = False
    Me.DbFreePageCountSize.Glass = False
    Me.DbFreePageCountSize.Heading = False
    Me.DbFreePageCountSize.HelpKeyword = Nothing
    Me.DbFreePageCountSize.HelpNamespace = Nothing
    Me.DbFreePageCountSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.DbFreePageCountSize.HelpString = Nothing
    Me.DbFreePageCountSize.Location = New System.Drawing.Point(247, 129)
    Me.DbFreePageCountSize.Mark = False
    Me.DbFreePageCountSize.Name = "DbFreePageCountSize"
    Me.DbFreePageCountSize.ReducedEditable = False
    Me.DbFreePageCountSize.ShowHelp = False
    Me.DbFreePageCountSize.Size = New System.Drawing.Size(24, 13)
    Me.DbFreePageCountSize.TabIndex = 16
    Me.DbFreePageCountSize.Text = "Frei"
    Me.DbFreePageCountSize.TextOnlyEditable = False
    '
    'dfDbFreePageCountSize
    '
    Me.dfDbFreePageCountSize.AutoTime = False
    Me.dfDbFreePageCountSize.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbFreePageCountSize.Code = Nothing
    Me.dfDbFreePageCountSize.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbFreePageCountSize.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbFreePageCountSize.Editable = False
    Me.dfDbFreePageCountSize.ErrorProvider = True
    Me.dfDbFreePageCountSize.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbFreePageCountSize.FitToGrid = False
    Me.dfDbFreePageCountSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbFreePageCountSize.FixLanguage = False
    Me.dfDbFreePageCountSize.Format = ""
    Me.dfDbFreePageCountSize.HelpKeyword = Nothing
    Me.dfDbFreePageCountSize.HelpNamespace = Nothing
    Me.dfDbFreePageCountSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbFreePageCountSize.HelpString = Nothing
    Me.dfDbFreePageCountSize.Location = New System.Drawing.Point(381, 125)
    Me.dfDbFreePageCountSize.Mark = False
    Me.dfDbFreePageCountSize.Mask = ""
    Me.dfDbFreePageCountSize.MaxValue = 0
    Me.dfDbFreePageCountSize.MinValue = 0
    Me.dfDbFreePageCountSize.Name = "dfDbFreePageCountSize"
    Me.dfDbFreePageCountSize.OldName = ""
    Me.dfDbFreePageCountSize.PrimaryKey = False
    Me.dfDbFreePageCountSize.PrimaryKeyIndex = 0
    Me.dfDbFreePageCountSize.ReadOnly = True
    Me.dfDbFreePageCountSize.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbFreePageCountSize.ReadOnlyField = True
    Me.dfDbFreePageCountSize.ReducedEditable = False
    Me.dfDbFreePageCountSize.ShowHelp = False
    Me.dfDbFreePageCountSize.Size = New System.Drawing.Size(100, 20)
    Me.dfDbFreePageCountSize.SubMask = ""
    Me.dfDbFreePageCountSize.TabIndex = 17
    Me.dfDbFreePageCountSize.TextOnlyEditable = False
    Me.dfDbFreePageCountSize.ToolTipText = ""
    Me.dfDbFreePageCountSize.Valence = 0
    Me.dfDbFreePageCountSize.Value = ""
    '
    'lbDbFreePageCount
    '
    Me.lbDbFreePageCount.AutoSize = True
    Me.lbDbFreePageCount.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDbFreePageCount.Editable = False
    Me.lbDbFreePageCount.FitToGrid = False
    Me.lbDbFreePageCount.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDbFreePageCount.FixLanguage = False
    Me.lbDbFreePageCount.Glass = False
    Me.lbDbFreePageCount.Heading = False
    Me.lbDbFreePageCount.HelpKeyword = Nothing
    Me.lbDbFreePageCount.HelpNamespace = Nothing
    Me.lbDbFreePageCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDbFreePageCount.HelpString = Nothing
    Me.lbDbFreePageCount.Location = New System.Drawing.Point(5, 129)
    Me.lbDbFreePageCount.Mark = False
    Me.lbDbFreePageCount.Name = "lbDbFreePageCount"
    Me.lbDbFreePageCount.ReducedEditable = False
    Me.lbDbFreePageCount.ShowHelp = False
    Me.lbDbFreePageCount.Size = New System.Drawing.Size(66, 13)
    Me.lbDbFreePageCount.TabIndex = 14
    Me.lbDbFreePageCount.Text = "Freie Blöcke"
    Me.lbDbFreePageCount.TextOnlyEditable = False
    '
    'dfDbFreePageCount
    '
    Me.dfDbFreePageCount.AutoTime = False
    Me.dfDbFreePageCount.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbFreePageCount.Code = Nothing
    Me.dfDbFreePageCount.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbFreePageCount.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbFreePageCount.Editable = False
    Me.dfDbFreePageCount.ErrorProvider = True
    Me.dfDbFreePageCount.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbFreePageCount.FitToGrid = False
    Me.dfDbFreePageCount.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbFreePageCount.FixLanguage = False
    Me.dfDbFreePageCount.Format = ""
    Me.dfDbFreePageCount.HelpKeyword = Nothing
    Me.dfDbFreePageCount.HelpNamespace = Nothing
    Me.dfDbFreePageCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbFreePageCount.HelpString = Nothing
    Me.dfDbFreePageCount.Location = New System.Drawing.Point(128, 125)
    Me.dfDbFreePageCount.Mark = False
    Me.dfDbFreePageCount.Mask = ""
    Me.dfDbFreePageCount.MaxValue = 0
    Me.dfDbFreePageCount.MinValue = 0
    Me.dfDbFreePageCount.Name = "dfDbFreePageCount"
    Me.dfDbFreePageCount.OldName = ""
    Me.dfDbFreePageCount.PrimaryKey = False
    Me.dfDbFreePageCount.PrimaryKeyIndex = 0
    Me.dfDbFreePageCount.ReadOnly = True
    Me.dfDbFreePageCount.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbFreePageCount.ReadOnlyField = True
    Me.dfDbFreePageCount.ReducedEditable = False
    Me.dfDbFreePageCount.ShowHelp = False
    Me.dfDbFreePageCount.Size = New System.Drawing.Size(100, 20)
    Me.dfDbFreePageCount.SubMask = ""
    Me.dfDbFreePageCount.TabIndex = 15
    Me.dfDbFreePageCount.TextOnlyEditable = False
    Me.dfDbFreePageCount.ToolTipText = ""
    Me.dfDbFreePageCount.Valence = 0
    Me.dfDbFreePageCount.Value = ""
    '
    'lbDbPageCountUsedSize
    '
    Me.lbDbPageCountUsedSize.AutoSize = True
    Me.lbDbPageCountUsedSize.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDbPageCountUsedSize.Editable = False
    Me.lbDbPageCountUsedSize.FitToGrid = False
    Me.lbDbPageCountUsedSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDbPageCountUsedSize.FixLanguage = False
    Me.lbDbPageCountUsedSize.Glass = False
    Me.lbDbPageCountUsedSize.Heading = False
    Me.lbDbPageCountUsedSize.HelpKeyword = Nothing
    Me.lbDbPageCountUsedSize.HelpNamespace = Nothing
    Me.lbDbPageCountUsedSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDbPageCountUsedSize.HelpString = Nothing
    Me.lbDbPageCountUsedSize.Location = New System.Drawing.Point(247, 103)
    Me.lbDbPageCountUsedSize.Mark = False
    Me.lbDbPageCountUsedSize.Name = "lbDbPageCountUsedSize"
    Me.lbDbPageCountUsedSize.ReducedEditable = False
    Me.lbDbPageCountUsedSize.ShowHelp = False
    Me.lbDbPageCountUsedSize.Size = New System.Drawing.Size(37, 13)
    Me.lbDbPageCountUsedSize.TabIndex = 12
    Me.lbDbPageCountUsedSize.Text = "Belegt"
    Me.lbDbPageCountUsedSize.TextOnlyEditable = False
    '
    'dfDbPageCountUsedSize
    '
    Me.dfDbPageCountUsedSize.AutoTime = False
    Me.dfDbPageCountUsedSize.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbPageCountUsedSize.Code = Nothing
    Me.dfDbPageCountUsedSize.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbPageCountUsedSize.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbPageCountUsedSize.Editable = False
    Me.dfDbPageCountUsedSize.ErrorProvider = True
    Me.dfDbPageCountUsedSize.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbPageCountUsedSize.FitToGrid = False
    Me.dfDbPageCountUsedSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbPageCountUsedSize.FixLanguage = False
    Me.dfDbPageCountUsedSize.Format = ""
    Me.dfDbPageCountUsedSize.HelpKeyword = Nothing
    Me.dfDbPageCountUsedSize.HelpNamespace = Nothing
    Me.dfDbPageCountUsedSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbPageCountUsedSize.HelpString = Nothing
    Me.dfDbPageCountUsedSize.Location = New System.Drawing.Point(381, 99)
    Me.dfDbPageCountUsedSize.Mark = False
    Me.dfDbPageCountUsedSize.Mask = ""
    Me.dfDbPageCountUsedSize.MaxValue = 0
    Me.dfDbPageCountUsedSize.MinValue = 0
    Me.dfDbPageCountUsedSize.Name = "dfDbPageCountUsedSize"
    Me.dfDbPageCountUsedSize.OldName = ""
    Me.dfDbPageCountUsedSize.PrimaryKey = False
    Me.dfDbPageCountUsedSize.PrimaryKeyIndex = 0
    Me.dfDbPageCountUsedSize.ReadOnly = True
    Me.dfDbPageCountUsedSize.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbPageCountUsedSize.ReadOnlyField = True
    Me.dfDbPageCountUsedSize.ReducedEditable = False
    Me.dfDbPageCountUsedSize.ShowHelp = False
    Me.dfDbPageCountUsedSize.Size = New System.Drawing.Size(100, 20)
    Me.dfDbPageCountUsedSize.SubMask = ""
    Me.dfDbPageCountUsedSize.TabIndex = 13
    Me.dfDbPageCountUsedSize.TextOnlyEditable = False
    Me.dfDbPageCountUsedSize.ToolTipText = ""
    Me.dfDbPageCountUsedSize.Valence = 0
    Me.dfDbPageCountUsedSize.Value = ""
    '
    'lbDbPageCountUsed
    '
    Me.lbDbPageCountUsed.AutoSize = True
    Me.lbDbPageCountUsed.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDbPageCountUsed.Editable = False
    Me.lbDbPageCountUsed.FitToGrid = False
    Me.lbDbPageCountUsed.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDbPageCountUsed.FixLanguage = False
    Me.lbDbPageCountUsed.Glass = False
    Me.lbDbPageCountUsed.Heading = False
    Me.lbDbPageCountUsed.HelpKeyword = Nothing
    Me.lbDbPageCountUsed.HelpNamespace = Nothing
    Me.lbDbPageCountUsed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDbPageCountUsed.HelpString = Nothing
    Me.lbDbPageCountUsed.Location = New System.Drawing.Point(5, 103)
    Me.lbDbPageCountUsed.Mark = False
    Me.lbDbPageCountUsed.Name = "lbDbPageCountUsed"
    Me.lbDbPageCountUsed.ReducedEditable = False
    Me.lbDbPageCountUsed.ShowHelp = False
    Me.lbDbPageCountUsed.Size = New System.Drawing.Size(79, 13)
    Me.lbDbPageCountUsed.TabIndex = 10
    Me.lbDbPageCountUsed.Text = "Belegte Blöcke"
    Me.lbDbPageCountUsed.TextOnlyEditable = False
    '
    'dfDbPageCountUsed
    '
    Me.dfDbPageCountUsed.AutoTime = False
    Me.dfDbPageCountUsed.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbPageCountUsed.Code = Nothing
    Me.dfDbPageCountUsed.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbPageCountUsed.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbPageCountUsed.Editable = False
    Me.dfDbPageCountUsed.ErrorProvider = True
    Me.dfDbPageCountUsed.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbPageCountUsed.FitToGrid = False
    Me.dfDbPageCountUsed.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbPageCountUsed.FixLanguage = False
    Me.dfDbPageCountUsed.Format = ""
    Me.dfDbPageCountUsed.HelpKeyword = Nothing
    Me.dfDbPageCountUsed.HelpNamespace = Nothing
    Me.dfDbPageCountUsed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbPageCountUsed.HelpString = Nothing
    Me.dfDbPageCountUsed.Location = New System.Drawing.Point(128, 99)
    Me.dfDbPageCountUsed.Mark = False
    Me.dfDbPageCountUsed.Mask = ""
    Me.dfDbPageCountUsed.MaxValue = 0
    Me.dfDbPageCountUsed.MinValue = 0
    Me.dfDbPageCountUsed.Name = "dfDbPageCountUsed"
    Me.dfDbPageCountUsed.OldName = ""
    Me.dfDbPageCountUsed.PrimaryKey = False
    Me.dfDbPageCountUsed.PrimaryKeyIndex = 0
    Me.dfDbPageCountUsed.ReadOnly = True
    Me.dfDbPageCountUsed.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbPageCountUsed.ReadOnlyField = True
    Me.dfDbPageCountUsed.ReducedEditable = False
    Me.dfDbPageCountUsed.ShowHelp = False
    Me.dfDbPageCountUsed.Size = New System.Drawing.Size(100, 20)
    Me.dfDbPageCountUsed.SubMask = ""
    Me.dfDbPageCountUsed.TabIndex = 11
    Me.dfDbPageCountUsed.TextOnlyEditable = False
    Me.dfDbPageCountUsed.ToolTipText = ""
    Me.dfDbPageCountUsed.Valence = 0
    Me.dfDbPageCountUsed.Value = ""
    '
    'lbDbPageSize
    '
    Me.lbDbPageSize.AutoSize = True
    Me.lbDbPageSize.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDbPageSize.Editable = False
    Me.lbDbPageSize.FitToGrid = False
    Me.lbDbPageSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDbPageSize.FixLanguage = False
    Me.lbDbPageSize.Glass = False
    Me.lbDbPageSize.Heading = False
    Me.lbDbPageSize.HelpKeyword = Nothing
    Me.lbDbPageSize.HelpNamespace = Nothing
    Me.lbDbPageSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDbPageSize.HelpString = Nothing
    Me.lbDbPageSize.Location = New System.Drawing.Point(6, 51)
    Me.lbDbPageSize.Mark = False
    Me.lbDbPageSize.Name = "lbDbPageSize"
    Me.lbDbPageSize.ReducedEditable = False
    Me.lbDbPageSize.ShowHelp = False
    Me.lbDbPageSize.Size = New System.Drawing.Size(61, 13)
    Me.lbDbPageSize.TabIndex = 2
    Me.lbDbPageSize.Text = "Blockgröße"
    Me.lbDbPageSize.TextOnlyEditable = False
    '
    'dfDbPageSize
    '
    Me.dfDbPageSize.AutoTime = False
    Me.dfDbPageSize.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbPageSize.Code = Nothing
    Me.dfDbPageSize.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbPageSize.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbPageSize.Editable = False
    Me.dfDbPageSize.ErrorProvider = True
    Me.dfDbPageSize.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbPageSize.FitToGrid = False
    Me.dfDbPageSize.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbPageSize.FixLanguage = False
    Me.dfDbPageSize.Format = ""
    Me.dfDbPageSize.HelpKeyword = Nothing
    Me.dfDbPageSize.HelpNamespace = Nothing
    Me.dfDbPageSize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbPageSize.HelpString = Nothing
    Me.dfDbPageSize.Location = New System.Drawing.Point(129, 47)
    Me.dfDbPageSize.Mark = False
    Me.dfDbPageSize.Mask = ""
    Me.dfDbPageSize.MaxValue = 0
    Me.dfDbPageSize.MinValue = 0
    Me.dfDbPageSize.Name = "dfDbPageSize"
    Me.dfDbPageSize.OldName = ""
    Me.dfDbPageSize.PrimaryKey = False
    Me.dfDbPageSize.PrimaryKeyIndex = 0
    Me.dfDbPageSize.ReadOnly = True
    Me.dfDbPageSize.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbPageSize.ReadOnlyField = True
    Me.dfDbPageSize.ReducedEditable = False
    Me.dfDbPageSize.ShowHelp = False
    Me.dfDbPageSize.Size = New System.Drawing.Size(100, 20)
    Me.dfDbPageSize.SubMask = ""
    Me.dfDbPageSize.TabIndex = 3
    Me.dfDbPageSize.TextOnlyEditable = False
    Me.dfDbPageSize.ToolTipText = ""
    Me.dfDbPageSize.Valence = 0
    Me.dfDbPageSize.Value = ""
    '
    'dfDbStat
    '
    Me.dfDbStat.AutoTime = False
    Me.dfDbStat.BackColor = System.Drawing.SystemColors.Control
    Me.dfDbStat.Code = Nothing
    Me.dfDbStat.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.dfDbStat.DataFieldType = Controls1.DataField.eFieldType.none
    Me.dfDbStat.Editable = False
    Me.dfDbStat.ErrorProvider = True
    Me.dfDbStat.FieldType = Controls1.DataField.eFieldType2.text
    Me.dfDbStat.FitToGrid = False
    Me.dfDbStat.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.dfDbStat.FixLanguage = False
    Me.dfDbStat.Format = ""
    Me.dfDbStat.HelpKeyword = Nothing
    Me.dfDbStat.HelpNamespace = Nothing
    Me.dfDbStat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.dfDbStat.HelpString = Nothing
    Me.dfDbStat.Location = New System.Drawing.Point(129, 21)
    Me.dfDbStat.Mark = False
    Me.dfDbStat.Mask = ""
    Me.dfDbStat.MaxValue = 0
    Me.dfDbStat.MinValue = 0
    Me.dfDbStat.Name = "dfDbStat"
    Me.dfDbStat.OldName = ""
    Me.dfDbStat.PrimaryKey = False
    Me.dfDbStat.PrimaryKeyIndex = 0
    Me.dfDbStat.ReadOnly = True
    Me.dfDbStat.ReadOnlyColor = System.Drawing.Color.Empty
    Me.dfDbStat.ReadOnlyField = True
    Me.dfDbStat.ReducedEditable = False
    Me.dfDbStat.ShowHelp = False
    Me.dfDbStat.Size = New System.Drawing.Size(353, 20)
    Me.dfDbStat.SubMask = ""
    Me.dfDbStat.TabIndex = 1
    Me.dfDbStat.TextOnlyEditable = False
    Me.dfDbStat.ToolTipText = ""
    Me.dfDbStat.Valence = 0
    Me.dfDbStat.Value = ""
    '
    'lbDbStat
    '
    Me.lbDbStat.AutoSize = True
    Me.lbDbStat.Cursor = System.Windows.Forms.Cursors.Default
    Me.lbDbStat.Editable = False
    Me.lbDbStat.FitToGrid = False
    Me.lbDbStat.FitToGridSize = New System.Drawing.Point(10, 23)
    Me.lbDbStat.FixLanguage = False
    Me.lbDbStat.Glass = False
    Me.lbDbStat.Heading = False
    Me.lbDbStat.HelpKeyword = Nothing
    Me.lbDbStat.HelpNamespace = Nothing
    Me.lbDbStat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
    Me.lbDbStat.HelpString = Nothing
    Me.lbDbStat.Location = New System.Drawing.Point(6, 25)
    Me.lbDbStat.Mark = False
    Me.lbDbStat.Name = "lbDbStat"
    Me.lbDbStat.ReducedEditable = False
    Me.lbDbStat.ShowHelp = False
    Me.lbDbStat.Size = New System.Drawing.Size(88, 13)
    Me.lbDbStat.TabIndex = 0
    Me.lbDbStat.Text = "Datenbankstatus"
    Me.lbDbStat.TextOnlyEditable = False
    '
    'ReportDatabaseInfo
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(518, 577)
    Me.Controls.Add(Me.frDatabase)
    Me.Controls.Add(Me.pgbLoad)
    Me.Controls.Add(Me.pbCancel)
    Me.Controls.Add(Me.frReport)
    Me.Controls.Add(Me.frActualReportRows)
    Me.Controls.Add(Me.lbMain)
    Me.DoubleBuffered = True
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "ReportDatabaseInfo"
    Me.Text = "Report Datenbank"
    Me.frReport.ResumeLayout(False)
    Me.frReport.PerformLayout()
    Me.frActualReportRows.ResumeLayout(False)
    Me.frActualReportRows.PerformLayout()
    Me.lbMain.ResumeLayout(False)
    Me.lbMain.PerformLayout()
    Me.frDatabase.ResumeLayout(False)
    Me.frDatabase.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents frReport As Controls1.Frame
  Friend WithEvents dfCataloges As Controls1.DataField
  Friend WithEvents lbCataloges As Controls1.Label
  Friend WithEvents dfScripts As Controls1.DataField
  Friend WithEvents lbScripts As Controls1.Label
  Friend WithEvents dfElements As Controls1.DataField
  Friend WithEvents lbElements As Controls1.Label
  Friend WithEvents lbLastReportUpdate As Controls1.Label
  Friend WithEvents dfLastReportUpdate As Controls1.DataField
  Friend WithEvents frActualReportRows As Controls1.Frame
  Friend WithEvents lbEntries As Controls1.Label
  Friend WithEvents dfEntries As Controls1.DataField
  Friend WithEvents lbLastModification As Controls1.Label
  Friend WithEvents lbNewestEnty As Controls1.Label
  Friend WithEvents lbOldestEntry As Controls1.Label
  Friend WithEvents dfLastModification As Controls1.DataField
  Friend WithEvents dfNewestEnty As Controls1.DataField
  Friend WithEvents dfOldestEntry As Controls1.DataField
  Friend WithEvents dfDetetedDataEntries As Controls1.DataField
  Friend WithEvents lbDetetedDataEntries As Controls1.Label
  Friend WithEvents dfActualPrimaryKeys As Controls1.DataField
  Friend WithEvents dfActualDataEntries As Controls1.DataField
  Friend WithEvents lbActualPrimaryKeys As Controls1.Label
  Friend WithEvents lbActualDataEntries As Controls1.Label
  Friend WithEvents lbMain As Controls1.Frame
  Friend WithEvents dfNumberOfReports As Controls1.DataField
  Friend WithEvents lbNumberOfReports As Controls1.Label
  Friend WithEvents dfMain As Controls1.DataField
  Friend WithEvents lbGroup As Controls1.Label
  Friend WithEvents dfReportDb As Controls1.DataField
  Friend WithEvents lbReportDb As Controls1.Label
  Friend WithEvents pbCancel As Controls1.PushButton
  Friend WithEvents pgbLoad As System.Windows.Forms.ProgressBar
  Friend WithEvents coReports As Controls1.ComboBox
  Friend WithEvents lbReports As Controls1.Label
  Friend WithEvents frDatabase As Controls1.Frame
  Friend WithEvents dfDbStat As Controls1.DataField
  Friend WithEvents lbDbStat As Controls1.Label
  Friend WithEvents dfDbPageSize As Controls1.DataField
  Friend WithEvents DbFreePageCountSize As Controls1.Label
  Friend WithEvents dfDbFreePageCountSize As Controls1.DataField
  Friend WithEvents lbDbFreePageCount As Controls1.Label
  Friend WithEvents dfDbFreePageCount As Controls1.DataField
  Friend WithEvents lbDbPageCountUsedSize As Controls1.Label
  Friend WithEvents dfDbPageCountUsedSize As Controls1.DataField
  Friend WithEvents lbDbPageCountUsed As Controls1.Label
  Friend WithEvents dfDbPageCountUsed As Controls1.DataField
  Friend WithEvents lbDbPageSize As Controls1.Label
  Friend WithEvents lbDbPageCountSize As Controls1.Label
  Friend WithEvents dfDbPageCountSize As Controls1.DataField
  Friend WithEvents lbDbPageCount As Controls1.Label
  Friend WithEvents dfDbPageCount As Controls1.DataField
  Friend WithEvents dfCacheSize As Controls1.DataField
  Friend WithEvents lbCacheSize As Controls1.Label
End Class
