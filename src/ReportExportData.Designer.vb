<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportExportData
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportExportData))
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip
        Me.pbStatus = New System.Windows.Forms.ToolStripProgressBar
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.pbExport = New Controls1.PushButton
        Me.pbCancel = New Controls1.PushButton
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.tpPreview = New System.Windows.Forms.TabPage
        Me.pbGroupMembers = New Controls1.PushButton
        Me.pbInfo = New Controls1.PushButton
        Me.pbSelectColums = New Controls1.PushButton
        Me.pbPreview = New Controls1.PushButton
        Me.tblPreview = New System.Windows.Forms.DataGridView
        Me.cmsPreview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMultiselect = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuRowSum = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFull = New System.Windows.Forms.ToolStripMenuItem
        Me.tpExportOptions = New System.Windows.Forms.TabPage
        Me.frSearch = New Controls1.Frame
        Me.cbSearch = New Controls1.CheckBox
        Me.frRtf = New Controls1.Frame
        Me.cbRtf = New Controls1.CheckBox
        Me.frDateFormat = New Controls1.Frame
        Me.coDateFormat = New Controls1.ComboBox
        Me.frValence = New Controls1.Frame
        Me.coValence = New Controls1.ComboBox
        Me.frDataFormat = New Controls1.Frame
        Me.coDataFormat = New Controls1.ComboBox
        Me.frFormat = New Controls1.Frame
        Me.coFormat = New Controls1.ComboBox
        Me.frExportTableName = New Controls1.Frame
        Me.dfExportTableName = New Controls1.DataField
        Me.frDeletedData = New Controls1.Frame
        Me.coDeletedData = New Controls1.ComboBox
        Me.tcMain = New Controls1.TabControl
        Me.tssStatusStrip.SuspendLayout()
        Me.tpPreview.SuspendLayout()
        CType(Me.tblPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsPreview.SuspendLayout()
        Me.tpExportOptions.SuspendLayout()
        Me.frSearch.SuspendLayout()
        Me.frRtf.SuspendLayout()
        Me.frDateFormat.SuspendLayout()
        Me.frValence.SuspendLayout()
        Me.frDataFormat.SuspendLayout()
        Me.frFormat.SuspendLayout()
        Me.frExportTableName.SuspendLayout()
        Me.frDeletedData.SuspendLayout()
        Me.tcMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbStatus, Me.lbStatus, Me.lbCount})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 448)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Size = New System.Drawing.Size(602, 22)
        Me.tssStatusStrip.TabIndex = 3
        '
        'pbStatus
        '
        Me.pbStatus.Maximum = 18
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(100, 16)
        Me.pbStatus.Step = 1
        Me.pbStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39, 17)
        Me.lbStatus.Text = "Status"
        '
        'lbCount
        '
        Me.lbCount.Name = "lbCount"
        Me.lbCount.Size = New System.Drawing.Size(40, 17)
        Me.lbCount.Text = "Count"
        '
        'pbExport
        '
        Me.pbExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbExport.AutoEllipsis = True
        Me.pbExport.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbExport.Code = Nothing
        Me.pbExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExport.Editable = False
        Me.pbExport.File = Nothing
        Me.pbExport.FileFilter = Nothing
        Me.pbExport.FitToGrid = False
        Me.pbExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbExport.FixLanguage = False
        Me.pbExport.HelpKeyword = Nothing
        Me.pbExport.HelpNamespace = Nothing
        Me.pbExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExport.HelpString = Nothing
        Me.pbExport.Location = New System.Drawing.Point(430, 419)
        Me.pbExport.Mark = False
        Me.pbExport.Name = "pbExport"
        Me.pbExport.Picture = Controls1.PushButton.ePicture.None
        Me.pbExport.ReducedEditable = False
        Me.pbExport.Report = Nothing
        Me.pbExport.ShowHelp = False
        Me.pbExport.Size = New System.Drawing.Size(75, 23)
        Me.pbExport.TabIndex = 1
        Me.pbExport.Text = "&Exportieren"
        Me.pbExport.TextOnlyEditable = False
        Me.pbExport.ToolTipText = ""
        Me.pbExport.TransparentColor = "#D4D0C8"
        Me.pbExport.UserdefindPicture = Nothing
        Me.pbExport.UseVisualStyleBackColor = True
        Me.pbExport.Valence = Controls1.PushButton.eValence.Green
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Standard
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
        Me.pbCancel.Location = New System.Drawing.Point(511, 419)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(75, 23)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.Green
        '
        'ofdSave
        '
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'tpPreview
        '
        Me.tpPreview.Controls.Add(Me.pbGroupMembers)
        Me.tpPreview.Controls.Add(Me.pbInfo)
        Me.tpPreview.Controls.Add(Me.pbSelectColums)
        Me.tpPreview.Controls.Add(Me.pbPreview)
        Me.tpPreview.Controls.Add(Me.tblPreview)
        Me.tpPreview.Location = New System.Drawing.Point(4, 22)
        Me.tpPreview.Name = "tpPreview"
        Me.tpPreview.Size = New System.Drawing.Size(570, 384)
        Me.tpPreview.TabIndex = 3
        Me.tpPreview.Text = "Vorschau"
        Me.tpPreview.UseVisualStyleBackColor = True
        '
        'pbGroupMembers
        '
        Me.pbGroupMembers.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbGroupMembers.Code = Nothing
        Me.pbGroupMembers.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbGroupMembers.Editable = False
        Me.pbGroupMembers.File = Nothing
        Me.pbGroupMembers.FileFilter = Nothing
        Me.pbGroupMembers.FitToGrid = False
        Me.pbGroupMembers.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbGroupMembers.FixLanguage = False
        Me.pbGroupMembers.HelpKeyword = Nothing
        Me.pbGroupMembers.HelpNamespace = Nothing
        Me.pbGroupMembers.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbGroupMembers.HelpString = Nothing
        Me.pbGroupMembers.Location = New System.Drawing.Point(123, 7)
        Me.pbGroupMembers.Mark = False
        Me.pbGroupMembers.Name = "pbGroupMembers"
        Me.pbGroupMembers.Picture = Controls1.PushButton.ePicture.None
        Me.pbGroupMembers.ReducedEditable = False
        Me.pbGroupMembers.Report = Nothing
        Me.pbGroupMembers.ShowHelp = False
        Me.pbGroupMembers.Size = New System.Drawing.Size(114, 23)
        Me.pbGroupMembers.TabIndex = 1
        Me.pbGroupMembers.Text = "Auflistung Gruppen"
        Me.pbGroupMembers.TextOnlyEditable = False
        Me.pbGroupMembers.ToolTipText = ""
        Me.pbGroupMembers.TransparentColor = "#D4D0C8"
        Me.pbGroupMembers.UserdefindPicture = Nothing
        Me.pbGroupMembers.UseVisualStyleBackColor = False
        Me.pbGroupMembers.Valence = Controls1.PushButton.eValence.Green
        '
        'pbInfo
        '
        Me.pbInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbInfo.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbInfo.Code = Nothing
        Me.pbInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbInfo.Editable = False
        Me.pbInfo.File = Nothing
        Me.pbInfo.FileFilter = Nothing
        Me.pbInfo.FitToGrid = False
        Me.pbInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbInfo.FixLanguage = False
        Me.pbInfo.HelpKeyword = Nothing
        Me.pbInfo.HelpNamespace = Nothing
        Me.pbInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbInfo.HelpString = Nothing
        Me.pbInfo.Image = CType(resources.GetObject("pbInfo.Image"), System.Drawing.Image)
        Me.pbInfo.Location = New System.Drawing.Point(543, 7)
        Me.pbInfo.Mark = False
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.Picture = Controls1.PushButton.ePicture.InfoPicture
        Me.pbInfo.ReducedEditable = False
        Me.pbInfo.Report = Nothing
        Me.pbInfo.ShowHelp = False
        Me.pbInfo.Size = New System.Drawing.Size(24, 24)
        Me.pbInfo.TabIndex = 3
        Me.pbInfo.TextOnlyEditable = False
        Me.pbInfo.ToolTipText = "Bedienungshilfe"
        Me.pbInfo.TransparentColor = "#D4D0C8"
        Me.pbInfo.UserdefindPicture = Nothing
        Me.pbInfo.UseVisualStyleBackColor = False
        Me.pbInfo.Valence = Controls1.PushButton.eValence.Green
        '
        'pbSelectColums
        '
        Me.pbSelectColums.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbSelectColums.Code = Nothing
        Me.pbSelectColums.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSelectColums.Editable = False
        Me.pbSelectColums.File = Nothing
        Me.pbSelectColums.FileFilter = Nothing
        Me.pbSelectColums.FitToGrid = False
        Me.pbSelectColums.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSelectColums.FixLanguage = False
        Me.pbSelectColums.HelpKeyword = Nothing
        Me.pbSelectColums.HelpNamespace = Nothing
        Me.pbSelectColums.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSelectColums.HelpString = Nothing
        Me.pbSelectColums.Location = New System.Drawing.Point(3, 7)
        Me.pbSelectColums.Mark = False
        Me.pbSelectColums.Name = "pbSelectColums"
        Me.pbSelectColums.Picture = Controls1.PushButton.ePicture.None
        Me.pbSelectColums.ReducedEditable = False
        Me.pbSelectColums.Report = Nothing
        Me.pbSelectColums.ShowHelp = False
        Me.pbSelectColums.Size = New System.Drawing.Size(114, 23)
        Me.pbSelectColums.TabIndex = 0
        Me.pbSelectColums.Text = "Spaltenvorauswahl"
        Me.pbSelectColums.TextOnlyEditable = False
        Me.pbSelectColums.ToolTipText = ""
        Me.pbSelectColums.TransparentColor = "#D4D0C8"
        Me.pbSelectColums.UserdefindPicture = Nothing
        Me.pbSelectColums.UseVisualStyleBackColor = False
        Me.pbSelectColums.Valence = Controls1.PushButton.eValence.Green
        '
        'pbPreview
        '
        Me.pbPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPreview.AutoEllipsis = True
        Me.pbPreview.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbPreview.Code = Nothing
        Me.pbPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPreview.Editable = False
        Me.pbPreview.File = Nothing
        Me.pbPreview.FileFilter = Nothing
        Me.pbPreview.FitToGrid = False
        Me.pbPreview.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPreview.FixLanguage = False
        Me.pbPreview.HelpKeyword = Nothing
        Me.pbPreview.HelpNamespace = Nothing
        Me.pbPreview.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPreview.HelpString = Nothing
        Me.pbPreview.Location = New System.Drawing.Point(411, 7)
        Me.pbPreview.Mark = False
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Picture = Controls1.PushButton.ePicture.None
        Me.pbPreview.ReducedEditable = False
        Me.pbPreview.Report = Nothing
        Me.pbPreview.ShowHelp = False
        Me.pbPreview.Size = New System.Drawing.Size(126, 23)
        Me.pbPreview.TabIndex = 2
        Me.pbPreview.Text = "&Aktualisieren"
        Me.pbPreview.TextOnlyEditable = False
        Me.pbPreview.ToolTipText = ""
        Me.pbPreview.TransparentColor = "#D4D0C8"
        Me.pbPreview.UserdefindPicture = Nothing
        Me.pbPreview.UseVisualStyleBackColor = True
        Me.pbPreview.Valence = Controls1.PushButton.eValence.Green
        '
        'tblPreview
        '
        Me.tblPreview.AllowUserToAddRows = False
        Me.tblPreview.AllowUserToDeleteRows = False
        Me.tblPreview.AllowUserToOrderColumns = True
        Me.tblPreview.AllowUserToResizeRows = False
        Me.tblPreview.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblPreview.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblPreview.Location = New System.Drawing.Point(3, 36)
        Me.tblPreview.MultiSelect = False
        Me.tblPreview.Name = "tblPreview"
        Me.tblPreview.ReadOnly = True
        Me.tblPreview.RowHeadersVisible = False
        Me.tblPreview.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblPreview.Size = New System.Drawing.Size(564, 345)
        Me.tblPreview.TabIndex = 4
        Me.tblPreview.TabStop = False
        '
        'cmsPreview
        '
        Me.cmsPreview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMultiselect, Me.ToolStripSeparator1, Me.mnuRowSum, Me.mnuAll, Me.mnuFull})
        Me.cmsPreview.Name = "cmsPreview"
        Me.cmsPreview.Size = New System.Drawing.Size(211, 98)
        '
        'mnuMultiselect
        '
        Me.mnuMultiselect.CheckOnClick = True
        Me.mnuMultiselect.Name = "mnuMultiselect"
        Me.mnuMultiselect.Size = New System.Drawing.Size(210, 22)
        Me.mnuMultiselect.Text = "Mehrfachauswahl Spalten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(207, 6)
        '
        'mnuRowSum
        '
        Me.mnuRowSum.Image = CType(resources.GetObject("mnuRowSum.Image"), System.Drawing.Image)
        Me.mnuRowSum.Name = "mnuRowSum"
        Me.mnuRowSum.Size = New System.Drawing.Size(210, 22)
        Me.mnuRowSum.Text = "Summe Spalte"
        '
        'mnuAll
        '
        Me.mnuAll.Image = CType(resources.GetObject("mnuAll.Image"), System.Drawing.Image)
        Me.mnuAll.Name = "mnuAll"
        Me.mnuAll.Size = New System.Drawing.Size(210, 22)
        Me.mnuAll.Text = "Statistik Spalte"
        '
        'mnuFull
        '
        Me.mnuFull.Image = CType(resources.GetObject("mnuFull.Image"), System.Drawing.Image)
        Me.mnuFull.Name = "mnuFull"
        Me.mnuFull.Size = New System.Drawing.Size(210, 22)
        Me.mnuFull.Text = "Gesamtstatistik"
        '
        'tpExportOptions
        '
        Me.tpExportOptions.Controls.Add(Me.frSearch)
        Me.tpExportOptions.Controls.Add(Me.frRtf)
        Me.tpExportOptions.Controls.Add(Me.frDateFormat)
        Me.tpExportOptions.Controls.Add(Me.frValence)
        Me.tpExportOptions.Controls.Add(Me.frDataFormat)
        Me.tpExportOptions.Controls.Add(Me.frFormat)
        Me.tpExportOptions.Controls.Add(Me.frExportTableName)
        Me.tpExportOptions.Controls.Add(Me.frDeletedData)
        Me.tpExportOptions.Location = New System.Drawing.Point(4, 22)
        Me.tpExportOptions.Name = "tpExportOptions"
        Me.tpExportOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.tpExportOptions.Size = New System.Drawing.Size(570, 384)
        Me.tpExportOptions.TabIndex = 1
        Me.tpExportOptions.Text = "Einstellungen"
        Me.tpExportOptions.UseVisualStyleBackColor = True
        '
        'frSearch
        '
        Me.frSearch.Controls.Add(Me.cbSearch)
        Me.frSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.frSearch.Editable = False
        Me.frSearch.FitToGrid = False
        Me.frSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSearch.FixLanguage = False
        Me.frSearch.Glass = False
        Me.frSearch.Location = New System.Drawing.Point(7, 186)
        Me.frSearch.Mark = False
        Me.frSearch.Name = "frSearch"
        Me.frSearch.ReducedEditable = False
        Me.frSearch.Root = False
        Me.frSearch.Size = New System.Drawing.Size(272, 54)
        Me.frSearch.TabIndex = 6
        Me.frSearch.TabStop = False
        Me.frSearch.Text = "Suche"
        Me.frSearch.TextOnlyEditable = False
        Me.frSearch.TranslateDeleteQuestion = ""
        '
        'cbSearch
        '
        Me.cbSearch.AutoSize = True
        Me.cbSearch.Code = Nothing
        Me.cbSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSearch.Editable = False
        Me.cbSearch.FitToGrid = False
        Me.cbSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbSearch.FixLanguage = False
        Me.cbSearch.Glass = False
        Me.cbSearch.HelpKeyword = Nothing
        Me.cbSearch.HelpNamespace = Nothing
        Me.cbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbSearch.HelpString = Nothing
        Me.cbSearch.Location = New System.Drawing.Point(7, 23)
        Me.cbSearch.Mark = False
        Me.cbSearch.Name = "cbSearch"
        Me.cbSearch.OldName = ""
        Me.cbSearch.ReducedEditable = False
        Me.cbSearch.ShowHelp = False
        Me.cbSearch.Size = New System.Drawing.Size(230, 17)
        Me.cbSearch.TabIndex = 8
        Me.cbSearch.Text = "Datenbegrenzung auf letztes Suchergebnis"
        Me.cbSearch.TextOnlyEditable = False
        Me.cbSearch.ToolTipText = ""
        Me.cbSearch.UseVisualStyleBackColor = True
        '
        'frRtf
        '
        Me.frRtf.Controls.Add(Me.cbRtf)
        Me.frRtf.Cursor = System.Windows.Forms.Cursors.Default
        Me.frRtf.Editable = False
        Me.frRtf.FitToGrid = False
        Me.frRtf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frRtf.FixLanguage = False
        Me.frRtf.Glass = False
        Me.frRtf.Location = New System.Drawing.Point(288, 186)
        Me.frRtf.Mark = False
        Me.frRtf.Name = "frRtf"
        Me.frRtf.ReducedEditable = False
        Me.frRtf.Root = False
        Me.frRtf.Size = New System.Drawing.Size(272, 54)
        Me.frRtf.TabIndex = 7
        Me.frRtf.TabStop = False
        Me.frRtf.Text = "RTF"
        Me.frRtf.TextOnlyEditable = False
        Me.frRtf.TranslateDeleteQuestion = ""
        '
        'cbRtf
        '
        Me.cbRtf.AutoSize = True
        Me.cbRtf.Code = Nothing
        Me.cbRtf.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRtf.Editable = False
        Me.cbRtf.FitToGrid = False
        Me.cbRtf.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbRtf.FixLanguage = False
        Me.cbRtf.Glass = False
        Me.cbRtf.HelpKeyword = Nothing
        Me.cbRtf.HelpNamespace = Nothing
        Me.cbRtf.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbRtf.HelpString = Nothing
        Me.cbRtf.Location = New System.Drawing.Point(7, 23)
        Me.cbRtf.Mark = False
        Me.cbRtf.Name = "cbRtf"
        Me.cbRtf.OldName = ""
        Me.cbRtf.ReducedEditable = False
        Me.cbRtf.ShowHelp = False
        Me.cbRtf.Size = New System.Drawing.Size(137, 17)
        Me.cbRtf.TabIndex = 8
        Me.cbRtf.Text = "RTF als Text ausgeben"
        Me.cbRtf.TextOnlyEditable = False
        Me.cbRtf.ToolTipText = ""
        Me.cbRtf.UseVisualStyleBackColor = True
        '
        'frDateFormat
        '
        Me.frDateFormat.Controls.Add(Me.coDateFormat)
        Me.frDateFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDateFormat.Editable = False
        Me.frDateFormat.FitToGrid = False
        Me.frDateFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDateFormat.FixLanguage = False
        Me.frDateFormat.Glass = False
        Me.frDateFormat.Location = New System.Drawing.Point(288, 126)
        Me.frDateFormat.Mark = False
        Me.frDateFormat.Name = "frDateFormat"
        Me.frDateFormat.ReducedEditable = False
        Me.frDateFormat.Root = False
        Me.frDateFormat.Size = New System.Drawing.Size(272, 54)
        Me.frDateFormat.TabIndex = 5
        Me.frDateFormat.TabStop = False
        Me.frDateFormat.Text = "Datumsformat"
        Me.frDateFormat.TextOnlyEditable = False
        Me.frDateFormat.TranslateDeleteQuestion = ""
        '
        'coDateFormat
        '
        Me.coDateFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.coDateFormat.AutoCompleteInList = False
        Me.coDateFormat.BackColor = System.Drawing.SystemColors.Window
        Me.coDateFormat.Code = Nothing
        Me.coDateFormat.DropDownListAlternativeDrawMode = False
        Me.coDateFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDateFormat.Editable = False
        Me.coDateFormat.FitToGrid = False
        Me.coDateFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDateFormat.FixLanguage = False
        Me.coDateFormat.FormattingEnabled = True
        Me.coDateFormat.HelpKeyword = Nothing
        Me.coDateFormat.HelpNamespace = Nothing
        Me.coDateFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDateFormat.HelpString = Nothing
        Me.coDateFormat.LanguageBox = False
        Me.coDateFormat.Location = New System.Drawing.Point(7, 21)
        Me.coDateFormat.Mark = False
        Me.coDateFormat.Name = "coDateFormat"
        Me.coDateFormat.NoTextSearchPatch = False
        Me.coDateFormat.OldName = ""
        Me.coDateFormat.PrimaryKey = False
        Me.coDateFormat.PrimaryKeyIndex = 0
        Me.coDateFormat.PrimayKeyList = False
        Me.coDateFormat.PrimayKeyListEmptyEntry = False
        Me.coDateFormat.ReadOnly = False
        Me.coDateFormat.ReducedEditable = False
        Me.coDateFormat.ShowHelp = False
        Me.coDateFormat.Size = New System.Drawing.Size(259, 21)
        Me.coDateFormat.SqlStatement = Nothing
        Me.coDateFormat.TabIndex = 0
        Me.coDateFormat.TextOnlyEditable = False
        Me.coDateFormat.ToolTipText = ""
        '
        'frValence
        '
        Me.frValence.Controls.Add(Me.coValence)
        Me.frValence.Cursor = System.Windows.Forms.Cursors.Default
        Me.frValence.Editable = False
        Me.frValence.FitToGrid = False
        Me.frValence.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frValence.FixLanguage = False
        Me.frValence.Glass = False
        Me.frValence.Location = New System.Drawing.Point(6, 126)
        Me.frValence.Mark = False
        Me.frValence.Name = "frValence"
        Me.frValence.ReducedEditable = False
        Me.frValence.Root = False
        Me.frValence.Size = New System.Drawing.Size(272, 54)
        Me.frValence.TabIndex = 4
        Me.frValence.TabStop = False
        Me.frValence.Text = "Wertigkeit"
        Me.frValence.TextOnlyEditable = False
        Me.frValence.TranslateDeleteQuestion = ""
        '
        'coValence
        '
        Me.coValence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.coValence.AutoCompleteInList = False
        Me.coValence.BackColor = System.Drawing.SystemColors.Window
        Me.coValence.Code = Nothing
        Me.coValence.DropDownListAlternativeDrawMode = False
        Me.coValence.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coValence.Editable = False
        Me.coValence.FitToGrid = False
        Me.coValence.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coValence.FixLanguage = False
        Me.coValence.FormattingEnabled = True
        Me.coValence.HelpKeyword = Nothing
        Me.coValence.HelpNamespace = Nothing
        Me.coValence.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coValence.HelpString = Nothing
        Me.coValence.LanguageBox = False
        Me.coValence.Location = New System.Drawing.Point(7, 21)
        Me.coValence.Mark = False
        Me.coValence.Name = "coValence"
        Me.coValence.NoTextSearchPatch = False
        Me.coValence.OldName = ""
        Me.coValence.PrimaryKey = False
        Me.coValence.PrimaryKeyIndex = 0
        Me.coValence.PrimayKeyList = False
        Me.coValence.PrimayKeyListEmptyEntry = False
        Me.coValence.ReadOnly = False
        Me.coValence.ReducedEditable = False
        Me.coValence.ShowHelp = False
        Me.coValence.Size = New System.Drawing.Size(259, 21)
        Me.coValence.SqlStatement = Nothing
        Me.coValence.TabIndex = 0
        Me.coValence.TextOnlyEditable = False
        Me.coValence.ToolTipText = ""
        '
        'frDataFormat
        '
        Me.frDataFormat.Controls.Add(Me.coDataFormat)
        Me.frDataFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDataFormat.Editable = False
        Me.frDataFormat.FitToGrid = False
        Me.frDataFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDataFormat.FixLanguage = False
        Me.frDataFormat.Glass = False
        Me.frDataFormat.Location = New System.Drawing.Point(6, 66)
        Me.frDataFormat.Mark = False
        Me.frDataFormat.Name = "frDataFormat"
        Me.frDataFormat.ReducedEditable = False
        Me.frDataFormat.Root = False
        Me.frDataFormat.Size = New System.Drawing.Size(272, 54)
        Me.frDataFormat.TabIndex = 2
        Me.frDataFormat.TabStop = False
        Me.frDataFormat.Text = "Datenformat"
        Me.frDataFormat.TextOnlyEditable = False
        Me.frDataFormat.TranslateDeleteQuestion = ""
        '
        'coDataFormat
        '
        Me.coDataFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.coDataFormat.AutoCompleteInList = False
        Me.coDataFormat.BackColor = System.Drawing.SystemColors.Window
        Me.coDataFormat.Code = Nothing
        Me.coDataFormat.DropDownListAlternativeDrawMode = False
        Me.coDataFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDataFormat.Editable = False
        Me.coDataFormat.FitToGrid = False
        Me.coDataFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDataFormat.FixLanguage = False
        Me.coDataFormat.FormattingEnabled = True
        Me.coDataFormat.HelpKeyword = Nothing
        Me.coDataFormat.HelpNamespace = Nothing
        Me.coDataFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDataFormat.HelpString = Nothing
        Me.coDataFormat.LanguageBox = False
        Me.coDataFormat.Location = New System.Drawing.Point(7, 21)
        Me.coDataFormat.Mark = False
        Me.coDataFormat.Name = "coDataFormat"
        Me.coDataFormat.NoTextSearchPatch = False
        Me.coDataFormat.OldName = ""
        Me.coDataFormat.PrimaryKey = False
        Me.coDataFormat.PrimaryKeyIndex = 0
        Me.coDataFormat.PrimayKeyList = False
        Me.coDataFormat.PrimayKeyListEmptyEntry = False
        Me.coDataFormat.ReadOnly = False
        Me.coDataFormat.ReducedEditable = False
        Me.coDataFormat.ShowHelp = False
        Me.coDataFormat.Size = New System.Drawing.Size(259, 21)
        Me.coDataFormat.SqlStatement = Nothing
        Me.coDataFormat.TabIndex = 4
        Me.coDataFormat.TextOnlyEditable = False
        Me.coDataFormat.ToolTipText = ""
        '
        'frFormat
        '
        Me.frFormat.Controls.Add(Me.coFormat)
        Me.frFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.frFormat.Editable = False
        Me.frFormat.FitToGrid = False
        Me.frFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frFormat.FixLanguage = False
        Me.frFormat.Glass = False
        Me.frFormat.Location = New System.Drawing.Point(7, 6)
        Me.frFormat.Mark = False
        Me.frFormat.Name = "frFormat"
        Me.frFormat.ReducedEditable = False
        Me.frFormat.Root = False
        Me.frFormat.Size = New System.Drawing.Size(272, 54)
        Me.frFormat.TabIndex = 0
        Me.frFormat.TabStop = False
        Me.frFormat.Text = "Exportformat"
        Me.frFormat.TextOnlyEditable = False
        Me.frFormat.TranslateDeleteQuestion = ""
        '
        'coFormat
        '
        Me.coFormat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.coFormat.AutoCompleteInList = False
        Me.coFormat.BackColor = System.Drawing.SystemColors.Window
        Me.coFormat.Code = Nothing
        Me.coFormat.DropDownListAlternativeDrawMode = False
        Me.coFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coFormat.Editable = False
        Me.coFormat.FitToGrid = False
        Me.coFormat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coFormat.FixLanguage = False
        Me.coFormat.FormattingEnabled = True
        Me.coFormat.HelpKeyword = Nothing
        Me.coFormat.HelpNamespace = Nothing
        Me.coFormat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coFormat.HelpString = Nothing
        Me.coFormat.LanguageBox = False
        Me.coFormat.Location = New System.Drawing.Point(7, 21)
        Me.coFormat.Mark = False
        Me.coFormat.Name = "coFormat"
        Me.coFormat.NoTextSearchPatch = False
        Me.coFormat.OldName = ""
        Me.coFormat.PrimaryKey = False
        Me.coFormat.PrimaryKeyIndex = 0
        Me.coFormat.PrimayKeyList = False
        Me.coFormat.PrimayKeyListEmptyEntry = False
        Me.coFormat.ReadOnly = False
        Me.coFormat.ReducedEditable = False
        Me.coFormat.ShowHelp = False
        Me.coFormat.Size = New System.Drawing.Size(259, 21)
        Me.coFormat.SqlStatement = Nothing
        Me.coFormat.TabIndex = 0
        Me.coFormat.TextOnlyEditable = False
        Me.coFormat.ToolTipText = ""
        '
        'frExportTableName
        '
        Me.frExportTableName.Controls.Add(Me.dfExportTableName)
        Me.frExportTableName.Cursor = System.Windows.Forms.Cursors.Default
        Me.frExportTableName.Editable = False
        Me.frExportTableName.FitToGrid = False
        Me.frExportTableName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frExportTableName.FixLanguage = False
        Me.frExportTableName.Glass = False
        Me.frExportTableName.Location = New System.Drawing.Point(288, 6)
        Me.frExportTableName.Mark = False
        Me.frExportTableName.Name = "frExportTableName"
        Me.frExportTableName.ReducedEditable = False
        Me.frExportTableName.Root = False
        Me.frExportTableName.Size = New System.Drawing.Size(272, 54)
        Me.frExportTableName.TabIndex = 1
        Me.frExportTableName.TabStop = False
        Me.frExportTableName.Text = "Name der Exporttabelle"
        Me.frExportTableName.TextOnlyEditable = False
        Me.frExportTableName.TranslateDeleteQuestion = ""
        '
        'dfExportTableName
        '
        Me.dfExportTableName.AutoTime = False
        Me.dfExportTableName.BackColor = System.Drawing.SystemColors.Window
        Me.dfExportTableName.Code = Nothing
        Me.dfExportTableName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfExportTableName.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfExportTableName.Editable = False
        Me.dfExportTableName.ErrorProvider = True
        Me.dfExportTableName.FieldType = Controls1.DataField.eFieldType2.TextField
        Me.dfExportTableName.FitToGrid = False
        Me.dfExportTableName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfExportTableName.FixLanguage = False
        Me.dfExportTableName.Format = ""
        Me.dfExportTableName.HelpKeyword = Nothing
        Me.dfExportTableName.HelpNamespace = Nothing
        Me.dfExportTableName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfExportTableName.HelpString = Nothing
        Me.dfExportTableName.Location = New System.Drawing.Point(7, 21)
        Me.dfExportTableName.Mark = False
        Me.dfExportTableName.Mask = ""
        Me.dfExportTableName.MaxValue = 0
        Me.dfExportTableName.MinValue = 0
        Me.dfExportTableName.Name = "dfExportTableName"
        Me.dfExportTableName.OldName = ""
        Me.dfExportTableName.PrimaryKey = False
        Me.dfExportTableName.PrimaryKeyIndex = 0
        Me.dfExportTableName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfExportTableName.ReadOnlyField = False
        Me.dfExportTableName.ReducedEditable = False
        Me.dfExportTableName.ShowHelp = False
        Me.dfExportTableName.Size = New System.Drawing.Size(259, 20)
        Me.dfExportTableName.SubMask = ""
        Me.dfExportTableName.TabIndex = 0
        Me.dfExportTableName.TextOnlyEditable = False
        Me.dfExportTableName.ToolTipText = ""
        Me.dfExportTableName.Valence = Controls1.DataField.eValence.Green
        Me.dfExportTableName.Value = ""
        '
        'frDeletedData
        '
        Me.frDeletedData.Controls.Add(Me.coDeletedData)
        Me.frDeletedData.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDeletedData.Editable = False
        Me.frDeletedData.FitToGrid = False
        Me.frDeletedData.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDeletedData.FixLanguage = False
        Me.frDeletedData.Glass = False
        Me.frDeletedData.Location = New System.Drawing.Point(288, 66)
        Me.frDeletedData.Mark = False
        Me.frDeletedData.Name = "frDeletedData"
        Me.frDeletedData.ReducedEditable = False
        Me.frDeletedData.Root = False
        Me.frDeletedData.Size = New System.Drawing.Size(272, 54)
        Me.frDeletedData.TabIndex = 3
        Me.frDeletedData.TabStop = False
        Me.frDeletedData.Text = "Behandlung gelöschter Datensätze"
        Me.frDeletedData.TextOnlyEditable = False
        Me.frDeletedData.TranslateDeleteQuestion = ""
        '
        'coDeletedData
        '
        Me.coDeletedData.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.coDeletedData.AutoCompleteInList = False
        Me.coDeletedData.BackColor = System.Drawing.SystemColors.Window
        Me.coDeletedData.Code = Nothing
        Me.coDeletedData.DropDownListAlternativeDrawMode = False
        Me.coDeletedData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDeletedData.Editable = False
        Me.coDeletedData.FitToGrid = False
        Me.coDeletedData.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDeletedData.FixLanguage = False
        Me.coDeletedData.FormattingEnabled = True
        Me.coDeletedData.HelpKeyword = Nothing
        Me.coDeletedData.HelpNamespace = Nothing
        Me.coDeletedData.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDeletedData.HelpString = Nothing
        Me.coDeletedData.LanguageBox = False
        Me.coDeletedData.Location = New System.Drawing.Point(7, 21)
        Me.coDeletedData.Mark = False
        Me.coDeletedData.Name = "coDeletedData"
        Me.coDeletedData.NoTextSearchPatch = False
        Me.coDeletedData.OldName = ""
        Me.coDeletedData.PrimaryKey = False
        Me.coDeletedData.PrimaryKeyIndex = 0
        Me.coDeletedData.PrimayKeyList = False
        Me.coDeletedData.PrimayKeyListEmptyEntry = False
        Me.coDeletedData.ReadOnly = False
        Me.coDeletedData.ReducedEditable = False
        Me.coDeletedData.ShowHelp = False
        Me.coDeletedData.Size = New System.Drawing.Size(259, 21)
        Me.coDeletedData.SqlStatement = Nothing
        Me.coDeletedData.TabIndex = 3
        Me.coDeletedData.TextOnlyEditable = False
        Me.coDeletedData.ToolTipText = ""
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Code = Nothing
        Me.tcMain.Controls.Add(Me.tpExportOptions)
        Me.tcMain.Controls.Add(Me.tpPreview)
        Me.tcMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.tcMain.Editable = False
        Me.tcMain.FitToGrid = False
        Me.tcMain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.tcMain.FixLanguage = False
        Me.tcMain.Location = New System.Drawing.Point(12, 5)
        Me.tcMain.Mark = False
        Me.tcMain.Name = "tcMain"
        Me.tcMain.ReducedEditable = False
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(578, 410)
        Me.tcMain.TabIndex = 0
        Me.tcMain.TextOnlyEditable = False
        '
        'ReportExportData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 470)
        Me.Controls.Add(Me.pbExport)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(618, 385)
        Me.Name = "ReportExportData"
        Me.Text = "Datenexport für Datenauswertung"
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.tpPreview.ResumeLayout(False)
        CType(Me.tblPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsPreview.ResumeLayout(False)
        Me.tpExportOptions.ResumeLayout(False)
        Me.frSearch.ResumeLayout(False)
        Me.frSearch.PerformLayout()
        Me.frRtf.ResumeLayout(False)
        Me.frRtf.PerformLayout()
        Me.frDateFormat.ResumeLayout(False)
        Me.frValence.ResumeLayout(False)
        Me.frDataFormat.ResumeLayout(False)
        Me.frFormat.ResumeLayout(False)
        Me.frExportTableName.ResumeLayout(False)
        Me.frExportTableName.PerformLayout()
        Me.frDeletedData.ResumeLayout(False)
        Me.tcMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents pbStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents pbExport As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tpPreview As System.Windows.Forms.TabPage
    Friend WithEvents pbPreview As Controls1.PushButton
    Friend WithEvents tblPreview As System.Windows.Forms.DataGridView
    Friend WithEvents tpExportOptions As System.Windows.Forms.TabPage
    Friend WithEvents frDateFormat As Controls1.Frame
    Friend WithEvents coDateFormat As Controls1.ComboBox
    Friend WithEvents frValence As Controls1.Frame
    Friend WithEvents coValence As Controls1.ComboBox
    Friend WithEvents frDataFormat As Controls1.Frame
    Friend WithEvents coDataFormat As Controls1.ComboBox
    Friend WithEvents frFormat As Controls1.Frame
    Friend WithEvents coFormat As Controls1.ComboBox
    Friend WithEvents frExportTableName As Controls1.Frame
    Friend WithEvents dfExportTableName As Controls1.DataField
    Friend WithEvents frDeletedData As Controls1.Frame
    Friend WithEvents coDeletedData As Controls1.ComboBox
    Friend WithEvents tcMain As Controls1.TabControl
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents frRtf As Controls1.Frame
    Friend WithEvents cbRtf As Controls1.CheckBox
    Friend WithEvents cmsPreview As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRowSum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMultiselect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents pbSelectColums As Controls1.PushButton
    Friend WithEvents lbCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbInfo As Controls1.PushButton
    Friend WithEvents frSearch As Controls1.Frame
    Friend WithEvents cbSearch As Controls1.CheckBox
    Friend WithEvents mnuFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbGroupMembers As Controls1.PushButton
End Class
