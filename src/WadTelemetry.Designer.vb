<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTelemetry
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTelemetry))
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.pbStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbCPU = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbReduced = New System.Windows.Forms.ToolStripStatusLabel()
        Me.frTelemetry = New Controls1.Frame()
        Me.cbImprovedAccuracy = New Controls1.CheckBox()
        Me.rbReduced = New Controls1.RadioButton()
        Me.rbFull = New Controls1.RadioButton()
        Me.pbProtocol = New Controls1.PushButton()
        Me.pbStart = New Controls1.PushButton()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.frDatabase = New Controls1.Frame()
        Me.rbDatabaseLocalNo = New Controls1.RadioButton()
        Me.rbDatabaseLocalYes = New Controls1.RadioButton()
        Me.lbDatabaseLocal = New Controls1.Label()
        Me.dfDatabaseType = New Controls1.DataField()
        Me.dfDatabase = New Controls1.DataField()
        Me.lbDatabase = New Controls1.Label()
        Me.lbDatabaseType = New Controls1.Label()
        Me.dfNetworkAdapterCurrentBandwidth = New Controls1.DataField()
        Me.lbNetworkAdapterCurrentBandwidth = New Controls1.Label()
        Me.tssStatusStrip.SuspendLayout()
        Me.frTelemetry.SuspendLayout()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frDatabase.SuspendLayout()
        Me.SuspendLayout()
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbStatus, Me.lbCPU, Me.lbReduced})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 496)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatusStrip.Size = New System.Drawing.Size(728, 24)
        Me.tssStatusStrip.TabIndex = 2
        '
        'pbStatus
        '
        Me.pbStatus.Maximum = 18
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(117, 18)
        Me.pbStatus.Step = 1
        Me.pbStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'lbCPU
        '
        Me.lbCPU.Name = "lbCPU"
        Me.lbCPU.Size = New System.Drawing.Size(115, 19)
        Me.lbCPU.Text = "Anzahl Prozessoren: "
        '
        'lbReduced
        '
        Me.lbReduced.Name = "lbReduced"
        Me.lbReduced.Size = New System.Drawing.Size(81, 19)
        Me.lbReduced.Text = "Kurzdurchlauf"
        '
        'frTelemetry
        '
        Me.frTelemetry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frTelemetry.Controls.Add(Me.cbImprovedAccuracy)
        Me.frTelemetry.Controls.Add(Me.rbReduced)
        Me.frTelemetry.Controls.Add(Me.rbFull)
        Me.frTelemetry.Controls.Add(Me.pbProtocol)
        Me.frTelemetry.Controls.Add(Me.pbStart)
        Me.frTelemetry.Controls.Add(Me.tblData)
        Me.frTelemetry.Editable = False
        Me.frTelemetry.FitToGrid = False
        Me.frTelemetry.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTelemetry.FixLanguage = False
        Me.frTelemetry.Glass = False
        Me.frTelemetry.Location = New System.Drawing.Point(7, 143)
        Me.frTelemetry.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTelemetry.Mark = False
        Me.frTelemetry.Name = "frTelemetry"
        Me.frTelemetry.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTelemetry.ReducedEditable = False
        Me.frTelemetry.Root = False
        Me.frTelemetry.Size = New System.Drawing.Size(712, 348)
        Me.frTelemetry.TabIndex = 3
        Me.frTelemetry.TabStop = False
        Me.frTelemetry.TextOnlyEditable = False
        Me.frTelemetry.TranslateDeleteQuestion = ""
        '
        'cbImprovedAccuracy
        '
        Me.cbImprovedAccuracy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbImprovedAccuracy.AutoSize = True
        Me.cbImprovedAccuracy.Code = Nothing
        Me.cbImprovedAccuracy.Editable = False
        Me.cbImprovedAccuracy.FitToGrid = False
        Me.cbImprovedAccuracy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbImprovedAccuracy.FixLanguage = False
        Me.cbImprovedAccuracy.Glass = False
        Me.cbImprovedAccuracy.HelpKeyword = Nothing
        Me.cbImprovedAccuracy.HelpNamespace = Nothing
        Me.cbImprovedAccuracy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbImprovedAccuracy.HelpString = Nothing
        Me.cbImprovedAccuracy.Location = New System.Drawing.Point(372, 288)
        Me.cbImprovedAccuracy.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbImprovedAccuracy.Mark = False
        Me.cbImprovedAccuracy.Name = "cbImprovedAccuracy"
        Me.cbImprovedAccuracy.OldName = ""
        Me.cbImprovedAccuracy.ReducedEditable = False
        Me.cbImprovedAccuracy.ShowHelp = False
        Me.cbImprovedAccuracy.Size = New System.Drawing.Size(144, 19)
        Me.cbImprovedAccuracy.TabIndex = 39
        Me.cbImprovedAccuracy.Text = "Erweiterte Genauigkeit"
        Me.cbImprovedAccuracy.TextOnlyEditable = False
        Me.cbImprovedAccuracy.ToolTipText = ""
        Me.cbImprovedAccuracy.UseVisualStyleBackColor = True
        '
        'rbReduced
        '
        Me.rbReduced.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbReduced.AutoSize = True
        Me.rbReduced.Code = Nothing
        Me.rbReduced.Editable = False
        Me.rbReduced.FitToGrid = False
        Me.rbReduced.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbReduced.FixLanguage = False
        Me.rbReduced.Glass = False
        Me.rbReduced.GroupName = Nothing
        Me.rbReduced.HelpKeyword = Nothing
        Me.rbReduced.HelpNamespace = Nothing
        Me.rbReduced.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbReduced.HelpString = Nothing
        Me.rbReduced.Location = New System.Drawing.Point(188, 288)
        Me.rbReduced.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbReduced.Mark = False
        Me.rbReduced.Name = "rbReduced"
        Me.rbReduced.OldName = ""
        Me.rbReduced.ReducedEditable = False
        Me.rbReduced.ShowHelp = False
        Me.rbReduced.Size = New System.Drawing.Size(108, 19)
        Me.rbReduced.TabIndex = 38
        Me.rbReduced.Text = "Reduzierter Test"
        Me.rbReduced.TextOnlyEditable = False
        Me.rbReduced.ToolTipText = ""
        Me.rbReduced.UseVisualStyleBackColor = False
        Me.rbReduced.Valence = 0
        '
        'rbFull
        '
        Me.rbFull.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbFull.AutoSize = True
        Me.rbFull.Checked = True
        Me.rbFull.Code = Nothing
        Me.rbFull.Editable = False
        Me.rbFull.FitToGrid = False
        Me.rbFull.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbFull.FixLanguage = False
        Me.rbFull.Glass = False
        Me.rbFull.GroupName = Nothing
        Me.rbFull.HelpKeyword = Nothing
        Me.rbFull.HelpNamespace = Nothing
        Me.rbFull.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbFull.HelpString = Nothing
        Me.rbFull.Location = New System.Drawing.Point(7, 288)
        Me.rbFull.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbFull.Mark = False
        Me.rbFull.Name = "rbFull"
        Me.rbFull.OldName = ""
        Me.rbFull.ReducedEditable = False
        Me.rbFull.ShowHelp = False
        Me.rbFull.Size = New System.Drawing.Size(117, 19)
        Me.rbFull.TabIndex = 37
        Me.rbFull.TabStop = True
        Me.rbFull.Text = "Vollständiger Test"
        Me.rbFull.TextOnlyEditable = False
        Me.rbFull.ToolTipText = ""
        Me.rbFull.UseVisualStyleBackColor = False
        Me.rbFull.Valence = 0
        '
        'pbProtocol
        '
        Me.pbProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbProtocol.AutoEllipsis = True
        Me.pbProtocol.ButtonType = Controls1.PushButton.eButtonType.NewObject
        Me.pbProtocol.Code = Nothing
        Me.pbProtocol.Editable = False
        Me.pbProtocol.File = Nothing
        Me.pbProtocol.FileFilter = Nothing
        Me.pbProtocol.FitToGrid = False
        Me.pbProtocol.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbProtocol.FixLanguage = False
        Me.pbProtocol.HelpKeyword = Nothing
        Me.pbProtocol.HelpNamespace = ""
        Me.pbProtocol.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbProtocol.HelpString = ""
        Me.pbProtocol.Location = New System.Drawing.Point(360, 314)
        Me.pbProtocol.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbProtocol.Mark = False
        Me.pbProtocol.Name = "pbProtocol"
        Me.pbProtocol.Picture = Controls1.PushButton.ePicture.None
        Me.pbProtocol.ReducedEditable = False
        Me.pbProtocol.Report = Nothing
        Me.pbProtocol.ShowHelp = False
        Me.pbProtocol.Size = New System.Drawing.Size(344, 28)
        Me.pbProtocol.TabIndex = 9
        Me.pbProtocol.Text = "Protokoll  erstellen"
        Me.pbProtocol.TextOnlyEditable = False
        Me.pbProtocol.ToolTipText = ""
        Me.pbProtocol.TransparentColor = "#D4D0C8"
        Me.pbProtocol.UserdefindPicture = Nothing
        Me.pbProtocol.UseVisualStyleBackColor = True
        Me.pbProtocol.Valence = 0
        '
        'pbStart
        '
        Me.pbStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbStart.AutoEllipsis = True
        Me.pbStart.ButtonType = Controls1.PushButton.eButtonType.NewObject
        Me.pbStart.Code = Nothing
        Me.pbStart.Editable = False
        Me.pbStart.File = Nothing
        Me.pbStart.FileFilter = Nothing
        Me.pbStart.FitToGrid = False
        Me.pbStart.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbStart.FixLanguage = False
        Me.pbStart.HelpKeyword = Nothing
        Me.pbStart.HelpNamespace = ""
        Me.pbStart.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbStart.HelpString = ""
        Me.pbStart.Location = New System.Drawing.Point(7, 314)
        Me.pbStart.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbStart.Mark = False
        Me.pbStart.Name = "pbStart"
        Me.pbStart.Picture = Controls1.PushButton.ePicture.None
        Me.pbStart.ReducedEditable = False
        Me.pbStart.Report = Nothing
        Me.pbStart.ShowHelp = False
        Me.pbStart.Size = New System.Drawing.Size(344, 28)
        Me.pbStart.TabIndex = 8
        Me.pbStart.Text = "Datenerhebung starten"
        Me.pbStart.TextOnlyEditable = False
        Me.pbStart.ToolTipText = ""
        Me.pbStart.TransparentColor = "#D4D0C8"
        Me.pbStart.UserdefindPicture = Nothing
        Me.pbStart.UseVisualStyleBackColor = True
        Me.pbStart.Valence = 0
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tblData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Location = New System.Drawing.Point(7, 22)
        Me.tblData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData.MultiSelect = False
        Me.tblData.Name = "tblData"
        Me.tblData.ReadOnly = True
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.ShowCellToolTips = False
        Me.tblData.Size = New System.Drawing.Size(698, 257)
        Me.tblData.TabIndex = 1
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'frDatabase
        '
        Me.frDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frDatabase.Controls.Add(Me.rbDatabaseLocalNo)
        Me.frDatabase.Controls.Add(Me.rbDatabaseLocalYes)
        Me.frDatabase.Controls.Add(Me.lbDatabaseLocal)
        Me.frDatabase.Controls.Add(Me.dfDatabaseType)
        Me.frDatabase.Controls.Add(Me.dfDatabase)
        Me.frDatabase.Controls.Add(Me.lbDatabase)
        Me.frDatabase.Controls.Add(Me.lbDatabaseType)
        Me.frDatabase.Controls.Add(Me.dfNetworkAdapterCurrentBandwidth)
        Me.frDatabase.Controls.Add(Me.lbNetworkAdapterCurrentBandwidth)
        Me.frDatabase.Editable = False
        Me.frDatabase.FitToGrid = False
        Me.frDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDatabase.FixLanguage = False
        Me.frDatabase.Glass = False
        Me.frDatabase.Location = New System.Drawing.Point(9, 14)
        Me.frDatabase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDatabase.Mark = False
        Me.frDatabase.Name = "frDatabase"
        Me.frDatabase.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDatabase.ReducedEditable = False
        Me.frDatabase.Root = False
        Me.frDatabase.Size = New System.Drawing.Size(709, 122)
        Me.frDatabase.TabIndex = 4
        Me.frDatabase.TabStop = False
        Me.frDatabase.Text = "Basisdaten"
        Me.frDatabase.TextOnlyEditable = False
        Me.frDatabase.TranslateDeleteQuestion = ""
        '
        'rbDatabaseLocalNo
        '
        Me.rbDatabaseLocalNo.AutoCheck = False
        Me.rbDatabaseLocalNo.AutoSize = True
        Me.rbDatabaseLocalNo.Checked = True
        Me.rbDatabaseLocalNo.Code = Nothing
        Me.rbDatabaseLocalNo.Editable = False
        Me.rbDatabaseLocalNo.FitToGrid = False
        Me.rbDatabaseLocalNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbDatabaseLocalNo.FixLanguage = False
        Me.rbDatabaseLocalNo.Glass = False
        Me.rbDatabaseLocalNo.GroupName = Nothing
        Me.rbDatabaseLocalNo.HelpKeyword = Nothing
        Me.rbDatabaseLocalNo.HelpNamespace = Nothing
        Me.rbDatabaseLocalNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbDatabaseLocalNo.HelpString = Nothing
        Me.rbDatabaseLocalNo.Location = New System.Drawing.Point(244, 89)
        Me.rbDatabaseLocalNo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbDatabaseLocalNo.Mark = False
        Me.rbDatabaseLocalNo.Name = "rbDatabaseLocalNo"
        Me.rbDatabaseLocalNo.OldName = ""
        Me.rbDatabaseLocalNo.ReducedEditable = False
        Me.rbDatabaseLocalNo.ShowHelp = False
        Me.rbDatabaseLocalNo.Size = New System.Drawing.Size(48, 19)
        Me.rbDatabaseLocalNo.TabIndex = 37
        Me.rbDatabaseLocalNo.TabStop = True
        Me.rbDatabaseLocalNo.Text = "nein"
        Me.rbDatabaseLocalNo.TextOnlyEditable = False
        Me.rbDatabaseLocalNo.ToolTipText = ""
        Me.rbDatabaseLocalNo.UseVisualStyleBackColor = True
        Me.rbDatabaseLocalNo.Valence = 0
        '
        'rbDatabaseLocalYes
        '
        Me.rbDatabaseLocalYes.AutoCheck = False
        Me.rbDatabaseLocalYes.AutoSize = True
        Me.rbDatabaseLocalYes.Code = Nothing
        Me.rbDatabaseLocalYes.Editable = False
        Me.rbDatabaseLocalYes.FitToGrid = False
        Me.rbDatabaseLocalYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbDatabaseLocalYes.FixLanguage = False
        Me.rbDatabaseLocalYes.Glass = False
        Me.rbDatabaseLocalYes.GroupName = Nothing
        Me.rbDatabaseLocalYes.HelpKeyword = Nothing
        Me.rbDatabaseLocalYes.HelpNamespace = Nothing
        Me.rbDatabaseLocalYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbDatabaseLocalYes.HelpString = Nothing
        Me.rbDatabaseLocalYes.Location = New System.Drawing.Point(186, 89)
        Me.rbDatabaseLocalYes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbDatabaseLocalYes.Mark = False
        Me.rbDatabaseLocalYes.Name = "rbDatabaseLocalYes"
        Me.rbDatabaseLocalYes.OldName = ""
        Me.rbDatabaseLocalYes.ReducedEditable = False
        Me.rbDatabaseLocalYes.ShowHelp = False
        Me.rbDatabaseLocalYes.Size = New System.Drawing.Size(34, 19)
        Me.rbDatabaseLocalYes.TabIndex = 36
        Me.rbDatabaseLocalYes.TabStop = True
        Me.rbDatabaseLocalYes.Text = "ja"
        Me.rbDatabaseLocalYes.TextOnlyEditable = False
        Me.rbDatabaseLocalYes.ToolTipText = ""
        Me.rbDatabaseLocalYes.UseVisualStyleBackColor = True
        Me.rbDatabaseLocalYes.Valence = 0
        '
        'lbDatabaseLocal
        '
        Me.lbDatabaseLocal.Editable = False
        Me.lbDatabaseLocal.FitToGrid = False
        Me.lbDatabaseLocal.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseLocal.FixLanguage = False
        Me.lbDatabaseLocal.Glass = False
        Me.lbDatabaseLocal.Heading = False
        Me.lbDatabaseLocal.HelpKeyword = Nothing
        Me.lbDatabaseLocal.HelpNamespace = Nothing
        Me.lbDatabaseLocal.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseLocal.HelpString = Nothing
        Me.lbDatabaseLocal.Location = New System.Drawing.Point(12, 91)
        Me.lbDatabaseLocal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseLocal.Mark = False
        Me.lbDatabaseLocal.Name = "lbDatabaseLocal"
        Me.lbDatabaseLocal.ReducedEditable = False
        Me.lbDatabaseLocal.ShowHelp = False
        Me.lbDatabaseLocal.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabaseLocal.TabIndex = 35
        Me.lbDatabaseLocal.Text = "Lokale Datenbank"
        Me.lbDatabaseLocal.TextOnlyEditable = False
        '
        'dfDatabaseType
        '
        Me.dfDatabaseType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDatabaseType.AutoTime = False
        Me.dfDatabaseType.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseType.Code = Nothing
        Me.dfDatabaseType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseType.DataFieldType = Controls1.DataField.eFieldType.Character
        Me.dfDatabaseType.Editable = False
        Me.dfDatabaseType.ErrorProvider = True
        Me.dfDatabaseType.FieldType = Controls1.DataField.eFieldType2.NoField
        Me.dfDatabaseType.FitToGrid = False
        Me.dfDatabaseType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseType.FixLanguage = False
        Me.dfDatabaseType.Format = ""
        Me.dfDatabaseType.HelpKeyword = Nothing
        Me.dfDatabaseType.HelpNamespace = Nothing
        Me.dfDatabaseType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseType.HelpString = Nothing
        Me.dfDatabaseType.Location = New System.Drawing.Point(186, 27)
        Me.dfDatabaseType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDatabaseType.Mark = False
        Me.dfDatabaseType.Mask = ""
        Me.dfDatabaseType.MaxValue = 0.0R
        Me.dfDatabaseType.MinValue = 0.0R
        Me.dfDatabaseType.Name = "dfDatabaseType"
        Me.dfDatabaseType.OldName = ""
        Me.dfDatabaseType.PrimaryKey = False
        Me.dfDatabaseType.PrimaryKeyIndex = 0
        Me.dfDatabaseType.ReadOnly = True
        Me.dfDatabaseType.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDatabaseType.ReadOnlyField = True
        Me.dfDatabaseType.ReducedEditable = False
        Me.dfDatabaseType.ShowHelp = False
        Me.dfDatabaseType.Size = New System.Drawing.Size(516, 23)
        Me.dfDatabaseType.SubMask = ""
        Me.dfDatabaseType.TabIndex = 8
        Me.dfDatabaseType.TabStop = False
        Me.dfDatabaseType.TextOnlyEditable = False
        Me.dfDatabaseType.ToolTipText = ""
        Me.dfDatabaseType.Valence = 0
        Me.dfDatabaseType.Value = ""
        '
        'dfDatabase
        '
        Me.dfDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDatabase.AutoTime = False
        Me.dfDatabase.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabase.Code = Nothing
        Me.dfDatabase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabase.DataFieldType = Controls1.DataField.eFieldType.Character
        Me.dfDatabase.Editable = False
        Me.dfDatabase.ErrorProvider = True
        Me.dfDatabase.FieldType = Controls1.DataField.eFieldType2.NoField
        Me.dfDatabase.FitToGrid = False
        Me.dfDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabase.FixLanguage = False
        Me.dfDatabase.Format = ""
        Me.dfDatabase.HelpKeyword = Nothing
        Me.dfDatabase.HelpNamespace = Nothing
        Me.dfDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabase.HelpString = Nothing
        Me.dfDatabase.Location = New System.Drawing.Point(186, 57)
        Me.dfDatabase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDatabase.Mark = False
        Me.dfDatabase.Mask = ""
        Me.dfDatabase.MaxValue = 0.0R
        Me.dfDatabase.MinValue = 0.0R
        Me.dfDatabase.Name = "dfDatabase"
        Me.dfDatabase.OldName = ""
        Me.dfDatabase.PrimaryKey = False
        Me.dfDatabase.PrimaryKeyIndex = 0
        Me.dfDatabase.ReadOnly = True
        Me.dfDatabase.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDatabase.ReadOnlyField = True
        Me.dfDatabase.ReducedEditable = False
        Me.dfDatabase.ShowHelp = False
        Me.dfDatabase.Size = New System.Drawing.Size(516, 23)
        Me.dfDatabase.SubMask = ""
        Me.dfDatabase.TabIndex = 9
        Me.dfDatabase.TabStop = False
        Me.dfDatabase.TextOnlyEditable = False
        Me.dfDatabase.ToolTipText = ""
        Me.dfDatabase.Valence = 0
        Me.dfDatabase.Value = ""
        '
        'lbDatabase
        '
        Me.lbDatabase.Editable = False
        Me.lbDatabase.FitToGrid = False
        Me.lbDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabase.FixLanguage = False
        Me.lbDatabase.Glass = False
        Me.lbDatabase.Heading = False
        Me.lbDatabase.HelpKeyword = Nothing
        Me.lbDatabase.HelpNamespace = Nothing
        Me.lbDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabase.HelpString = Nothing
        Me.lbDatabase.Location = New System.Drawing.Point(12, 59)
        Me.lbDatabase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabase.Mark = False
        Me.lbDatabase.Name = "lbDatabase"
        Me.lbDatabase.ReducedEditable = False
        Me.lbDatabase.ShowHelp = False
        Me.lbDatabase.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabase.TabIndex = 7
        Me.lbDatabase.Text = "Version"
        Me.lbDatabase.TextOnlyEditable = False
        '
        'lbDatabaseType
        '
        Me.lbDatabaseType.Editable = False
        Me.lbDatabaseType.FitToGrid = False
        Me.lbDatabaseType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseType.FixLanguage = False
        Me.lbDatabaseType.Glass = False
        Me.lbDatabaseType.Heading = False
        Me.lbDatabaseType.HelpKeyword = Nothing
        Me.lbDatabaseType.HelpNamespace = Nothing
        Me.lbDatabaseType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseType.HelpString = Nothing
        Me.lbDatabaseType.Location = New System.Drawing.Point(12, 29)
        Me.lbDatabaseType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseType.Mark = False
        Me.lbDatabaseType.Name = "lbDatabaseType"
        Me.lbDatabaseType.ReducedEditable = False
        Me.lbDatabaseType.ShowHelp = False
        Me.lbDatabaseType.Size = New System.Drawing.Size(141, 18)
        Me.lbDatabaseType.TabIndex = 6
        Me.lbDatabaseType.Text = "Datenbanksystem"
        Me.lbDatabaseType.TextOnlyEditable = False
        '
        'dfNetworkAdapterCurrentBandwidth
        '
        Me.dfNetworkAdapterCurrentBandwidth.AutoTime = False
        Me.dfNetworkAdapterCurrentBandwidth.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterCurrentBandwidth.Code = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterCurrentBandwidth.DataFieldType = Controls1.DataField.eFieldType.Character
        Me.dfNetworkAdapterCurrentBandwidth.Editable = False
        Me.dfNetworkAdapterCurrentBandwidth.ErrorProvider = True
        Me.dfNetworkAdapterCurrentBandwidth.FieldType = Controls1.DataField.eFieldType2.NoField
        Me.dfNetworkAdapterCurrentBandwidth.FitToGrid = False
        Me.dfNetworkAdapterCurrentBandwidth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterCurrentBandwidth.FixLanguage = False
        Me.dfNetworkAdapterCurrentBandwidth.Format = ""
        Me.dfNetworkAdapterCurrentBandwidth.HelpKeyword = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.HelpNamespace = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterCurrentBandwidth.HelpString = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.Location = New System.Drawing.Point(620, 88)
        Me.dfNetworkAdapterCurrentBandwidth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterCurrentBandwidth.Mark = False
        Me.dfNetworkAdapterCurrentBandwidth.Mask = ""
        Me.dfNetworkAdapterCurrentBandwidth.MaxValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidth.MinValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidth.Name = "dfNetworkAdapterCurrentBandwidth"
        Me.dfNetworkAdapterCurrentBandwidth.OldName = ""
        Me.dfNetworkAdapterCurrentBandwidth.PrimaryKey = False
        Me.dfNetworkAdapterCurrentBandwidth.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnly = True
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnlyField = True
        Me.dfNetworkAdapterCurrentBandwidth.ReducedEditable = False
        Me.dfNetworkAdapterCurrentBandwidth.ShowHelp = False
        Me.dfNetworkAdapterCurrentBandwidth.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterCurrentBandwidth.SubMask = ""
        Me.dfNetworkAdapterCurrentBandwidth.TabIndex = 5
        Me.dfNetworkAdapterCurrentBandwidth.TabStop = False
        Me.dfNetworkAdapterCurrentBandwidth.TextOnlyEditable = False
        Me.dfNetworkAdapterCurrentBandwidth.ToolTipText = ""
        Me.dfNetworkAdapterCurrentBandwidth.Valence = 0
        Me.dfNetworkAdapterCurrentBandwidth.Value = ""
        '
        'lbNetworkAdapterCurrentBandwidth
        '
        Me.lbNetworkAdapterCurrentBandwidth.Editable = False
        Me.lbNetworkAdapterCurrentBandwidth.FitToGrid = False
        Me.lbNetworkAdapterCurrentBandwidth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterCurrentBandwidth.FixLanguage = False
        Me.lbNetworkAdapterCurrentBandwidth.Glass = False
        Me.lbNetworkAdapterCurrentBandwidth.Heading = False
        Me.lbNetworkAdapterCurrentBandwidth.HelpKeyword = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.HelpNamespace = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterCurrentBandwidth.HelpString = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.Location = New System.Drawing.Point(355, 91)
        Me.lbNetworkAdapterCurrentBandwidth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterCurrentBandwidth.Mark = False
        Me.lbNetworkAdapterCurrentBandwidth.Name = "lbNetworkAdapterCurrentBandwidth"
        Me.lbNetworkAdapterCurrentBandwidth.ReducedEditable = False
        Me.lbNetworkAdapterCurrentBandwidth.ShowHelp = False
        Me.lbNetworkAdapterCurrentBandwidth.Size = New System.Drawing.Size(243, 18)
        Me.lbNetworkAdapterCurrentBandwidth.TabIndex = 4
        Me.lbNetworkAdapterCurrentBandwidth.Text = "Aktuelle Bandbreite Netzwerkkarte"
        Me.lbNetworkAdapterCurrentBandwidth.TextOnlyEditable = False
        '
        'WadTelemetry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 520)
        Me.Controls.Add(Me.frDatabase)
        Me.Controls.Add(Me.frTelemetry)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(744, 548)
        Me.Name = "WadTelemetry"
        Me.Text = "Telemetrie"
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.frTelemetry.ResumeLayout(False)
        Me.frTelemetry.PerformLayout()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frDatabase.ResumeLayout(False)
        Me.frDatabase.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents pbStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbCPU As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents frTelemetry As Controls1.Frame
    Friend WithEvents tblData As System.Windows.Forms.DataGridView
    Friend WithEvents pbStart As Controls1.PushButton
    Friend WithEvents pbProtocol As Controls1.PushButton
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents frDatabase As Controls1.Frame
    Friend WithEvents dfNetworkAdapterCurrentBandwidth As Controls1.DataField
    Friend WithEvents lbNetworkAdapterCurrentBandwidth As Controls1.Label
    Friend WithEvents lbDatabase As Controls1.Label
    Friend WithEvents lbDatabaseType As Controls1.Label
    Friend WithEvents dfDatabaseType As Controls1.DataField
    Friend WithEvents dfDatabase As Controls1.DataField
    Friend WithEvents lbDatabaseLocal As Controls1.Label
    Friend WithEvents rbDatabaseLocalNo As Controls1.RadioButton
    Friend WithEvents rbDatabaseLocalYes As Controls1.RadioButton
    Friend WithEvents rbReduced As Controls1.RadioButton
    Friend WithEvents rbFull As Controls1.RadioButton
    Friend WithEvents lbReduced As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cbImprovedAccuracy As Controls1.CheckBox
End Class
