<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadExport))
        Me.pbStartExport = New Controls1.PushButton()
        Me.pbQM = New Controls1.PushButton()
        Me.frLog = New Controls1.Frame()
        Me.tblLog = New System.Windows.Forms.DataGridView()
        Me.pbRollback = New Controls1.PushButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tssStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dfPath = New Controls1.DataField()
        Me.dfTransferType = New Controls1.DataField()
        Me.lbPath = New Controls1.Label()
        Me.lbTransferType = New Controls1.Label()
        Me.pbPath = New Controls1.PushButton()
        Me.lbCases = New Controls1.Label()
        Me.dfCases = New Controls1.DataField()
        Me.dtpRollbackRangeFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtpRollbackRangeTo = New System.Windows.Forms.DateTimePicker()
        Me.lbRollbackRange = New Controls1.Label()
        Me.cbRollbackRange = New Controls1.CheckBox()
        Me.frHelp = New Controls1.Frame()
        Me.lbHelp1 = New Controls1.Label()
        Me.lbHelp3 = New Controls1.Label()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbOptions = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.lbLastTransfer = New Controls1.Label()
        Me.dfLastTransfer = New Controls1.DataField()
        Me.dtStartExport = New System.Windows.Forms.Timer(Me.components)
        Me.pbVideotutorial = New Controls1.PushButton()
        Me.pbTyp1 = New Controls1.PushButton()
        Me.frLog.SuspendLayout()
        CType(Me.tblLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.frHelp.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbStartExport
        '
        Me.pbStartExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbStartExport.AutoEllipsis = True
        Me.pbStartExport.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbStartExport.Code = Nothing
        Me.pbStartExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbStartExport.Editable = False
        Me.pbStartExport.File = Nothing
        Me.pbStartExport.FileFilter = Nothing
        Me.pbStartExport.FitToGrid = False
        Me.pbStartExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbStartExport.FixLanguage = False
        Me.pbStartExport.HelpKeyword = Nothing
        Me.pbStartExport.HelpNamespace = ""
        Me.pbStartExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbStartExport.HelpString = ""
        Me.pbStartExport.Location = New System.Drawing.Point(12, 12)
        Me.pbStartExport.Mark = False
        Me.pbStartExport.Name = "pbStartExport"
        Me.pbStartExport.Picture = Controls1.PushButton.ePicture.none
        Me.pbStartExport.ReducedEditable = False
        Me.pbStartExport.Report = Nothing
        Me.pbStartExport.ShowHelp = False
        Me.pbStartExport.Size = New System.Drawing.Size(419, 24)
        Me.pbStartExport.TabIndex = 0
        Me.pbStartExport.Text = "&Pseudonymisierte Datenübertragung an den ALDATRA starten"
        Me.pbStartExport.TextOnlyEditable = False
        Me.pbStartExport.ToolTipText = ""
        Me.pbStartExport.TransparentColor = "#D4D0C8"
        Me.pbStartExport.UserdefindPicture = Nothing
        Me.pbStartExport.UseVisualStyleBackColor = True
        Me.pbStartExport.Valence = Controls1.Language.ControlValence.BL
        '
        'pbQM
        '
        Me.pbQM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbQM.AutoEllipsis = True
        Me.pbQM.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbQM.Code = Nothing
        Me.pbQM.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbQM.Editable = False
        Me.pbQM.File = Nothing
        Me.pbQM.FileFilter = Nothing
        Me.pbQM.FitToGrid = False
        Me.pbQM.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbQM.FixLanguage = False
        Me.pbQM.HelpKeyword = Nothing
        Me.pbQM.HelpNamespace = ""
        Me.pbQM.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbQM.HelpString = ""
        Me.pbQM.Location = New System.Drawing.Point(437, 12)
        Me.pbQM.Mark = False
        Me.pbQM.Name = "pbQM"
        Me.pbQM.Picture = Controls1.PushButton.ePicture.none
        Me.pbQM.ReducedEditable = False
        Me.pbQM.Report = Nothing
        Me.pbQM.ShowHelp = False
        Me.pbQM.Size = New System.Drawing.Size(165, 24)
        Me.pbQM.TabIndex = 1
        Me.pbQM.Text = "&Qualitätskontrollen"
        Me.pbQM.TextOnlyEditable = False
        Me.pbQM.ToolTipText = ""
        Me.pbQM.TransparentColor = "#D4D0C8"
        Me.pbQM.UserdefindPicture = Nothing
        Me.pbQM.UseVisualStyleBackColor = True
        Me.pbQM.Valence = Controls1.Language.ControlValence.BL
        '
        'frLog
        '
        Me.frLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frLog.Controls.Add(Me.tblLog)
        Me.frLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.frLog.Editable = False
        Me.frLog.FitToGrid = False
        Me.frLog.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLog.FixLanguage = False
        Me.frLog.Glass = False
        Me.frLog.Location = New System.Drawing.Point(6, 127)
        Me.frLog.Mark = False
        Me.frLog.Name = "frLog"
        Me.frLog.ReducedEditable = False
        Me.frLog.Root = False
        Me.frLog.Size = New System.Drawing.Size(606, 228)
        Me.frLog.TabIndex = 12
        Me.frLog.TabStop = False
        Me.frLog.TextOnlyEditable = False
        Me.frLog.TranslateDeleteQuestion = ""
        '
        'tblLog
        '
        Me.tblLog.AllowUserToAddRows = False
        Me.tblLog.AllowUserToDeleteRows = False
        Me.tblLog.AllowUserToResizeColumns = False
        Me.tblLog.AllowUserToResizeRows = False
        Me.tblLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblLog.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblLog.ColumnHeadersVisible = False
        Me.tblLog.Location = New System.Drawing.Point(6, 19)
        Me.tblLog.MultiSelect = False
        Me.tblLog.Name = "tblLog"
        Me.tblLog.ReadOnly = True
        Me.tblLog.RowHeadersVisible = False
        Me.tblLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblLog.ShowCellToolTips = False
        Me.tblLog.Size = New System.Drawing.Size(590, 199)
        Me.tblLog.TabIndex = 0
        '
        'pbRollback
        '
        Me.pbRollback.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRollback.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbRollback.Code = Nothing
        Me.pbRollback.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbRollback.Editable = False
        Me.pbRollback.File = Nothing
        Me.pbRollback.FileFilter = Nothing
        Me.pbRollback.FitToGrid = False
        Me.pbRollback.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbRollback.FixLanguage = False
        Me.pbRollback.HelpKeyword = Nothing
        Me.pbRollback.HelpNamespace = ""
        Me.pbRollback.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbRollback.HelpString = ""
        Me.pbRollback.Location = New System.Drawing.Point(12, 361)
        Me.pbRollback.Mark = False
        Me.pbRollback.Name = "pbRollback"
        Me.pbRollback.Picture = Controls1.PushButton.ePicture.none
        Me.pbRollback.ReducedEditable = False
        Me.pbRollback.Report = Nothing
        Me.pbRollback.ShowHelp = False
        Me.pbRollback.Size = New System.Drawing.Size(590, 43)
        Me.pbRollback.TabIndex = 13
        Me.pbRollback.Text = "Letzte Datenübertragung &rückgängig machen"
        Me.pbRollback.TextOnlyEditable = False
        Me.pbRollback.ToolTipText = ""
        Me.pbRollback.TransparentColor = "#D4D0C8"
        Me.pbRollback.UserdefindPicture = Nothing
        Me.pbRollback.UseVisualStyleBackColor = True
        Me.pbRollback.Valence = Controls1.Language.ControlValence.BL
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tssStatus, Me.lbStat})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(624, 22)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tssStatus
        '
        Me.tssStatus.Maximum = 34
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Size = New System.Drawing.Size(100, 16)
        '
        'lbStat
        '
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(39, 17)
        Me.lbStat.Text = "Status"
        '
        'dfPath
        '
        Me.dfPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPath.AutoTime = False
        Me.dfPath.BackColor = System.Drawing.SystemColors.Control
        Me.dfPath.Code = Nothing
        Me.dfPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPath.DataFieldType = Controls1.DataField.eFieldType.NORMAL
        Me.dfPath.Editable = False
        Me.dfPath.ErrorProvider = True
        Me.dfPath.FieldType = Controls1.DataField.eFieldType2.NORMALS
        Me.dfPath.FitToGrid = False
        Me.dfPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPath.FixLanguage = False
        Me.dfPath.Format = ""
        Me.dfPath.HelpKeyword = Nothing
        Me.dfPath.HelpNamespace = Nothing
        Me.dfPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPath.HelpString = Nothing
        Me.dfPath.Location = New System.Drawing.Point(109, 47)
        Me.dfPath.Mark = False
        Me.dfPath.Mask = ""
        Me.dfPath.MaxValue = 0.0R
        Me.dfPath.MinValue = 0.0R
        Me.dfPath.Name = "dfPath"
        Me.dfPath.OldName = ""
        Me.dfPath.PrimaryKey = False
        Me.dfPath.PrimaryKeyIndex = 0
        Me.dfPath.ReadOnly = True
        Me.dfPath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPath.ReadOnlyField = True
        Me.dfPath.ReducedEditable = False
        Me.dfPath.ShowHelp = False
        Me.dfPath.Size = New System.Drawing.Size(322, 20)
        Me.dfPath.SubMask = ""
        Me.dfPath.TabIndex = 3
        Me.dfPath.TextOnlyEditable = False
        Me.dfPath.ToolTipText = ""
        Me.dfPath.Valence = Controls1.Language.ControlValence.BL
        Me.dfPath.Value = ""
        '
        'dfTransferType
        '
        Me.dfTransferType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfTransferType.AutoTime = False
        Me.dfTransferType.BackColor = System.Drawing.SystemColors.Control
        Me.dfTransferType.Code = Nothing
        Me.dfTransferType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTransferType.DataFieldType = Controls1.DataField.eFieldType.NORMAL
        Me.dfTransferType.Editable = False
        Me.dfTransferType.ErrorProvider = True
        Me.dfTransferType.FieldType = Controls1.DataField.eFieldType2.NORMALS
        Me.dfTransferType.FitToGrid = False
        Me.dfTransferType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTransferType.FixLanguage = False
        Me.dfTransferType.Format = ""
        Me.dfTransferType.HelpKeyword = Nothing
        Me.dfTransferType.HelpNamespace = Nothing
        Me.dfTransferType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTransferType.HelpString = Nothing
        Me.dfTransferType.Location = New System.Drawing.Point(266, 77)
        Me.dfTransferType.Mark = False
        Me.dfTransferType.Mask = ""
        Me.dfTransferType.MaxValue = 0.0R
        Me.dfTransferType.MinValue = 0.0R
        Me.dfTransferType.Name = "dfTransferType"
        Me.dfTransferType.OldName = ""
        Me.dfTransferType.PrimaryKey = False
        Me.dfTransferType.PrimaryKeyIndex = 0
        Me.dfTransferType.ReadOnly = True
        Me.dfTransferType.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTransferType.ReadOnlyField = True
        Me.dfTransferType.ReducedEditable = False
        Me.dfTransferType.ShowHelp = False
        Me.dfTransferType.Size = New System.Drawing.Size(165, 20)
        Me.dfTransferType.SubMask = ""
        Me.dfTransferType.TabIndex = 8
        Me.dfTransferType.TextOnlyEditable = False
        Me.dfTransferType.ToolTipText = ""
        Me.dfTransferType.Valence = Controls1.Language.ControlValence.BL
        Me.dfTransferType.Value = ""
        '
        'lbPath
        '
        Me.lbPath.AutoEllipsis = True
        Me.lbPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPath.Editable = False
        Me.lbPath.FitToGrid = False
        Me.lbPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPath.FixLanguage = False
        Me.lbPath.Glass = False
        Me.lbPath.Heading = False
        Me.lbPath.HelpKeyword = Nothing
        Me.lbPath.HelpNamespace = Nothing
        Me.lbPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPath.HelpString = Nothing
        Me.lbPath.Location = New System.Drawing.Point(12, 49)
        Me.lbPath.Mark = False
        Me.lbPath.Name = "lbPath"
        Me.lbPath.ReducedEditable = False
        Me.lbPath.ShowHelp = False
        Me.lbPath.Size = New System.Drawing.Size(91, 16)
        Me.lbPath.TabIndex = 2
        Me.lbPath.Text = "Exportpfad"
        Me.lbPath.TextOnlyEditable = False
        '
        'lbTransferType
        '
        Me.lbTransferType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTransferType.AutoEllipsis = True
        Me.lbTransferType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTransferType.Editable = False
        Me.lbTransferType.FitToGrid = False
        Me.lbTransferType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTransferType.FixLanguage = False
        Me.lbTransferType.Glass = False
        Me.lbTransferType.Heading = False
        Me.lbTransferType.HelpKeyword = Nothing
        Me.lbTransferType.HelpNamespace = Nothing
        Me.lbTransferType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTransferType.HelpString = Nothing
        Me.lbTransferType.Location = New System.Drawing.Point(151, 79)
        Me.lbTransferType.Mark = False
        Me.lbTransferType.Name = "lbTransferType"
        Me.lbTransferType.ReducedEditable = False
        Me.lbTransferType.ShowHelp = False
        Me.lbTransferType.Size = New System.Drawing.Size(109, 16)
        Me.lbTransferType.TabIndex = 7
        Me.lbTransferType.Text = "Übertragungsart"
        Me.lbTransferType.TextOnlyEditable = False
        '
        'pbPath
        '
        Me.pbPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPath.AutoEllipsis = True
        Me.pbPath.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbPath.Code = Nothing
        Me.pbPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbPath.Editable = False
        Me.pbPath.File = Nothing
        Me.pbPath.FileFilter = Nothing
        Me.pbPath.FitToGrid = False
        Me.pbPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPath.FixLanguage = False
        Me.pbPath.HelpKeyword = Nothing
        Me.pbPath.HelpNamespace = ""
        Me.pbPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPath.HelpString = ""
        Me.pbPath.Location = New System.Drawing.Point(437, 45)
        Me.pbPath.Mark = False
        Me.pbPath.Name = "pbPath"
        Me.pbPath.Picture = Controls1.PushButton.ePicture.none
        Me.pbPath.ReducedEditable = False
        Me.pbPath.Report = Nothing
        Me.pbPath.ShowHelp = False
        Me.pbPath.Size = New System.Drawing.Size(165, 24)
        Me.pbPath.TabIndex = 4
        Me.pbPath.Text = "&Ordner öffnen"
        Me.pbPath.TextOnlyEditable = False
        Me.pbPath.ToolTipText = ""
        Me.pbPath.TransparentColor = "#D4D0C8"
        Me.pbPath.UserdefindPicture = Nothing
        Me.pbPath.UseVisualStyleBackColor = True
        Me.pbPath.Valence = Controls1.Language.ControlValence.BL
        '
        'lbCases
        '
        Me.lbCases.AutoEllipsis = True
        Me.lbCases.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCases.Editable = False
        Me.lbCases.FitToGrid = False
        Me.lbCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCases.FixLanguage = False
        Me.lbCases.Glass = False
        Me.lbCases.Heading = False
        Me.lbCases.HelpKeyword = Nothing
        Me.lbCases.HelpNamespace = Nothing
        Me.lbCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCases.HelpString = Nothing
        Me.lbCases.Location = New System.Drawing.Point(12, 79)
        Me.lbCases.Mark = False
        Me.lbCases.Name = "lbCases"
        Me.lbCases.ReducedEditable = False
        Me.lbCases.ShowHelp = False
        Me.lbCases.Size = New System.Drawing.Size(91, 16)
        Me.lbCases.TabIndex = 5
        Me.lbCases.Text = "Fälle"
        Me.lbCases.TextOnlyEditable = False
        '
        'dfCases
        '
        Me.dfCases.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCases.AutoTime = False
        Me.dfCases.BackColor = System.Drawing.SystemColors.Control
        Me.dfCases.Code = Nothing
        Me.dfCases.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCases.DataFieldType = Controls1.DataField.eFieldType.NORMAL
        Me.dfCases.Editable = False
        Me.dfCases.ErrorProvider = True
        Me.dfCases.FieldType = Controls1.DataField.eFieldType2.NORMALS
        Me.dfCases.FitToGrid = False
        Me.dfCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCases.FixLanguage = False
        Me.dfCases.Format = ""
        Me.dfCases.HelpKeyword = Nothing
        Me.dfCases.HelpNamespace = Nothing
        Me.dfCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCases.HelpString = Nothing
        Me.dfCases.Location = New System.Drawing.Point(109, 77)
        Me.dfCases.Mark = False
        Me.dfCases.Mask = ""
        Me.dfCases.MaxValue = 0.0R
        Me.dfCases.MinValue = 0.0R
        Me.dfCases.Name = "dfCases"
        Me.dfCases.OldName = ""
        Me.dfCases.PrimaryKey = False
        Me.dfCases.PrimaryKeyIndex = 0
        Me.dfCases.ReadOnly = True
        Me.dfCases.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCases.ReadOnlyField = True
        Me.dfCases.ReducedEditable = False
        Me.dfCases.ShowHelp = False
        Me.dfCases.Size = New System.Drawing.Size(36, 20)
        Me.dfCases.SubMask = ""
        Me.dfCases.TabIndex = 6
        Me.dfCases.TextOnlyEditable = False
        Me.dfCases.ToolTipText = ""
        Me.dfCases.Valence = Controls1.Language.ControlValence.BL
        Me.dfCases.Value = ""
        '
        'dtpRollbackRangeFrom
        '
        Me.dtpRollbackRangeFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpRollbackRangeFrom.CustomFormat = ""
        Me.dtpRollbackRangeFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRollbackRangeFrom.Location = New System.Drawing.Point(340, 413)
        Me.dtpRollbackRangeFrom.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpRollbackRangeFrom.Name = "dtpRollbackRangeFrom"
        Me.dtpRollbackRangeFrom.Size = New System.Drawing.Size(91, 20)
        Me.dtpRollbackRangeFrom.TabIndex = 15
        '
        'dtpRollbackRangeTo
        '
        Me.dtpRollbackRangeTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dtpRollbackRangeTo.CustomFormat = ""
        Me.dtpRollbackRangeTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRollbackRangeTo.Location = New System.Drawing.Point(511, 413)
        Me.dtpRollbackRangeTo.MinDate = New Date(1989, 7, 1, 0, 0, 0, 0)
        Me.dtpRollbackRangeTo.Name = "dtpRollbackRangeTo"
        Me.dtpRollbackRangeTo.Size = New System.Drawing.Size(91, 20)
        Me.dtpRollbackRangeTo.TabIndex = 17
        '
        'lbRollbackRange
        '
        Me.lbRollbackRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbRollbackRange.AutoEllipsis = True
        Me.lbRollbackRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbRollbackRange.Editable = False
        Me.lbRollbackRange.FitToGrid = False
        Me.lbRollbackRange.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRollbackRange.FixLanguage = False
        Me.lbRollbackRange.Glass = False
        Me.lbRollbackRange.Heading = False
        Me.lbRollbackRange.HelpKeyword = Nothing
        Me.lbRollbackRange.HelpNamespace = Nothing
        Me.lbRollbackRange.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRollbackRange.HelpString = Nothing
        Me.lbRollbackRange.Location = New System.Drawing.Point(458, 415)
        Me.lbRollbackRange.Mark = False
        Me.lbRollbackRange.Name = "lbRollbackRange"
        Me.lbRollbackRange.ReducedEditable = False
        Me.lbRollbackRange.ShowHelp = False
        Me.lbRollbackRange.Size = New System.Drawing.Size(47, 16)
        Me.lbRollbackRange.TabIndex = 16
        Me.lbRollbackRange.Text = "bis"
        Me.lbRollbackRange.TextOnlyEditable = False
        '
        'cbRollbackRange
        '
        Me.cbRollbackRange.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbRollbackRange.AutoSize = True
        Me.cbRollbackRange.Code = Nothing
        Me.cbRollbackRange.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRollbackRange.Editable = False
        Me.cbRollbackRange.FitToGrid = False
        Me.cbRollbackRange.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbRollbackRange.FixLanguage = False
        Me.cbRollbackRange.Glass = False
        Me.cbRollbackRange.HelpKeyword = Nothing
        Me.cbRollbackRange.HelpNamespace = Nothing
        Me.cbRollbackRange.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbRollbackRange.HelpString = Nothing
        Me.cbRollbackRange.Location = New System.Drawing.Point(12, 415)
        Me.cbRollbackRange.Mark = False
        Me.cbRollbackRange.Name = "cbRollbackRange"
        Me.cbRollbackRange.OldName = ""
        Me.cbRollbackRange.ReducedEditable = False
        Me.cbRollbackRange.ShowHelp = False
        Me.cbRollbackRange.Size = New System.Drawing.Size(287, 17)
        Me.cbRollbackRange.TabIndex = 14
        Me.cbRollbackRange.Text = "Datenübertragung für einen Zeitraum zurücksetzen von" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbRollbackRange.TextOnlyEditable = False
        Me.cbRollbackRange.ToolTipText = ""
        Me.cbRollbackRange.UseVisualStyleBackColor = True
        '
        'frHelp
        '
        Me.frHelp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frHelp.Controls.Add(Me.lbHelp1)
        Me.frHelp.Controls.Add(Me.lbHelp3)
        Me.frHelp.Cursor = System.Windows.Forms.Cursors.Default
        Me.frHelp.Editable = False
        Me.frHelp.FitToGrid = False
        Me.frHelp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frHelp.FixLanguage = False
        Me.frHelp.Glass = False
        Me.frHelp.Location = New System.Drawing.Point(6, 439)
        Me.frHelp.Mark = False
        Me.frHelp.Name = "frHelp"
        Me.frHelp.ReducedEditable = False
        Me.frHelp.Root = False
        Me.frHelp.Size = New System.Drawing.Size(606, 66)
        Me.frHelp.TabIndex = 18
        Me.frHelp.TabStop = False
        Me.frHelp.TextOnlyEditable = False
        Me.frHelp.TranslateDeleteQuestion = ""
        '
        'lbHelp1
        '
        Me.lbHelp1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHelp1.AutoEllipsis = True
        Me.lbHelp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbHelp1.Editable = False
        Me.lbHelp1.FitToGrid = False
        Me.lbHelp1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHelp1.FixLanguage = False
        Me.lbHelp1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbHelp1.Glass = False
        Me.lbHelp1.Heading = True
        Me.lbHelp1.HelpKeyword = Nothing
        Me.lbHelp1.HelpNamespace = Nothing
        Me.lbHelp1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHelp1.HelpString = Nothing
        Me.lbHelp1.Location = New System.Drawing.Point(9, 16)
        Me.lbHelp1.Mark = False
        Me.lbHelp1.Name = "lbHelp1"
        Me.lbHelp1.ReducedEditable = False
        Me.lbHelp1.ShowHelp = False
        Me.lbHelp1.Size = New System.Drawing.Size(587, 16)
        Me.lbHelp1.TabIndex = 0
        Me.lbHelp1.Text = "Bitte senden Sie alle Dateien an die ALDATRA-Zentrale an folgende E-Mail Adresse:"
        Me.lbHelp1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbHelp1.TextOnlyEditable = False
        '
        'lbHelp3
        '
        Me.lbHelp3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHelp3.AutoEllipsis = True
        Me.lbHelp3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbHelp3.Editable = False
        Me.lbHelp3.FitToGrid = False
        Me.lbHelp3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHelp3.FixLanguage = False
        Me.lbHelp3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lbHelp3.Glass = False
        Me.lbHelp3.Heading = True
        Me.lbHelp3.HelpKeyword = Nothing
        Me.lbHelp3.HelpNamespace = Nothing
        Me.lbHelp3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHelp3.HelpString = Nothing
        Me.lbHelp3.Location = New System.Drawing.Point(9, 40)
        Me.lbHelp3.Mark = False
        Me.lbHelp3.Name = "lbHelp3"
        Me.lbHelp3.ReducedEditable = False
        Me.lbHelp3.ShowHelp = False
        Me.lbHelp3.Size = New System.Drawing.Size(587, 16)
        Me.lbHelp3.TabIndex = 2
        Me.lbHelp3.Text = "dataexport@transfer.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbHelp3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbHelp3.TextOnlyEditable = False
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.NORMAL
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
        Me.pbCancel.Location = New System.Drawing.Point(529, 511)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.none
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 20
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.Language.ControlValence.BL
        '
        'pbOptions
        '
        Me.pbOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOptions.AutoEllipsis = True
        Me.pbOptions.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbOptions.Code = Nothing
        Me.pbOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbOptions.Editable = False
        Me.pbOptions.File = Nothing
        Me.pbOptions.FileFilter = Nothing
        Me.pbOptions.FitToGrid = False
        Me.pbOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOptions.FixLanguage = False
        Me.pbOptions.HelpKeyword = Nothing
        Me.pbOptions.HelpNamespace = ""
        Me.pbOptions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOptions.HelpString = ""
        Me.pbOptions.Location = New System.Drawing.Point(437, 75)
        Me.pbOptions.Mark = False
        Me.pbOptions.Name = "pbOptions"
        Me.pbOptions.Picture = Controls1.PushButton.ePicture.none
        Me.pbOptions.ReducedEditable = False
        Me.pbOptions.Report = Nothing
        Me.pbOptions.ShowHelp = False
        Me.pbOptions.Size = New System.Drawing.Size(165, 24)
        Me.pbOptions.TabIndex = 9
        Me.pbOptions.Text = "&Einstellungen"
        Me.pbOptions.TextOnlyEditable = False
        Me.pbOptions.ToolTipText = ""
        Me.pbOptions.TransparentColor = "#D4D0C8"
        Me.pbOptions.UserdefindPicture = Nothing
        Me.pbOptions.UseVisualStyleBackColor = True
        Me.pbOptions.Valence = Controls1.Language.ControlValence.BL
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'lbLastTransfer
        '
        Me.lbLastTransfer.AutoEllipsis = True
        Me.lbLastTransfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLastTransfer.Editable = False
        Me.lbLastTransfer.FitToGrid = False
        Me.lbLastTransfer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLastTransfer.FixLanguage = False
        Me.lbLastTransfer.Glass = False
        Me.lbLastTransfer.Heading = False
        Me.lbLastTransfer.HelpKeyword = Nothing
        Me.lbLastTransfer.HelpNamespace = Nothing
        Me.lbLastTransfer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLastTransfer.HelpString = Nothing
        Me.lbLastTransfer.Location = New System.Drawing.Point(12, 110)
        Me.lbLastTransfer.Mark = False
        Me.lbLastTransfer.Name = "lbLastTransfer"
        Me.lbLastTransfer.ReducedEditable = False
        Me.lbLastTransfer.ShowHelp = False
        Me.lbLastTransfer.Size = New System.Drawing.Size(248, 16)
        Me.lbLastTransfer.TabIndex = 10
        Me.lbLastTransfer.Text = "Letzte erstellte Datenübertragung"
        Me.lbLastTransfer.TextOnlyEditable = False
        '
        'dfLastTransfer
        '
        Me.dfLastTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfLastTransfer.AutoTime = False
        Me.dfLastTransfer.BackColor = System.Drawing.SystemColors.Control
        Me.dfLastTransfer.Code = Nothing
        Me.dfLastTransfer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLastTransfer.DataFieldType = Controls1.DataField.eFieldType.NORMAL
        Me.dfLastTransfer.Editable = False
        Me.dfLastTransfer.ErrorProvider = True
        Me.dfLastTransfer.FieldType = Controls1.DataField.eFieldType2.NORMALS
        Me.dfLastTransfer.FitToGrid = False
        Me.dfLastTransfer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLastTransfer.FixLanguage = False
        Me.dfLastTransfer.Format = ""
        Me.dfLastTransfer.HelpKeyword = Nothing
        Me.dfLastTransfer.HelpNamespace = Nothing
        Me.dfLastTransfer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLastTransfer.HelpString = Nothing
        Me.dfLastTransfer.Location = New System.Drawing.Point(266, 108)
        Me.dfLastTransfer.Mark = False
        Me.dfLastTransfer.Mask = ""
        Me.dfLastTransfer.MaxValue = 0.0R
        Me.dfLastTransfer.MinValue = 0.0R
        Me.dfLastTransfer.Name = "dfLastTransfer"
        Me.dfLastTransfer.OldName = ""
        Me.dfLastTransfer.PrimaryKey = False
        Me.dfLastTransfer.PrimaryKeyIndex = 0
        Me.dfLastTransfer.ReadOnly = True
        Me.dfLastTransfer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfLastTransfer.ReadOnlyField = True
        Me.dfLastTransfer.ReducedEditable = False
        Me.dfLastTransfer.ShowHelp = False
        Me.dfLastTransfer.Size = New System.Drawing.Size(165, 20)
        Me.dfLastTransfer.SubMask = ""
        Me.dfLastTransfer.TabIndex = 11
        Me.dfLastTransfer.TextOnlyEditable = False
        Me.dfLastTransfer.ToolTipText = ""
        Me.dfLastTransfer.Valence = Controls1.Language.ControlValence.BL
        Me.dfLastTransfer.Value = ""
        '
        'dtStartExport
        '
        '
        'pbVideotutorial
        '
        Me.pbVideotutorial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbVideotutorial.AutoEllipsis = True
        Me.pbVideotutorial.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbVideotutorial.Code = Nothing
        Me.pbVideotutorial.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbVideotutorial.Editable = False
        Me.pbVideotutorial.File = Nothing
        Me.pbVideotutorial.FileFilter = Nothing
        Me.pbVideotutorial.FitToGrid = False
        Me.pbVideotutorial.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbVideotutorial.FixLanguage = False
        Me.pbVideotutorial.HelpKeyword = Nothing
        Me.pbVideotutorial.HelpNamespace = ""
        Me.pbVideotutorial.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbVideotutorial.HelpString = ""
        Me.pbVideotutorial.Location = New System.Drawing.Point(6, 511)
        Me.pbVideotutorial.Mark = False
        Me.pbVideotutorial.Name = "pbVideotutorial"
        Me.pbVideotutorial.Picture = Controls1.PushButton.ePicture.none
        Me.pbVideotutorial.ReducedEditable = False
        Me.pbVideotutorial.Report = Nothing
        Me.pbVideotutorial.ShowHelp = False
        Me.pbVideotutorial.Size = New System.Drawing.Size(165, 24)
        Me.pbVideotutorial.TabIndex = 19
        Me.pbVideotutorial.Text = "&Videotutorial"
        Me.pbVideotutorial.TextOnlyEditable = False
        Me.pbVideotutorial.ToolTipText = ""
        Me.pbVideotutorial.TransparentColor = "#D4D0C8"
        Me.pbVideotutorial.UserdefindPicture = Nothing
        Me.pbVideotutorial.UseVisualStyleBackColor = True
        Me.pbVideotutorial.Valence = Controls1.Language.ControlValence.BL
        '
        'pbTyp1
        '
        Me.pbTyp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTyp1.AutoEllipsis = True
        Me.pbTyp1.ButtonType = Controls1.PushButton.eButtonType.NORMAL
        Me.pbTyp1.Code = Nothing
        Me.pbTyp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbTyp1.Editable = False
        Me.pbTyp1.Enabled = False
        Me.pbTyp1.File = Nothing
        Me.pbTyp1.FileFilter = Nothing
        Me.pbTyp1.FitToGrid = False
        Me.pbTyp1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTyp1.FixLanguage = False
        Me.pbTyp1.HelpKeyword = Nothing
        Me.pbTyp1.HelpNamespace = ""
        Me.pbTyp1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTyp1.HelpString = ""
        Me.pbTyp1.Location = New System.Drawing.Point(437, 105)
        Me.pbTyp1.Mark = False
        Me.pbTyp1.Name = "pbTyp1"
        Me.pbTyp1.Picture = Controls1.PushButton.ePicture.none
        Me.pbTyp1.ReducedEditable = False
        Me.pbTyp1.Report = Nothing
        Me.pbTyp1.ShowHelp = False
        Me.pbTyp1.Size = New System.Drawing.Size(165, 24)
        Me.pbTyp1.TabIndex = 21
        Me.pbTyp1.Text = "Typ 1 Datenübertragung"
        Me.pbTyp1.TextOnlyEditable = False
        Me.pbTyp1.ToolTipText = ""
        Me.pbTyp1.TransparentColor = "#D4D0C8"
        Me.pbTyp1.UserdefindPicture = Nothing
        Me.pbTyp1.UseVisualStyleBackColor = True
        Me.pbTyp1.Valence = Controls1.Language.ControlValence.BL
        Me.pbTyp1.Visible = False
        '
        'WadExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 561)
        Me.Controls.Add(Me.pbTyp1)
        Me.Controls.Add(Me.pbVideotutorial)
        Me.Controls.Add(Me.dfLastTransfer)
        Me.Controls.Add(Me.lbLastTransfer)
        Me.Controls.Add(Me.pbOptions)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frHelp)
        Me.Controls.Add(Me.cbRollbackRange)
        Me.Controls.Add(Me.lbRollbackRange)
        Me.Controls.Add(Me.dtpRollbackRangeTo)
        Me.Controls.Add(Me.dtpRollbackRangeFrom)
        Me.Controls.Add(Me.lbCases)
        Me.Controls.Add(Me.dfCases)
        Me.Controls.Add(Me.pbPath)
        Me.Controls.Add(Me.lbTransferType)
        Me.Controls.Add(Me.lbPath)
        Me.Controls.Add(Me.dfTransferType)
        Me.Controls.Add(Me.dfPath)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.pbRollback)
        Me.Controls.Add(Me.frLog)
        Me.Controls.Add(Me.pbQM)
        Me.Controls.Add(Me.pbStartExport)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(640, 596)
        Me.Name = "WadExport"
        Me.Text = "Datenübertragung"
        Me.frLog.ResumeLayout(False)
        CType(Me.tblLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.frHelp.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbStartExport As Controls1.PushButton
    Friend WithEvents pbQM As Controls1.PushButton
    Friend WithEvents frLog As Controls1.Frame
    Friend WithEvents tblLog As System.Windows.Forms.DataGridView
    Friend WithEvents pbRollback As Controls1.PushButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tssStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbStat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dfPath As Controls1.DataField
    Friend WithEvents dfTransferType As Controls1.DataField
    Friend WithEvents lbPath As Controls1.Label
    Friend WithEvents lbTransferType As Controls1.Label
    Friend WithEvents pbPath As Controls1.PushButton
    Friend WithEvents lbCases As Controls1.Label
    Friend WithEvents dfCases As Controls1.DataField
    Friend WithEvents dtpRollbackRangeFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpRollbackRangeTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbRollbackRange As Controls1.Label
    Friend WithEvents cbRollbackRange As Controls1.CheckBox
    Friend WithEvents frHelp As Controls1.Frame
    Friend WithEvents lbHelp3 As Controls1.Label
    Friend WithEvents lbHelp1 As Controls1.Label
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbOptions As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents lbLastTransfer As Controls1.Label
    Friend WithEvents dfLastTransfer As Controls1.DataField
    Friend WithEvents dtStartExport As System.Windows.Forms.Timer
    Friend WithEvents pbVideotutorial As Controls1.PushButton
    Friend WithEvents pbTyp1 As Controls1.PushButton
End Class
