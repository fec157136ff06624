Partial Class WadUserPermission
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadUserPermission))
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.pgbStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.pbCancel = New Controls1.PushButton()
        Me.frUser = New Controls1.Frame()
        Me.dfFramework = New Controls1.DataField()
        Me.lbFramework = New Controls1.Label()
        Me.lbProgrammDate = New Controls1.Label()
        Me.lbProgramm = New Controls1.Label()
        Me.dfProgrammDate = New Controls1.DataField()
        Me.dfProgramm = New Controls1.DataField()
        Me.dfAdmin = New Controls1.DataField()
        Me.lbAdmin = New Controls1.Label()
        Me.dfPCUser = New Controls1.DataField()
        Me.lbPCUser = New Controls1.Label()
        Me.dfPCName = New Controls1.DataField()
        Me.lbPcName = New Controls1.Label()
        Me.frFolderPermission = New Controls1.Frame()
        Me.pbKisPathInfo4 = New Controls1.PushButton()
        Me.pbKisPath4 = New Controls1.PushButton()
        Me.dfKisPath4 = New Controls1.DataField()
        Me.lbKisPath4 = New Controls1.Label()
        Me.pbKisPathInfo3 = New Controls1.PushButton()
        Me.pbKisPath3 = New Controls1.PushButton()
        Me.dfKisPath3 = New Controls1.DataField()
        Me.lbKisPath3 = New Controls1.Label()
        Me.pbKisPathInfo2 = New Controls1.PushButton()
        Me.pbKisPath2 = New Controls1.PushButton()
        Me.dfKisPath2 = New Controls1.DataField()
        Me.lbKisPath2 = New Controls1.Label()
        Me.pbIntranetPathInfo = New Controls1.PushButton()
        Me.pbIntranetPath = New Controls1.PushButton()
        Me.dfIntranetPath = New Controls1.DataField()
        Me.lbIntranetPath = New Controls1.Label()
        Me.pbKisPathInfo = New Controls1.PushButton()
        Me.pbTextFilePathInfo = New Controls1.PushButton()
        Me.pbTransferFolderInfo = New Controls1.PushButton()
        Me.pbGlobalPathInfo = New Controls1.PushButton()
        Me.pbApplicationPathInfo = New Controls1.PushButton()
        Me.pbKisPath = New Controls1.PushButton()
        Me.dfKisPath = New Controls1.DataField()
        Me.lbKisPath = New Controls1.Label()
        Me.pbTextFilePath = New Controls1.PushButton()
        Me.dfTextFilePath = New Controls1.DataField()
        Me.lbTextFilePath = New Controls1.Label()
        Me.pbTransferFolder = New Controls1.PushButton()
        Me.dfTransferFolder = New Controls1.DataField()
        Me.lbTransferFolder = New Controls1.Label()
        Me.pbGlobalPath = New Controls1.PushButton()
        Me.dfGlobalPath = New Controls1.DataField()
        Me.lbGlobalPath = New Controls1.Label()
        Me.pbApplicationPath = New Controls1.PushButton()
        Me.dfApplicationPath = New Controls1.DataField()
        Me.lbApplicationPath = New Controls1.Label()
        Me.frMisc = New Controls1.Frame()
        Me.cbReadOnly = New Controls1.CheckBox()
        Me.lbReadOnly = New Controls1.Label()
        Me.pbIntranetUpdate = New Controls1.PushButton()
        Me.lbIntranetUpdate = New Controls1.Label()
        Me.pbLocalOptions = New Controls1.PushButton()
        Me.lbLocalOptions = New Controls1.Label()
        Me.pbInternetUpdate = New Controls1.PushButton()
        Me.lbInternetUpdate = New Controls1.Label()
        Me.pbChangeLanguage = New Controls1.PushButton()
        Me.lbChangeLanguage = New Controls1.Label()
        Me.pbDbPermission = New Controls1.PushButton()
        Me.lbDbPermission = New Controls1.Label()
        Me.bgwFolderCheck = New System.ComponentModel.BackgroundWorker()
        Me.pbProtocol = New Controls1.PushButton()
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.tssStatusStrip.SuspendLayout()
        Me.frUser.SuspendLayout()
        Me.frFolderPermission.SuspendLayout()
        Me.frMisc.SuspendLayout()
        Me.SuspendLayout()
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pgbStatus})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 577)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatusStrip.Size = New System.Drawing.Size(684, 24)
        Me.tssStatusStrip.TabIndex = 5
        '
        'pgbStatus
        '
        Me.pgbStatus.Name = "pgbStatus"
        Me.pgbStatus.Size = New System.Drawing.Size(117, 18)
        Me.pgbStatus.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbCancel.Code = Nothing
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
        Me.pbCancel.Location = New System.Drawing.Point(573, 539)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 4
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'frUser
        '
        Me.frUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frUser.Controls.Add(Me.dfFramework)
        Me.frUser.Controls.Add(Me.lbFramework)
        Me.frUser.Controls.Add(Me.lbProgrammDate)
        Me.frUser.Controls.Add(Me.lbProgramm)
        Me.frUser.Controls.Add(Me.dfProgrammDate)
        Me.frUser.Controls.Add(Me.dfProgramm)
        Me.frUser.Controls.Add(Me.dfAdmin)
        Me.frUser.Controls.Add(Me.lbAdmin)
        Me.frUser.Controls.Add(Me.dfPCUser)
        Me.frUser.Controls.Add(Me.lbPCUser)
        Me.frUser.Controls.Add(Me.dfPCName)
        Me.frUser.Controls.Add(Me.lbPcName)
        Me.frUser.Editable = False
        Me.frUser.FitToGrid = False
        Me.frUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frUser.FixLanguage = False
        Me.frUser.Glass = False
        Me.frUser.Location = New System.Drawing.Point(14, 14)
        Me.frUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frUser.Mark = False
        Me.frUser.Name = "frUser"
        Me.frUser.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frUser.ReducedEditable = False
        Me.frUser.Root = False
        Me.frUser.Size = New System.Drawing.Size(656, 121)
        Me.frUser.TabIndex = 0
        Me.frUser.TabStop = False
        Me.frUser.TextOnlyEditable = False
        Me.frUser.TranslateDeleteQuestion = ""
        '
        'dfFramework
        '
        Me.dfFramework.AutoTime = False
        Me.dfFramework.BackColor = System.Drawing.SystemColors.Control
        Me.dfFramework.Code = Nothing
        Me.dfFramework.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFramework.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfFramework.Editable = False
        Me.dfFramework.ErrorProvider = True
        Me.dfFramework.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfFramework.FitToGrid = False
        Me.dfFramework.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFramework.FixLanguage = False
        Me.dfFramework.Format = ""
        Me.dfFramework.HelpKeyword = Nothing
        Me.dfFramework.HelpNamespace = Nothing
        Me.dfFramework.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFramework.HelpString = Nothing
        Me.dfFramework.Location = New System.Drawing.Point(495, 52)
        Me.dfFramework.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfFramework.Mark = False
        Me.dfFramework.Mask = ""
        Me.dfFramework.MaxValue = 0.0R
        Me.dfFramework.MinValue = 0.0R
        Me.dfFramework.Name = "dfFramework"
        Me.dfFramework.OldName = ""
        Me.dfFramework.PrimaryKey = False
        Me.dfFramework.PrimaryKeyIndex = 0
        Me.dfFramework.ReadOnly = True
        Me.dfFramework.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfFramework.ReadOnlyField = True
        Me.dfFramework.ReducedEditable = False
        Me.dfFramework.ShowHelp = False
        Me.dfFramework.Size = New System.Drawing.Size(150, 23)
        Me.dfFramework.SubMask = ""
        Me.dfFramework.TabIndex = 7
        Me.dfFramework.TabStop = False
        Me.dfFramework.TextOnlyEditable = False
        Me.dfFramework.ToolTipText = ""
        Me.dfFramework.Valence = 0
        Me.dfFramework.Value = ""
        '
        'lbFramework
        '
        Me.lbFramework.Editable = False
        Me.lbFramework.FitToGrid = False
        Me.lbFramework.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFramework.FixLanguage = False
        Me.lbFramework.Glass = False
        Me.lbFramework.Heading = False
        Me.lbFramework.HelpKeyword = Nothing
        Me.lbFramework.HelpNamespace = Nothing
        Me.lbFramework.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFramework.HelpString = Nothing
        Me.lbFramework.Location = New System.Drawing.Point(344, 55)
        Me.lbFramework.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFramework.Mark = False
        Me.lbFramework.Name = "lbFramework"
        Me.lbFramework.ReducedEditable = False
        Me.lbFramework.ShowHelp = False
        Me.lbFramework.Size = New System.Drawing.Size(108, 18)
        Me.lbFramework.TabIndex = 6
        Me.lbFramework.Text = ".Net Framework"
        Me.lbFramework.TextOnlyEditable = False
        '
        'lbProgrammDate
        '
        Me.lbProgrammDate.Editable = False
        Me.lbProgrammDate.FitToGrid = False
        Me.lbProgrammDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProgrammDate.FixLanguage = False
        Me.lbProgrammDate.Glass = False
        Me.lbProgrammDate.Heading = False
        Me.lbProgrammDate.HelpKeyword = Nothing
        Me.lbProgrammDate.HelpNamespace = Nothing
        Me.lbProgrammDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProgrammDate.HelpString = Nothing
        Me.lbProgrammDate.Location = New System.Drawing.Point(344, 84)
        Me.lbProgrammDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbProgrammDate.Mark = False
        Me.lbProgrammDate.Name = "lbProgrammDate"
        Me.lbProgrammDate.ReducedEditable = False
        Me.lbProgrammDate.ShowHelp = False
        Me.lbProgrammDate.Size = New System.Drawing.Size(40, 18)
        Me.lbProgrammDate.TabIndex = 10
        Me.lbProgrammDate.Text = "vom"
        Me.lbProgrammDate.TextOnlyEditable = False
        '
        'lbProgramm
        '
        Me.lbProgramm.Editable = False
        Me.lbProgramm.FitToGrid = False
        Me.lbProgramm.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProgramm.FixLanguage = False
        Me.lbProgramm.Glass = False
        Me.lbProgramm.Heading = False
        Me.lbProgramm.HelpKeyword = Nothing
        Me.lbProgramm.HelpNamespace = Nothing
        Me.lbProgramm.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProgramm.HelpString = Nothing
        Me.lbProgramm.Location = New System.Drawing.Point(14, 84)
        Me.lbProgramm.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbProgramm.Mark = False
        Me.lbProgramm.Name = "lbProgramm"
        Me.lbProgramm.ReducedEditable = False
        Me.lbProgramm.ShowHelp = False
        Me.lbProgramm.Size = New System.Drawing.Size(141, 18)
        Me.lbProgramm.TabIndex = 8
        Me.lbProgramm.Text = "Programmversion"
        Me.lbProgramm.TextOnlyEditable = False
        '
        'dfProgrammDate
        '
        Me.dfProgrammDate.AutoTime = False
        Me.dfProgrammDate.BackColor = System.Drawing.SystemColors.Control
        Me.dfProgrammDate.Code = Nothing
        Me.dfProgrammDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfProgrammDate.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfProgrammDate.Editable = False
        Me.dfProgrammDate.ErrorProvider = True
        Me.dfProgrammDate.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfProgrammDate.FitToGrid = False
        Me.dfProgrammDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfProgrammDate.FixLanguage = False
        Me.dfProgrammDate.Format = ""
        Me.dfProgrammDate.HelpKeyword = Nothing
        Me.dfProgrammDate.HelpNamespace = Nothing
        Me.dfProgrammDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfProgrammDate.HelpString = Nothing
        Me.dfProgrammDate.Location = New System.Drawing.Point(495, 82)
        Me.dfProgrammDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfProgrammDate.Mark = False
        Me.dfProgrammDate.Mask = ""
        Me.dfProgrammDate.MaxValue = 0.0R
        Me.dfProgrammDate.MinValue = 0.0R
        Me.dfProgrammDate.Name = "dfProgrammDate"
        Me.dfProgrammDate.OldName = ""
        Me.dfProgrammDate.PrimaryKey = False
        Me.dfProgrammDate.PrimaryKeyIndex = 0
        Me.dfProgrammDate.ReadOnly = True
        Me.dfProgrammDate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfProgrammDate.ReadOnlyField = True
        Me.dfProgrammDate.ReducedEditable = False
        Me.dfProgrammDate.ShowHelp = False
        Me.dfProgrammDate.Size = New System.Drawing.Size(150, 23)
        Me.dfProgrammDate.SubMask = ""
        Me.dfProgrammDate.TabIndex = 11
        Me.dfProgrammDate.TabStop = False
        Me.dfProgrammDate.TextOnlyEditable = False
        Me.dfProgrammDate.ToolTipText = ""
        Me.dfProgrammDate.Valence = 0
        Me.dfProgrammDate.Value = ""
        '
        'dfProgramm
        '
        Me.dfProgramm.AutoTime = False
        Me.dfProgramm.BackColor = System.Drawing.SystemColors.Control
        Me.dfProgramm.Code = Nothing
        Me.dfProgramm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfProgramm.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfProgramm.Editable = False
        Me.dfProgramm.ErrorProvider = True
        Me.dfProgramm.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfProgramm.FitToGrid = False
        Me.dfProgramm.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfProgramm.FixLanguage = False
        Me.dfProgramm.Format = ""
        Me.dfProgramm.HelpKeyword = Nothing
        Me.dfProgramm.HelpNamespace = Nothing
        Me.dfProgramm.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfProgramm.HelpString = Nothing
        Me.dfProgramm.Location = New System.Drawing.Point(162, 82)
        Me.dfProgramm.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfProgramm.Mark = False
        Me.dfProgramm.Mask = ""
        Me.dfProgramm.MaxValue = 0.0R
        Me.dfProgramm.MinValue = 0.0R
        Me.dfProgramm.Name = "dfProgramm"
        Me.dfProgramm.OldName = ""
        Me.dfProgramm.PrimaryKey = False
        Me.dfProgramm.PrimaryKeyIndex = 0
        Me.dfProgramm.ReadOnly = True
        Me.dfProgramm.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfProgramm.ReadOnlyField = True
        Me.dfProgramm.ReducedEditable = False
        Me.dfProgramm.ShowHelp = False
        Me.dfProgramm.Size = New System.Drawing.Size(150, 23)
        Me.dfProgramm.SubMask = ""
        Me.dfProgramm.TabIndex = 9
        Me.dfProgramm.TabStop = False
        Me.dfProgramm.TextOnlyEditable = False
        Me.dfProgramm.ToolTipText = ""
        Me.dfProgramm.Valence = 0
        Me.dfProgramm.Value = ""
        '
        'dfAdmin
        '
        Me.dfAdmin.AutoTime = False
        Me.dfAdmin.BackColor = System.Drawing.SystemColors.Control
        Me.dfAdmin.Code = Nothing
        Me.dfAdmin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfAdmin.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfAdmin.Editable = False
        Me.dfAdmin.ErrorProvider = True
        Me.dfAdmin.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfAdmin.FitToGrid = False
        Me.dfAdmin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfAdmin.FixLanguage = False
        Me.dfAdmin.Format = ""
        Me.dfAdmin.HelpKeyword = Nothing
        Me.dfAdmin.HelpNamespace = Nothing
        Me.dfAdmin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAdmin.HelpString = Nothing
        Me.dfAdmin.Location = New System.Drawing.Point(162, 52)
        Me.dfAdmin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfAdmin.Mark = False
        Me.dfAdmin.Mask = ""
        Me.dfAdmin.MaxValue = 0.0R
        Me.dfAdmin.MinValue = 0.0R
        Me.dfAdmin.Name = "dfAdmin"
        Me.dfAdmin.OldName = ""
        Me.dfAdmin.PrimaryKey = False
        Me.dfAdmin.PrimaryKeyIndex = 0
        Me.dfAdmin.ReadOnly = True
        Me.dfAdmin.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfAdmin.ReadOnlyField = True
        Me.dfAdmin.ReducedEditable = False
        Me.dfAdmin.ShowHelp = False
        Me.dfAdmin.Size = New System.Drawing.Size(150, 23)
        Me.dfAdmin.SubMask = ""
        Me.dfAdmin.TabIndex = 5
        Me.dfAdmin.TabStop = False
        Me.dfAdmin.TextOnlyEditable = False
        Me.dfAdmin.ToolTipText = ""
        Me.dfAdmin.Valence = 0
        Me.dfAdmin.Value = ""
        '
        'lbAdmin
        '
        Me.lbAdmin.Editable = False
        Me.lbAdmin.FitToGrid = False
        Me.lbAdmin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAdmin.FixLanguage = False
        Me.lbAdmin.Glass = False
        Me.lbAdmin.Heading = False
        Me.lbAdmin.HelpKeyword = Nothing
        Me.lbAdmin.HelpNamespace = Nothing
        Me.lbAdmin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAdmin.HelpString = Nothing
        Me.lbAdmin.Location = New System.Drawing.Point(14, 55)
        Me.lbAdmin.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAdmin.Mark = False
        Me.lbAdmin.Name = "lbAdmin"
        Me.lbAdmin.ReducedEditable = False
        Me.lbAdmin.ShowHelp = False
        Me.lbAdmin.Size = New System.Drawing.Size(144, 18)
        Me.lbAdmin.TabIndex = 4
        Me.lbAdmin.Text = "Benutzerkontotyp"
        Me.lbAdmin.TextOnlyEditable = False
        '
        'dfPCUser
        '
        Me.dfPCUser.AutoTime = False
        Me.dfPCUser.BackColor = System.Drawing.SystemColors.Control
        Me.dfPCUser.Code = Nothing
        Me.dfPCUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPCUser.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfPCUser.Editable = False
        Me.dfPCUser.ErrorProvider = True
        Me.dfPCUser.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfPCUser.FitToGrid = False
        Me.dfPCUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPCUser.FixLanguage = False
        Me.dfPCUser.Format = ""
        Me.dfPCUser.HelpKeyword = Nothing
        Me.dfPCUser.HelpNamespace = Nothing
        Me.dfPCUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPCUser.HelpString = Nothing
        Me.dfPCUser.Location = New System.Drawing.Point(495, 22)
        Me.dfPCUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPCUser.Mark = False
        Me.dfPCUser.Mask = ""
        Me.dfPCUser.MaxValue = 0.0R
        Me.dfPCUser.MinValue = 0.0R
        Me.dfPCUser.Name = "dfPCUser"
        Me.dfPCUser.OldName = ""
        Me.dfPCUser.PrimaryKey = False
        Me.dfPCUser.PrimaryKeyIndex = 0
        Me.dfPCUser.ReadOnly = True
        Me.dfPCUser.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPCUser.ReadOnlyField = True
        Me.dfPCUser.ReducedEditable = False
        Me.dfPCUser.ShowHelp = False
        Me.dfPCUser.Size = New System.Drawing.Size(150, 23)
        Me.dfPCUser.SubMask = ""
        Me.dfPCUser.TabIndex = 3
        Me.dfPCUser.TabStop = False
        Me.dfPCUser.TextOnlyEditable = False
        Me.dfPCUser.ToolTipText = ""
        Me.dfPCUser.Valence = 0
        Me.dfPCUser.Value = ""
        '
        'lbPCUser
        '
        Me.lbPCUser.Editable = False
        Me.lbPCUser.FitToGrid = False
        Me.lbPCUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPCUser.FixLanguage = False
        Me.lbPCUser.Glass = False
        Me.lbPCUser.Heading = False
        Me.lbPCUser.HelpKeyword = Nothing
        Me.lbPCUser.HelpNamespace = Nothing
        Me.lbPCUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPCUser.HelpString = Nothing
        Me.lbPCUser.Location = New System.Drawing.Point(344, 25)
        Me.lbPCUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPCUser.Mark = False
        Me.lbPCUser.Name = "lbPCUser"
        Me.lbPCUser.ReducedEditable = False
        Me.lbPCUser.ShowHelp = False
        Me.lbPCUser.Size = New System.Drawing.Size(144, 18)
        Me.lbPCUser.TabIndex = 2
        Me.lbPCUser.Text = "Computerbenutzer"
        Me.lbPCUser.TextOnlyEditable = False
        '
        'dfPCName
        '
        Me.dfPCName.AutoTime = False
        Me.dfPCName.BackColor = System.Drawing.SystemColors.Control
        Me.dfPCName.Code = Nothing
        Me.dfPCName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPCName.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfPCName.Editable = False
        Me.dfPCName.ErrorProvider = True
        Me.dfPCName.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfPCName.FitToGrid = False
        Me.dfPCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPCName.FixLanguage = False
        Me.dfPCName.Format = ""
        Me.dfPCName.HelpKeyword = Nothing
        Me.dfPCName.HelpNamespace = Nothing
        Me.dfPCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPCName.HelpString = Nothing
        Me.dfPCName.Location = New System.Drawing.Point(162, 22)
        Me.dfPCName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPCName.Mark = False
        Me.dfPCName.Mask = ""
        Me.dfPCName.MaxValue = 0.0R
        Me.dfPCName.MinValue = 0.0R
        Me.dfPCName.Name = "dfPCName"
        Me.dfPCName.OldName = ""
        Me.dfPCName.PrimaryKey = False
        Me.dfPCName.PrimaryKeyIndex = 0
        Me.dfPCName.ReadOnly = True
        Me.dfPCName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPCName.ReadOnlyField = True
        Me.dfPCName.ReducedEditable = False
        Me.dfPCName.ShowHelp = False
        Me.dfPCName.Size = New System.Drawing.Size(150, 23)
        Me.dfPCName.SubMask = ""
        Me.dfPCName.TabIndex = 1
        Me.dfPCName.TabStop = False
        Me.dfPCName.TextOnlyEditable = False
        Me.dfPCName.ToolTipText = ""
        Me.dfPCName.Valence = 0
        Me.dfPCName.Value = ""
        '
        'lbPcName
        '
        Me.lbPcName.Editable = False
        Me.lbPcName.FitToGrid = False
        Me.lbPcName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPcName.FixLanguage = False
        Me.lbPcName.Glass = False
        Me.lbPcName.Heading = False
        Me.lbPcName.HelpKeyword = Nothing
        Me.lbPcName.HelpNamespace = Nothing
        Me.lbPcName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPcName.HelpString = Nothing
        Me.lbPcName.Location = New System.Drawing.Point(14, 25)
        Me.lbPcName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPcName.Mark = False
        Me.lbPcName.Name = "lbPcName"
        Me.lbPcName.ReducedEditable = False
        Me.lbPcName.ShowHelp = False
        Me.lbPcName.Size = New System.Drawing.Size(141, 18)
        Me.lbPcName.TabIndex = 0
        Me.lbPcName.Text = "Computername"
        Me.lbPcName.TextOnlyEditable = False
        '
        'frFolderPermission
        '
        Me.frFolderPermission.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frFolderPermission.Controls.Add(Me.pbKisPathInfo4)
        Me.frFolderPermission.Controls.Add(Me.pbKisPath4)
        Me.frFolderPermission.Controls.Add(Me.dfKisPath4)
        Me.frFolderPermission.Controls.Add(Me.lbKisPath4)
        Me.frFolderPermission.Controls.Add(Me.pbKisPathInfo3)
        Me.frFolderPermission.Controls.Add(Me.pbKisPath3)
        Me.frFolderPermission.Controls.Add(Me.dfKisPath3)
        Me.frFolderPermission.Controls.Add(Me.lbKisPath3)
        Me.frFolderPermission.Controls.Add(Me.pbKisPathInfo2)
        Me.frFolderPermission.Controls.Add(Me.pbKisPath2)
        Me.frFolderPermission.Controls.Add(Me.dfKisPath2)
        Me.frFolderPermission.Controls.Add(Me.lbKisPath2)
        Me.frFolderPermission.Controls.Add(Me.pbIntranetPathInfo)
        Me.frFolderPermission.Controls.Add(Me.pbIntranetPath)
        Me.frFolderPermission.Controls.Add(Me.dfIntranetPath)
        Me.frFolderPermission.Controls.Add(Me.lbIntranetPath)
        Me.frFolderPermission.Controls.Add(Me.pbKisPathInfo)
        Me.frFolderPermission.Controls.Add(Me.pbTextFilePathInfo)
        Me.frFolderPermission.Controls.Add(Me.pbTransferFolderInfo)
        Me.frFolderPermission.Controls.Add(Me.pbGlobalPathInfo)
        Me.frFolderPermission.Controls.Add(Me.pbApplicationPathInfo)
        Me.frFolderPermission.Controls.Add(Me.pbKisPath)
        Me.frFolderPermission.Controls.Add(Me.dfKisPath)
        Me.frFolderPermission.Controls.Add(Me.lbKisPath)
        Me.frFolderPermission.Controls.Add(Me.pbTextFilePath)
        Me.frFolderPermission.Controls.Add(Me.dfTextFilePath)
        Me.frFolderPermission.Controls.Add(Me.lbTextFilePath)
        Me.frFolderPermission.Controls.Add(Me.pbTransferFolder)
        Me.frFolderPermission.Controls.Add(Me.dfTransferFolder)
        Me.frFolderPermission.Controls.Add(Me.lbTransferFolder)
        Me.frFolderPermission.Controls.Add(Me.pbGlobalPath)
        Me.frFolderPermission.Controls.Add(Me.dfGlobalPath)
        Me.frFolderPermission.Controls.Add(Me.lbGlobalPath)
        Me.frFolderPermission.Controls.Add(Me.pbApplicationPath)
        Me.frFolderPermission.Controls.Add(Me.dfApplicationPath)
        Me.frFolderPermission.Controls.Add(Me.lbApplicationPath)
        Me.frFolderPermission.Editable = False
        Me.frFolderPermission.FitToGrid = False
        Me.frFolderPermission.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frFolderPermission.FixLanguage = False
        Me.frFolderPermission.Glass = False
        Me.frFolderPermission.Location = New System.Drawing.Point(14, 142)
        Me.frFolderPermission.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frFolderPermission.Mark = False
        Me.frFolderPermission.Name = "frFolderPermission"
        Me.frFolderPermission.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frFolderPermission.ReducedEditable = False
        Me.frFolderPermission.Root = False
        Me.frFolderPermission.Size = New System.Drawing.Size(656, 298)
        Me.frFolderPermission.TabIndex = 1
        Me.frFolderPermission.TabStop = False
        Me.frFolderPermission.Text = "Schreibberechtigungen"
        Me.frFolderPermission.TextOnlyEditable = False
        Me.frFolderPermission.TranslateDeleteQuestion = ""
        '
        'pbKisPathInfo4
        '
        Me.pbKisPathInfo4.AutoEllipsis = True
        Me.pbKisPathInfo4.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPathInfo4.Code = Nothing
        Me.pbKisPathInfo4.Editable = False
        Me.pbKisPathInfo4.File = Nothing
        Me.pbKisPathInfo4.FileFilter = Nothing
        Me.pbKisPathInfo4.FitToGrid = False
        Me.pbKisPathInfo4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPathInfo4.FixLanguage = False
        Me.pbKisPathInfo4.HelpKeyword = Nothing
        Me.pbKisPathInfo4.HelpNamespace = ""
        Me.pbKisPathInfo4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPathInfo4.HelpString = ""
        Me.pbKisPathInfo4.Image = CType(resources.GetObject("pbKisPathInfo4.Image"), System.Drawing.Image)
        Me.pbKisPathInfo4.Location = New System.Drawing.Point(617, 228)
        Me.pbKisPathInfo4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPathInfo4.Mark = False
        Me.pbKisPathInfo4.Name = "pbKisPathInfo4"
        Me.pbKisPathInfo4.Picture = Controls1.PushButton.ePicture.Info
        Me.pbKisPathInfo4.ReducedEditable = False
        Me.pbKisPathInfo4.Report = Nothing
        Me.pbKisPathInfo4.ShowHelp = False
        Me.pbKisPathInfo4.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPathInfo4.TabIndex = 31
        Me.pbKisPathInfo4.TextOnlyEditable = False
        Me.pbKisPathInfo4.ToolTipText = ""
        Me.pbKisPathInfo4.TransparentColor = "#D4D0C8"
        Me.pbKisPathInfo4.UserdefindPicture = Nothing
        Me.pbKisPathInfo4.UseVisualStyleBackColor = True
        Me.pbKisPathInfo4.Valence = 0
        '
        'pbKisPath4
        '
        Me.pbKisPath4.AutoEllipsis = True
        Me.pbKisPath4.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPath4.Code = Nothing
        Me.pbKisPath4.Editable = False
        Me.pbKisPath4.File = Nothing
        Me.pbKisPath4.FileFilter = Nothing
        Me.pbKisPath4.FitToGrid = False
        Me.pbKisPath4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPath4.FixLanguage = False
        Me.pbKisPath4.HelpKeyword = Nothing
        Me.pbKisPath4.HelpNamespace = ""
        Me.pbKisPath4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPath4.HelpString = ""
        Me.pbKisPath4.Image = CType(resources.GetObject("pbKisPath4.Image"), System.Drawing.Image)
        Me.pbKisPath4.Location = New System.Drawing.Point(582, 228)
        Me.pbKisPath4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPath4.Mark = False
        Me.pbKisPath4.Name = "pbKisPath4"
        Me.pbKisPath4.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisPath4.ReducedEditable = False
        Me.pbKisPath4.Report = Nothing
        Me.pbKisPath4.ShowHelp = False
        Me.pbKisPath4.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPath4.TabIndex = 30
        Me.pbKisPath4.TextOnlyEditable = False
        Me.pbKisPath4.ToolTipText = "Ordner öffnen"
        Me.pbKisPath4.TransparentColor = "#D4D0C8"
        Me.pbKisPath4.UserdefindPicture = Nothing
        Me.pbKisPath4.UseVisualStyleBackColor = True
        Me.pbKisPath4.Valence = 0
        '
        'dfKisPath4
        '
        Me.dfKisPath4.AutoTime = False
        Me.dfKisPath4.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisPath4.Code = Nothing
        Me.dfKisPath4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisPath4.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfKisPath4.Editable = False
        Me.dfKisPath4.ErrorProvider = True
        Me.dfKisPath4.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfKisPath4.FitToGrid = False
        Me.dfKisPath4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisPath4.FixLanguage = False
        Me.dfKisPath4.Format = ""
        Me.dfKisPath4.HelpKeyword = Nothing
        Me.dfKisPath4.HelpNamespace = Nothing
        Me.dfKisPath4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisPath4.HelpString = Nothing
        Me.dfKisPath4.Location = New System.Drawing.Point(162, 232)
        Me.dfKisPath4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfKisPath4.Mark = False
        Me.dfKisPath4.Mask = ""
        Me.dfKisPath4.MaxValue = 0.0R
        Me.dfKisPath4.MinValue = 0.0R
        Me.dfKisPath4.Name = "dfKisPath4"
        Me.dfKisPath4.OldName = ""
        Me.dfKisPath4.PrimaryKey = False
        Me.dfKisPath4.PrimaryKeyIndex = 0
        Me.dfKisPath4.ReadOnly = True
        Me.dfKisPath4.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisPath4.ReadOnlyField = True
        Me.dfKisPath4.ReducedEditable = False
        Me.dfKisPath4.ShowHelp = False
        Me.dfKisPath4.Size = New System.Drawing.Size(412, 23)
        Me.dfKisPath4.SubMask = ""
        Me.dfKisPath4.TabIndex = 29
        Me.dfKisPath4.TabStop = False
        Me.dfKisPath4.TextOnlyEditable = False
        Me.dfKisPath4.ToolTipText = ""
        Me.dfKisPath4.Valence = 0
        Me.dfKisPath4.Value = ""
        '
        'lbKisPath4
        '
        Me.lbKisPath4.Editable = False
        Me.lbKisPath4.FitToGrid = False
        Me.lbKisPath4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisPath4.FixLanguage = False
        Me.lbKisPath4.Glass = False
        Me.lbKisPath4.Heading = False
        Me.lbKisPath4.HelpKeyword = Nothing
        Me.lbKisPath4.HelpNamespace = Nothing
        Me.lbKisPath4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisPath4.HelpString = Nothing
        Me.lbKisPath4.Location = New System.Drawing.Point(14, 235)
        Me.lbKisPath4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbKisPath4.Mark = False
        Me.lbKisPath4.Name = "lbKisPath4"
        Me.lbKisPath4.ReducedEditable = False
        Me.lbKisPath4.ShowHelp = False
        Me.lbKisPath4.Size = New System.Drawing.Size(141, 18)
        Me.lbKisPath4.TabIndex = 28
        Me.lbKisPath4.Text = "KIS-Ordner 4"
        Me.lbKisPath4.TextOnlyEditable = False
        '
        'pbKisPathInfo3
        '
        Me.pbKisPathInfo3.AutoEllipsis = True
        Me.pbKisPathInfo3.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPathInfo3.Code = Nothing
        Me.pbKisPathInfo3.Editable = False
        Me.pbKisPathInfo3.File = Nothing
        Me.pbKisPathInfo3.FileFilter = Nothing
        Me.pbKisPathInfo3.FitToGrid = False
        Me.pbKisPathInfo3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPathInfo3.FixLanguage = False
        Me.pbKisPathInfo3.HelpKeyword = Nothing
        Me.pbKisPathInfo3.HelpNamespace = ""
        Me.pbKisPathInfo3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPathInfo3.HelpString = ""
        Me.pbKisPathInfo3.Image = CType(resources.GetObject("pbKisPathInfo3.Image"), System.Drawing.Image)
        Me.pbKisPathInfo3.Location = New System.Drawing.Point(617, 198)
        Me.pbKisPathInfo3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPathInfo3.Mark = False
        Me.pbKisPathInfo3.Name = "pbKisPathInfo3"
        Me.pbKisPathInfo3.Picture = Controls1.PushButton.ePicture.Info
        Me.pbKisPathInfo3.ReducedEditable = False
        Me.pbKisPathInfo3.Report = Nothing
        Me.pbKisPathInfo3.ShowHelp = False
        Me.pbKisPathInfo3.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPathInfo3.TabIndex = 27
        Me.pbKisPathInfo3.TextOnlyEditable = False
        Me.pbKisPathInfo3.ToolTipText = ""
        Me.pbKisPathInfo3.TransparentColor = "#D4D0C8"
        Me.pbKisPathInfo3.UserdefindPicture = Nothing
        Me.pbKisPathInfo3.UseVisualStyleBackColor = True
        Me.pbKisPathInfo3.Valence = 0
        '
        'pbKisPath3
        '
        Me.pbKisPath3.AutoEllipsis = True
        Me.pbKisPath3.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPath3.Code = Nothing
        Me.pbKisPath3.Editable = False
        Me.pbKisPath3.File = Nothing
        Me.pbKisPath3.FileFilter = Nothing
        Me.pbKisPath3.FitToGrid = False
        Me.pbKisPath3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPath3.FixLanguage = False
        Me.pbKisPath3.HelpKeyword = Nothing
        Me.pbKisPath3.HelpNamespace = ""
        Me.pbKisPath3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPath3.HelpString = ""
        Me.pbKisPath3.Image = CType(resources.GetObject("pbKisPath3.Image"), System.Drawing.Image)
        Me.pbKisPath3.Location = New System.Drawing.Point(582, 198)
        Me.pbKisPath3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPath3.Mark = False
        Me.pbKisPath3.Name = "pbKisPath3"
        Me.pbKisPath3.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisPath3.ReducedEditable = False
        Me.pbKisPath3.Report = Nothing
        Me.pbKisPath3.ShowHelp = False
        Me.pbKisPath3.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPath3.TabIndex = 26
        Me.pbKisPath3.TextOnlyEditable = False
        Me.pbKisPath3.ToolTipText = "Ordner öffnen"
        Me.pbKisPath3.TransparentColor = "#D4D0C8"
        Me.pbKisPath3.UserdefindPicture = Nothing
        Me.pbKisPath3.UseVisualStyleBackColor = True
        Me.pbKisPath3.Valence = 0
        '
        'dfKisPath3
        '
        Me.dfKisPath3.AutoTime = False
        Me.dfKisPath3.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisPath3.Code = Nothing
        Me.dfKisPath3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisPath3.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfKisPath3.Editable = False
        Me.dfKisPath3.ErrorProvider = True
        Me.dfKisPath3.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfKisPath3.FitToGrid = False
        Me.dfKisPath3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisPath3.FixLanguage = False
        Me.dfKisPath3.Format = ""
        Me.dfKisPath3.HelpKeyword = Nothing
        Me.dfKisPath3.HelpNamespace = Nothing
        Me.dfKisPath3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisPath3.HelpString = Nothing
        Me.dfKisPath3.Location = New System.Drawing.Point(162, 202)
        Me.dfKisPath3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfKisPath3.Mark = False
        Me.dfKisPath3.Mask = ""
        Me.dfKisPath3.MaxValue = 0.0R
        Me.dfKisPath3.MinValue = 0.0R
        Me.dfKisPath3.Name = "dfKisPath3"
        Me.dfKisPath3.OldName = ""
        Me.dfKisPath3.PrimaryKey = False
        Me.dfKisPath3.PrimaryKeyIndex = 0
        Me.dfKisPath3.ReadOnly = True
        Me.dfKisPath3.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisPath3.ReadOnlyField = True
        Me.dfKisPath3.ReducedEditable = False
        Me.dfKisPath3.ShowHelp = False
        Me.dfKisPath3.Size = New System.Drawing.Size(412, 23)
        Me.dfKisPath3.SubMask = ""
        Me.dfKisPath3.TabIndex = 25
        Me.dfKisPath3.TabStop = False
        Me.dfKisPath3.TextOnlyEditable = False
        Me.dfKisPath3.ToolTipText = ""
        Me.dfKisPath3.Valence = 0
        Me.dfKisPath3.Value = ""
        '
        'lbKisPath3
        '
        Me.lbKisPath3.Editable = False
        Me.lbKisPath3.FitToGrid = False
        Me.lbKisPath3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisPath3.FixLanguage = False
        Me.lbKisPath3.Glass = False
        Me.lbKisPath3.Heading = False
        Me.lbKisPath3.HelpKeyword = Nothing
        Me.lbKisPath3.HelpNamespace = Nothing
        Me.lbKisPath3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisPath3.HelpString = Nothing
        Me.lbKisPath3.Location = New System.Drawing.Point(14, 205)
        Me.lbKisPath3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbKisPath3.Mark = False
        Me.lbKisPath3.Name = "lbKisPath3"
        Me.lbKisPath3.ReducedEditable = False
        Me.lbKisPath3.ShowHelp = False
        Me.lbKisPath3.Size = New System.Drawing.Size(141, 18)
        Me.lbKisPath3.TabIndex = 24
        Me.lbKisPath3.Text = "KIS-Ordner 3"
        Me.lbKisPath3.TextOnlyEditable = False
        '
        'pbKisPathInfo2
        '
        Me.pbKisPathInfo2.AutoEllipsis = True
        Me.pbKisPathInfo2.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPathInfo2.Code = Nothing
        Me.pbKisPathInfo2.Editable = False
        Me.pbKisPathInfo2.File = Nothing
        Me.pbKisPathInfo2.FileFilter = Nothing
        Me.pbKisPathInfo2.FitToGrid = False
        Me.pbKisPathInfo2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPathInfo2.FixLanguage = False
        Me.pbKisPathInfo2.HelpKeyword = Nothing
        Me.pbKisPathInfo2.HelpNamespace = ""
        Me.pbKisPathInfo2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPathInfo2.HelpString = ""
        Me.pbKisPathInfo2.Image = CType(resources.GetObject("pbKisPathInfo2.Image"), System.Drawing.Image)
        Me.pbKisPathInfo2.Location = New System.Drawing.Point(617, 168)
        Me.pbKisPathInfo2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPathInfo2.Mark = False
        Me.pbKisPathInfo2.Name = "pbKisPathInfo2"
        Me.pbKisPathInfo2.Picture = Controls1.PushButton.ePicture.Info
        Me.pbKisPathInfo2.ReducedEditable = False
        Me.pbKisPathInfo2.Report = Nothing
        Me.pbKisPathInfo2.ShowHelp = False
        Me.pbKisPathInfo2.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPathInfo2.TabIndex = 23
        Me.pbKisPathInfo2.TextOnlyEditable = False
        Me.pbKisPathInfo2.ToolTipText = ""
        Me.pbKisPathInfo2.TransparentColor = "#D4D0C8"
        Me.pbKisPathInfo2.UserdefindPicture = Nothing
        Me.pbKisPathInfo2.UseVisualStyleBackColor = True
        Me.pbKisPathInfo2.Valence = 0
        '
        'pbKisPath2
        '
        Me.pbKisPath2.AutoEllipsis = True
        Me.pbKisPath2.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPath2.Code = Nothing
        Me.pbKisPath2.Editable = False
        Me.pbKisPath2.File = Nothing
        Me.pbKisPath2.FileFilter = Nothing
        Me.pbKisPath2.FitToGrid = False
        Me.pbKisPath2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPath2.FixLanguage = False
        Me.pbKisPath2.HelpKeyword = Nothing
        Me.pbKisPath2.HelpNamespace = ""
        Me.pbKisPath2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPath2.HelpString = ""
        Me.pbKisPath2.Image = CType(resources.GetObject("pbKisPath2.Image"), System.Drawing.Image)
        Me.pbKisPath2.Location = New System.Drawing.Point(582, 168)
        Me.pbKisPath2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPath2.Mark = False
        Me.pbKisPath2.Name = "pbKisPath2"
        Me.pbKisPath2.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisPath2.ReducedEditable = False
        Me.pbKisPath2.Report = Nothing
        Me.pbKisPath2.ShowHelp = False
        Me.pbKisPath2.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPath2.TabIndex = 22
        Me.pbKisPath2.TextOnlyEditable = False
        Me.pbKisPath2.ToolTipText = "Ordner öffnen"
        Me.pbKisPath2.TransparentColor = "#D4D0C8"
        Me.pbKisPath2.UserdefindPicture = Nothing
        Me.pbKisPath2.UseVisualStyleBackColor = True
        Me.pbKisPath2.Valence = 0
        '
        'dfKisPath2
        '
        Me.dfKisPath2.AutoTime = False
        Me.dfKisPath2.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisPath2.Code = Nothing
        Me.dfKisPath2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisPath2.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfKisPath2.Editable = False
        Me.dfKisPath2.ErrorProvider = True
        Me.dfKisPath2.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfKisPath2.FitToGrid = False
        Me.dfKisPath2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisPath2.FixLanguage = False
        Me.dfKisPath2.Format = ""
        Me.dfKisPath2.HelpKeyword = Nothing
        Me.dfKisPath2.HelpNamespace = Nothing
        Me.dfKisPath2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisPath2.HelpString = Nothing
        Me.dfKisPath2.Location = New System.Drawing.Point(162, 172)
        Me.dfKisPath2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfKisPath2.Mark = False
        Me.dfKisPath2.Mask = ""
        Me.dfKisPath2.MaxValue = 0.0R
        Me.dfKisPath2.MinValue = 0.0R
        Me.dfKisPath2.Name = "dfKisPath2"
        Me.dfKisPath2.OldName = ""
        Me.dfKisPath2.PrimaryKey = False
        Me.dfKisPath2.PrimaryKeyIndex = 0
        Me.dfKisPath2.ReadOnly = True
        Me.dfKisPath2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisPath2.ReadOnlyField = True
        Me.dfKisPath2.ReducedEditable = False
        Me.dfKisPath2.ShowHelp = False
        Me.dfKisPath2.Size = New System.Drawing.Size(412, 23)
        Me.dfKisPath2.SubMask = ""
        Me.dfKisPath2.TabIndex = 21
        Me.dfKisPath2.TabStop = False
        Me.dfKisPath2.TextOnlyEditable = False
        Me.dfKisPath2.ToolTipText = ""
        Me.dfKisPath2.Valence = 0
        Me.dfKisPath2.Value = ""
        '
        'lbKisPath2
        '
        Me.lbKisPath2.Editable = False
        Me.lbKisPath2.FitToGrid = False
        Me.lbKisPath2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisPath2.FixLanguage = False
        Me.lbKisPath2.Glass = False
        Me.lbKisPath2.Heading = False
        Me.lbKisPath2.HelpKeyword = Nothing
        Me.lbKisPath2.HelpNamespace = Nothing
        Me.lbKisPath2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisPath2.HelpString = Nothing
        Me.lbKisPath2.Location = New System.Drawing.Point(14, 175)
        Me.lbKisPath2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbKisPath2.Mark = False
        Me.lbKisPath2.Name = "lbKisPath2"
        Me.lbKisPath2.ReducedEditable = False
        Me.lbKisPath2.ShowHelp = False
        Me.lbKisPath2.Size = New System.Drawing.Size(141, 18)
        Me.lbKisPath2.TabIndex = 20
        Me.lbKisPath2.Text = "KIS-Ordner 2"
        Me.lbKisPath2.TextOnlyEditable = False
        '
        'pbIntranetPathInfo
        '
        Me.pbIntranetPathInfo.AutoEllipsis = True
        Me.pbIntranetPathInfo.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbIntranetPathInfo.Code = Nothing
        Me.pbIntranetPathInfo.Editable = False
        Me.pbIntranetPathInfo.File = Nothing
        Me.pbIntranetPathInfo.FileFilter = Nothing
        Me.pbIntranetPathInfo.FitToGrid = False
        Me.pbIntranetPathInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbIntranetPathInfo.FixLanguage = False
        Me.pbIntranetPathInfo.HelpKeyword = Nothing
        Me.pbIntranetPathInfo.HelpNamespace = ""
        Me.pbIntranetPathInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbIntranetPathInfo.HelpString = ""
        Me.pbIntranetPathInfo.Image = CType(resources.GetObject("pbIntranetPathInfo.Image"), System.Drawing.Image)
        Me.pbIntranetPathInfo.Location = New System.Drawing.Point(617, 258)
        Me.pbIntranetPathInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbIntranetPathInfo.Mark = False
        Me.pbIntranetPathInfo.Name = "pbIntranetPathInfo"
        Me.pbIntranetPathInfo.Picture = Controls1.PushButton.ePicture.Info
        Me.pbIntranetPathInfo.ReducedEditable = False
        Me.pbIntranetPathInfo.Report = Nothing
        Me.pbIntranetPathInfo.ShowHelp = False
        Me.pbIntranetPathInfo.Size = New System.Drawing.Size(28, 28)
        Me.pbIntranetPathInfo.TabIndex = 35
        Me.pbIntranetPathInfo.TextOnlyEditable = False
        Me.pbIntranetPathInfo.ToolTipText = ""
        Me.pbIntranetPathInfo.TransparentColor = "#D4D0C8"
        Me.pbIntranetPathInfo.UserdefindPicture = Nothing
        Me.pbIntranetPathInfo.UseVisualStyleBackColor = True
        Me.pbIntranetPathInfo.Valence = 0
        '
        'pbIntranetPath
        '
        Me.pbIntranetPath.AutoEllipsis = True
        Me.pbIntranetPath.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbIntranetPath.Code = Nothing
        Me.pbIntranetPath.Editable = False
        Me.pbIntranetPath.File = Nothing
        Me.pbIntranetPath.FileFilter = Nothing
        Me.pbIntranetPath.FitToGrid = False
        Me.pbIntranetPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbIntranetPath.FixLanguage = False
        Me.pbIntranetPath.HelpKeyword = Nothing
        Me.pbIntranetPath.HelpNamespace = ""
        Me.pbIntranetPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbIntranetPath.HelpString = ""
        Me.pbIntranetPath.Image = CType(resources.GetObject("pbIntranetPath.Image"), System.Drawing.Image)
        Me.pbIntranetPath.Location = New System.Drawing.Point(582, 258)
        Me.pbIntranetPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbIntranetPath.Mark = False
        Me.pbIntranetPath.Name = "pbIntranetPath"
        Me.pbIntranetPath.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbIntranetPath.ReducedEditable = False
        Me.pbIntranetPath.Report = Nothing
        Me.pbIntranetPath.ShowHelp = False
        Me.pbIntranetPath.Size = New System.Drawing.Size(28, 28)
        Me.pbIntranetPath.TabIndex = 34
        Me.pbIntranetPath.TextOnlyEditable = False
        Me.pbIntranetPath.ToolTipText = "Ordner öffnen"
        Me.pbIntranetPath.TransparentColor = "#D4D0C8"
        Me.pbIntranetPath.UserdefindPicture = Nothing
        Me.pbIntranetPath.UseVisualStyleBackColor = True
        Me.pbIntranetPath.Valence = 0
        '
        'dfIntranetPath
        '
        Me.dfIntranetPath.AutoTime = False
        Me.dfIntranetPath.BackColor = System.Drawing.SystemColors.Control
        Me.dfIntranetPath.Code = Nothing
        Me.dfIntranetPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfIntranetPath.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfIntranetPath.Editable = False
        Me.dfIntranetPath.ErrorProvider = True
        Me.dfIntranetPath.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfIntranetPath.FitToGrid = False
        Me.dfIntranetPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfIntranetPath.FixLanguage = False
        Me.dfIntranetPath.Format = ""
        Me.dfIntranetPath.HelpKeyword = Nothing
        Me.dfIntranetPath.HelpNamespace = Nothing
        Me.dfIntranetPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfIntranetPath.HelpString = Nothing
        Me.dfIntranetPath.Location = New System.Drawing.Point(162, 262)
        Me.dfIntranetPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfIntranetPath.Mark = False
        Me.dfIntranetPath.Mask = ""
        Me.dfIntranetPath.MaxValue = 0.0R
        Me.dfIntranetPath.MinValue = 0.0R
        Me.dfIntranetPath.Name = "dfIntranetPath"
        Me.dfIntranetPath.OldName = ""
        Me.dfIntranetPath.PrimaryKey = False
        Me.dfIntranetPath.PrimaryKeyIndex = 0
        Me.dfIntranetPath.ReadOnly = True
        Me.dfIntranetPath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfIntranetPath.ReadOnlyField = True
        Me.dfIntranetPath.ReducedEditable = False
        Me.dfIntranetPath.ShowHelp = False
        Me.dfIntranetPath.Size = New System.Drawing.Size(412, 23)
        Me.dfIntranetPath.SubMask = ""
        Me.dfIntranetPath.TabIndex = 33
        Me.dfIntranetPath.TabStop = False
        Me.dfIntranetPath.TextOnlyEditable = False
        Me.dfIntranetPath.ToolTipText = ""
        Me.dfIntranetPath.Valence = 0
        Me.dfIntranetPath.Value = ""
        '
        'lbIntranetPath
        '
        Me.lbIntranetPath.Editable = False
        Me.lbIntranetPath.FitToGrid = False
        Me.lbIntranetPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIntranetPath.FixLanguage = False
        Me.lbIntranetPath.Glass = False
        Me.lbIntranetPath.Heading = False
        Me.lbIntranetPath.HelpKeyword = Nothing
        Me.lbIntranetPath.HelpNamespace = Nothing
        Me.lbIntranetPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIntranetPath.HelpString = Nothing
        Me.lbIntranetPath.Location = New System.Drawing.Point(14, 265)
        Me.lbIntranetPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbIntranetPath.Mark = False
        Me.lbIntranetPath.Name = "lbIntranetPath"
        Me.lbIntranetPath.ReducedEditable = False
        Me.lbIntranetPath.ShowHelp = False
        Me.lbIntranetPath.Size = New System.Drawing.Size(141, 18)
        Me.lbIntranetPath.TabIndex = 32
        Me.lbIntranetPath.Text = "Intranet-Ordner"
        Me.lbIntranetPath.TextOnlyEditable = False
        '
        'pbKisPathInfo
        '
        Me.pbKisPathInfo.AutoEllipsis = True
        Me.pbKisPathInfo.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPathInfo.Code = Nothing
        Me.pbKisPathInfo.Editable = False
        Me.pbKisPathInfo.File = Nothing
        Me.pbKisPathInfo.FileFilter = Nothing
        Me.pbKisPathInfo.FitToGrid = False
        Me.pbKisPathInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPathInfo.FixLanguage = False
        Me.pbKisPathInfo.HelpKeyword = Nothing
        Me.pbKisPathInfo.HelpNamespace = ""
        Me.pbKisPathInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPathInfo.HelpString = ""
        Me.pbKisPathInfo.Image = CType(resources.GetObject("pbKisPathInfo.Image"), System.Drawing.Image)
        Me.pbKisPathInfo.Location = New System.Drawing.Point(617, 138)
        Me.pbKisPathInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPathInfo.Mark = False
        Me.pbKisPathInfo.Name = "pbKisPathInfo"
        Me.pbKisPathInfo.Picture = Controls1.PushButton.ePicture.Info
        Me.pbKisPathInfo.ReducedEditable = False
        Me.pbKisPathInfo.Report = Nothing
        Me.pbKisPathInfo.ShowHelp = False
        Me.pbKisPathInfo.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPathInfo.TabIndex = 19
        Me.pbKisPathInfo.TextOnlyEditable = False
        Me.pbKisPathInfo.ToolTipText = ""
        Me.pbKisPathInfo.TransparentColor = "#D4D0C8"
        Me.pbKisPathInfo.UserdefindPicture = Nothing
        Me.pbKisPathInfo.UseVisualStyleBackColor = True
        Me.pbKisPathInfo.Valence = 0
        '
        'pbTextFilePathInfo
        '
        Me.pbTextFilePathInfo.AutoEllipsis = True
        Me.pbTextFilePathInfo.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbTextFilePathInfo.Code = Nothing
        Me.pbTextFilePathInfo.Editable = False
        Me.pbTextFilePathInfo.File = Nothing
        Me.pbTextFilePathInfo.FileFilter = Nothing
        Me.pbTextFilePathInfo.FitToGrid = False
        Me.pbTextFilePathInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTextFilePathInfo.FixLanguage = False
        Me.pbTextFilePathInfo.HelpKeyword = Nothing
        Me.pbTextFilePathInfo.HelpNamespace = ""
        Me.pbTextFilePathInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTextFilePathInfo.HelpString = ""
        Me.pbTextFilePathInfo.Image = CType(resources.GetObject("pbTextFilePathInfo.Image"), System.Drawing.Image)
        Me.pbTextFilePathInfo.Location = New System.Drawing.Point(617, 108)
        Me.pbTextFilePathInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTextFilePathInfo.Mark = False
        Me.pbTextFilePathInfo.Name = "pbTextFilePathInfo"
        Me.pbTextFilePathInfo.Picture = Controls1.PushButton.ePicture.Info
        Me.pbTextFilePathInfo.ReducedEditable = False
        Me.pbTextFilePathInfo.Report = Nothing
        Me.pbTextFilePathInfo.ShowHelp = False
        Me.pbTextFilePathInfo.Size = New System.Drawing.Size(28, 28)
        Me.pbTextFilePathInfo.TabIndex = 15
        Me.pbTextFilePathInfo.TextOnlyEditable = False
        Me.pbTextFilePathInfo.ToolTipText = ""
        Me.pbTextFilePathInfo.TransparentColor = "#D4D0C8"
        Me.pbTextFilePathInfo.UserdefindPicture = Nothing
        Me.pbTextFilePathInfo.UseVisualStyleBackColor = True
        Me.pbTextFilePathInfo.Valence = 0
        '
        'pbTransferFolderInfo
        '
        Me.pbTransferFolderInfo.AutoEllipsis = True
        Me.pbTransferFolderInfo.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbTransferFolderInfo.Code = Nothing
        Me.pbTransferFolderInfo.Editable = False
        Me.pbTransferFolderInfo.File = Nothing
        Me.pbTransferFolderInfo.FileFilter = Nothing
        Me.pbTransferFolderInfo.FitToGrid = False
        Me.pbTransferFolderInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTransferFolderInfo.FixLanguage = False
        Me.pbTransferFolderInfo.HelpKeyword = Nothing
        Me.pbTransferFolderInfo.HelpNamespace = ""
        Me.pbTransferFolderInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTransferFolderInfo.HelpString = ""
        Me.pbTransferFolderInfo.Image = CType(resources.GetObject("pbTransferFolderInfo.Image"), System.Drawing.Image)
        Me.pbTransferFolderInfo.Location = New System.Drawing.Point(617, 78)
        Me.pbTransferFolderInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTransferFolderInfo.Mark = False
        Me.pbTransferFolderInfo.Name = "pbTransferFolderInfo"
        Me.pbTransferFolderInfo.Picture = Controls1.PushButton.ePicture.Info
        Me.pbTransferFolderInfo.ReducedEditable = False
        Me.pbTransferFolderInfo.Report = Nothing
        Me.pbTransferFolderInfo.ShowHelp = False
        Me.pbTransferFolderInfo.Size = New System.Drawing.Size(28, 28)
        Me.pbTransferFolderInfo.TabIndex = 11
        Me.pbTransferFolderInfo.TextOnlyEditable = False
        Me.pbTransferFolderInfo.ToolTipText = ""
        Me.pbTransferFolderInfo.TransparentColor = "#D4D0C8"
        Me.pbTransferFolderInfo.UserdefindPicture = Nothing
        Me.pbTransferFolderInfo.UseVisualStyleBackColor = True
        Me.pbTransferFolderInfo.Valence = 0
        '
        'pbGlobalPathInfo
        '
        Me.pbGlobalPathInfo.AutoEllipsis = True
        Me.pbGlobalPathInfo.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbGlobalPathInfo.Code = Nothing
        Me.pbGlobalPathInfo.Editable = False
        Me.pbGlobalPathInfo.File = Nothing
        Me.pbGlobalPathInfo.FileFilter = Nothing
        Me.pbGlobalPathInfo.FitToGrid = False
        Me.pbGlobalPathInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbGlobalPathInfo.FixLanguage = False
        Me.pbGlobalPathInfo.HelpKeyword = Nothing
        Me.pbGlobalPathInfo.HelpNamespace = ""
        Me.pbGlobalPathInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbGlobalPathInfo.HelpString = ""
        Me.pbGlobalPathInfo.Image = CType(resources.GetObject("pbGlobalPathInfo.Image"), System.Drawing.Image)
        Me.pbGlobalPathInfo.Location = New System.Drawing.Point(617, 48)
        Me.pbGlobalPathInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbGlobalPathInfo.Mark = False
        Me.pbGlobalPathInfo.Name = "pbGlobalPathInfo"
        Me.pbGlobalPathInfo.Picture = Controls1.PushButton.ePicture.Info
        Me.pbGlobalPathInfo.ReducedEditable = False
        Me.pbGlobalPathInfo.Report = Nothing
        Me.pbGlobalPathInfo.ShowHelp = False
        Me.pbGlobalPathInfo.Size = New System.Drawing.Size(28, 28)
        Me.pbGlobalPathInfo.TabIndex = 7
        Me.pbGlobalPathInfo.TextOnlyEditable = False
        Me.pbGlobalPathInfo.ToolTipText = ""
        Me.pbGlobalPathInfo.TransparentColor = "#D4D0C8"
        Me.pbGlobalPathInfo.UserdefindPicture = Nothing
        Me.pbGlobalPathInfo.UseVisualStyleBackColor = True
        Me.pbGlobalPathInfo.Valence = 0
        '
        'pbApplicationPathInfo
        '
        Me.pbApplicationPathInfo.AutoEllipsis = True
        Me.pbApplicationPathInfo.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbApplicationPathInfo.Code = Nothing
        Me.pbApplicationPathInfo.Editable = False
        Me.pbApplicationPathInfo.File = Nothing
        Me.pbApplicationPathInfo.FileFilter = Nothing
        Me.pbApplicationPathInfo.FitToGrid = False
        Me.pbApplicationPathInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbApplicationPathInfo.FixLanguage = False
        Me.pbApplicationPathInfo.HelpKeyword = Nothing
        Me.pbApplicationPathInfo.HelpNamespace = ""
        Me.pbApplicationPathInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbApplicationPathInfo.HelpString = ""
        Me.pbApplicationPathInfo.Image = CType(resources.GetObject("pbApplicationPathInfo.Image"), System.Drawing.Image)
        Me.pbApplicationPathInfo.Location = New System.Drawing.Point(617, 18)
        Me.pbApplicationPathInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbApplicationPathInfo.Mark = False
        Me.pbApplicationPathInfo.Name = "pbApplicationPathInfo"
        Me.pbApplicationPathInfo.Picture = Controls1.PushButton.ePicture.Info
        Me.pbApplicationPathInfo.ReducedEditable = False
        Me.pbApplicationPathInfo.Report = Nothing
        Me.pbApplicationPathInfo.ShowHelp = False
        Me.pbApplicationPathInfo.Size = New System.Drawing.Size(28, 28)
        Me.pbApplicationPathInfo.TabIndex = 3
        Me.pbApplicationPathInfo.TextOnlyEditable = False
        Me.pbApplicationPathInfo.ToolTipText = ""
        Me.pbApplicationPathInfo.TransparentColor = "#D4D0C8"
        Me.pbApplicationPathInfo.UserdefindPicture = Nothing
        Me.pbApplicationPathInfo.UseVisualStyleBackColor = True
        Me.pbApplicationPathInfo.Valence = 0
        '
        'pbKisPath
        '
        Me.pbKisPath.AutoEllipsis = True
        Me.pbKisPath.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbKisPath.Code = Nothing
        Me.pbKisPath.Editable = False
        Me.pbKisPath.File = Nothing
        Me.pbKisPath.FileFilter = Nothing
        Me.pbKisPath.FitToGrid = False
        Me.pbKisPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKisPath.FixLanguage = False
        Me.pbKisPath.HelpKeyword = Nothing
        Me.pbKisPath.HelpNamespace = ""
        Me.pbKisPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKisPath.HelpString = ""
        Me.pbKisPath.Image = CType(resources.GetObject("pbKisPath.Image"), System.Drawing.Image)
        Me.pbKisPath.Location = New System.Drawing.Point(582, 138)
        Me.pbKisPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbKisPath.Mark = False
        Me.pbKisPath.Name = "pbKisPath"
        Me.pbKisPath.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbKisPath.ReducedEditable = False
        Me.pbKisPath.Report = Nothing
        Me.pbKisPath.ShowHelp = False
        Me.pbKisPath.Size = New System.Drawing.Size(28, 28)
        Me.pbKisPath.TabIndex = 18
        Me.pbKisPath.TextOnlyEditable = False
        Me.pbKisPath.ToolTipText = "Ordner öffnen"
        Me.pbKisPath.TransparentColor = "#D4D0C8"
        Me.pbKisPath.UserdefindPicture = Nothing
        Me.pbKisPath.UseVisualStyleBackColor = True
        Me.pbKisPath.Valence = 0
        '
        'dfKisPath
        '
        Me.dfKisPath.AutoTime = False
        Me.dfKisPath.BackColor = System.Drawing.SystemColors.Control
        Me.dfKisPath.Code = Nothing
        Me.dfKisPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKisPath.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfKisPath.Editable = False
        Me.dfKisPath.ErrorProvider = True
        Me.dfKisPath.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfKisPath.FitToGrid = False
        Me.dfKisPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKisPath.FixLanguage = False
        Me.dfKisPath.Format = ""
        Me.dfKisPath.HelpKeyword = Nothing
        Me.dfKisPath.HelpNamespace = Nothing
        Me.dfKisPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKisPath.HelpString = Nothing
        Me.dfKisPath.Location = New System.Drawing.Point(162, 142)
        Me.dfKisPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfKisPath.Mark = False
        Me.dfKisPath.Mask = ""
        Me.dfKisPath.MaxValue = 0.0R
        Me.dfKisPath.MinValue = 0.0R
        Me.dfKisPath.Name = "dfKisPath"
        Me.dfKisPath.OldName = ""
        Me.dfKisPath.PrimaryKey = False
        Me.dfKisPath.PrimaryKeyIndex = 0
        Me.dfKisPath.ReadOnly = True
        Me.dfKisPath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKisPath.ReadOnlyField = True
        Me.dfKisPath.ReducedEditable = False
        Me.dfKisPath.ShowHelp = False
        Me.dfKisPath.Size = New System.Drawing.Size(412, 23)
        Me.dfKisPath.SubMask = ""
        Me.dfKisPath.TabIndex = 17
        Me.dfKisPath.TabStop = False
        Me.dfKisPath.TextOnlyEditable = False
        Me.dfKisPath.ToolTipText = ""
        Me.dfKisPath.Valence = 0
        Me.dfKisPath.Value = ""
        '
        'lbKisPath
        '
        Me.lbKisPath.Editable = False
        Me.lbKisPath.FitToGrid = False
        Me.lbKisPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKisPath.FixLanguage = False
        Me.lbKisPath.Glass = False
        Me.lbKisPath.Heading = False
        Me.lbKisPath.HelpKeyword = Nothing
        Me.lbKisPath.HelpNamespace = Nothing
        Me.lbKisPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKisPath.HelpString = Nothing
        Me.lbKisPath.Location = New System.Drawing.Point(14, 145)
        Me.lbKisPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbKisPath.Mark = False
        Me.lbKisPath.Name = "lbKisPath"
        Me.lbKisPath.ReducedEditable = False
        Me.lbKisPath.ShowHelp = False
        Me.lbKisPath.Size = New System.Drawing.Size(141, 18)
        Me.lbKisPath.TabIndex = 16
        Me.lbKisPath.Text = "KIS-Ordner"
        Me.lbKisPath.TextOnlyEditable = False
        '
        'pbTextFilePath
        '
        Me.pbTextFilePath.AutoEllipsis = True
        Me.pbTextFilePath.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbTextFilePath.Code = Nothing
        Me.pbTextFilePath.Editable = False
        Me.pbTextFilePath.File = Nothing
        Me.pbTextFilePath.FileFilter = Nothing
        Me.pbTextFilePath.FitToGrid = False
        Me.pbTextFilePath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTextFilePath.FixLanguage = False
        Me.pbTextFilePath.HelpKeyword = Nothing
        Me.pbTextFilePath.HelpNamespace = ""
        Me.pbTextFilePath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTextFilePath.HelpString = ""
        Me.pbTextFilePath.Image = CType(resources.GetObject("pbTextFilePath.Image"), System.Drawing.Image)
        Me.pbTextFilePath.Location = New System.Drawing.Point(582, 108)
        Me.pbTextFilePath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTextFilePath.Mark = False
        Me.pbTextFilePath.Name = "pbTextFilePath"
        Me.pbTextFilePath.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbTextFilePath.ReducedEditable = False
        Me.pbTextFilePath.Report = Nothing
        Me.pbTextFilePath.ShowHelp = False
        Me.pbTextFilePath.Size = New System.Drawing.Size(28, 28)
        Me.pbTextFilePath.TabIndex = 14
        Me.pbTextFilePath.TextOnlyEditable = False
        Me.pbTextFilePath.ToolTipText = "Ordner öffnen"
        Me.pbTextFilePath.TransparentColor = "#D4D0C8"
        Me.pbTextFilePath.UserdefindPicture = Nothing
        Me.pbTextFilePath.UseVisualStyleBackColor = True
        Me.pbTextFilePath.Valence = 0
        '
        'dfTextFilePath
        '
        Me.dfTextFilePath.AutoTime = False
        Me.dfTextFilePath.BackColor = System.Drawing.SystemColors.Control
        Me.dfTextFilePath.Code = Nothing
        Me.dfTextFilePath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTextFilePath.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfTextFilePath.Editable = False
        Me.dfTextFilePath.ErrorProvider = True
        Me.dfTextFilePath.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfTextFilePath.FitToGrid = False
        Me.dfTextFilePath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTextFilePath.FixLanguage = False
        Me.dfTextFilePath.Format = ""
        Me.dfTextFilePath.HelpKeyword = Nothing
        Me.dfTextFilePath.HelpNamespace = Nothing
        Me.dfTextFilePath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTextFilePath.HelpString = Nothing
        Me.dfTextFilePath.Location = New System.Drawing.Point(162, 112)
        Me.dfTextFilePath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfTextFilePath.Mark = False
        Me.dfTextFilePath.Mask = ""
        Me.dfTextFilePath.MaxValue = 0.0R
        Me.dfTextFilePath.MinValue = 0.0R
        Me.dfTextFilePath.Name = "dfTextFilePath"
        Me.dfTextFilePath.OldName = ""
        Me.dfTextFilePath.PrimaryKey = False
        Me.dfTextFilePath.PrimaryKeyIndex = 0
        Me.dfTextFilePath.ReadOnly = True
        Me.dfTextFilePath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTextFilePath.ReadOnlyField = True
        Me.dfTextFilePath.ReducedEditable = False
        Me.dfTextFilePath.ShowHelp = False
        Me.dfTextFilePath.Size = New System.Drawing.Size(412, 23)
        Me.dfTextFilePath.SubMask = ""
        Me.dfTextFilePath.TabIndex = 13
        Me.dfTextFilePath.TabStop = False
        Me.dfTextFilePath.TextOnlyEditable = False
        Me.dfTextFilePath.ToolTipText = ""
        Me.dfTextFilePath.Valence = 0
        Me.dfTextFilePath.Value = ""
        '
        'lbTextFilePath
        '
        Me.lbTextFilePath.Editable = False
        Me.lbTextFilePath.FitToGrid = False
        Me.lbTextFilePath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTextFilePath.FixLanguage = False
        Me.lbTextFilePath.Glass = False
        Me.lbTextFilePath.Heading = False
        Me.lbTextFilePath.HelpKeyword = Nothing
        Me.lbTextFilePath.HelpNamespace = Nothing
        Me.lbTextFilePath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTextFilePath.HelpString = Nothing
        Me.lbTextFilePath.Location = New System.Drawing.Point(14, 115)
        Me.lbTextFilePath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTextFilePath.Mark = False
        Me.lbTextFilePath.Name = "lbTextFilePath"
        Me.lbTextFilePath.ReducedEditable = False
        Me.lbTextFilePath.ShowHelp = False
        Me.lbTextFilePath.Size = New System.Drawing.Size(141, 18)
        Me.lbTextFilePath.TabIndex = 12
        Me.lbTextFilePath.Text = "Ordner für Textdateien"
        Me.lbTextFilePath.TextOnlyEditable = False
        '
        'pbTransferFolder
        '
        Me.pbTransferFolder.AutoEllipsis = True
        Me.pbTransferFolder.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbTransferFolder.Code = Nothing
        Me.pbTransferFolder.Editable = False
        Me.pbTransferFolder.File = Nothing
        Me.pbTransferFolder.FileFilter = Nothing
        Me.pbTransferFolder.FitToGrid = False
        Me.pbTransferFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTransferFolder.FixLanguage = False
        Me.pbTransferFolder.HelpKeyword = Nothing
        Me.pbTransferFolder.HelpNamespace = ""
        Me.pbTransferFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTransferFolder.HelpString = ""
        Me.pbTransferFolder.Image = CType(resources.GetObject("pbTransferFolder.Image"), System.Drawing.Image)
        Me.pbTransferFolder.Location = New System.Drawing.Point(582, 78)
        Me.pbTransferFolder.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTransferFolder.Mark = False
        Me.pbTransferFolder.Name = "pbTransferFolder"
        Me.pbTransferFolder.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbTransferFolder.ReducedEditable = False
        Me.pbTransferFolder.Report = Nothing
        Me.pbTransferFolder.ShowHelp = False
        Me.pbTransferFolder.Size = New System.Drawing.Size(28, 28)
        Me.pbTransferFolder.TabIndex = 10
        Me.pbTransferFolder.TextOnlyEditable = False
        Me.pbTransferFolder.ToolTipText = "Ordner öffnen"
        Me.pbTransferFolder.TransparentColor = "#D4D0C8"
        Me.pbTransferFolder.UserdefindPicture = Nothing
        Me.pbTransferFolder.UseVisualStyleBackColor = True
        Me.pbTransferFolder.Valence = 0
        '
        'dfTransferFolder
        '
        Me.dfTransferFolder.AutoTime = False
        Me.dfTransferFolder.BackColor = System.Drawing.SystemColors.Control
        Me.dfTransferFolder.Code = Nothing
        Me.dfTransferFolder.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTransferFolder.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfTransferFolder.Editable = False
        Me.dfTransferFolder.ErrorProvider = True
        Me.dfTransferFolder.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfTransferFolder.FitToGrid = False
        Me.dfTransferFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTransferFolder.FixLanguage = False
        Me.dfTransferFolder.Format = ""
        Me.dfTransferFolder.HelpKeyword = Nothing
        Me.dfTransferFolder.HelpNamespace = Nothing
        Me.dfTransferFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTransferFolder.HelpString = Nothing
        Me.dfTransferFolder.Location = New System.Drawing.Point(162, 82)
        Me.dfTransferFolder.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfTransferFolder.Mark = False
        Me.dfTransferFolder.Mask = ""
        Me.dfTransferFolder.MaxValue = 0.0R
        Me.dfTransferFolder.MinValue = 0.0R
        Me.dfTransferFolder.Name = "dfTransferFolder"
        Me.dfTransferFolder.OldName = ""
        Me.dfTransferFolder.PrimaryKey = False
        Me.dfTransferFolder.PrimaryKeyIndex = 0
        Me.dfTransferFolder.ReadOnly = True
        Me.dfTransferFolder.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTransferFolder.ReadOnlyField = True
        Me.dfTransferFolder.ReducedEditable = False
        Me.dfTransferFolder.ShowHelp = False
        Me.dfTransferFolder.Size = New System.Drawing.Size(412, 23)
        Me.dfTransferFolder.SubMask = ""
        Me.dfTransferFolder.TabIndex = 9
        Me.dfTransferFolder.TabStop = False
        Me.dfTransferFolder.TextOnlyEditable = False
        Me.dfTransferFolder.ToolTipText = ""
        Me.dfTransferFolder.Valence = 0
        Me.dfTransferFolder.Value = ""
        '
        'lbTransferFolder
        '
        Me.lbTransferFolder.Editable = False
        Me.lbTransferFolder.FitToGrid = False
        Me.lbTransferFolder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTransferFolder.FixLanguage = False
        Me.lbTransferFolder.Glass = False
        Me.lbTransferFolder.Heading = False
        Me.lbTransferFolder.HelpKeyword = Nothing
        Me.lbTransferFolder.HelpNamespace = Nothing
        Me.lbTransferFolder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTransferFolder.HelpString = Nothing
        Me.lbTransferFolder.Location = New System.Drawing.Point(14, 85)
        Me.lbTransferFolder.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTransferFolder.Mark = False
        Me.lbTransferFolder.Name = "lbTransferFolder"
        Me.lbTransferFolder.ReducedEditable = False
        Me.lbTransferFolder.ShowHelp = False
        Me.lbTransferFolder.Size = New System.Drawing.Size(141, 18)
        Me.lbTransferFolder.TabIndex = 8
        Me.lbTransferFolder.Text = "Datenexport-Ordner"
        Me.lbTransferFolder.TextOnlyEditable = False
        '
        'pbGlobalPath
        '
        Me.pbGlobalPath.AutoEllipsis = True
        Me.pbGlobalPath.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbGlobalPath.Code = Nothing
        Me.pbGlobalPath.Editable = False
        Me.pbGlobalPath.File = Nothing
        Me.pbGlobalPath.FileFilter = Nothing
        Me.pbGlobalPath.FitToGrid = False
        Me.pbGlobalPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbGlobalPath.FixLanguage = False
        Me.pbGlobalPath.HelpKeyword = Nothing
        Me.pbGlobalPath.HelpNamespace = ""
        Me.pbGlobalPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbGlobalPath.HelpString = ""
        Me.pbGlobalPath.Image = CType(resources.GetObject("pbGlobalPath.Image"), System.Drawing.Image)
        Me.pbGlobalPath.Location = New System.Drawing.Point(582, 48)
        Me.pbGlobalPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbGlobalPath.Mark = False
        Me.pbGlobalPath.Name = "pbGlobalPath"
        Me.pbGlobalPath.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbGlobalPath.ReducedEditable = False
        Me.pbGlobalPath.Report = Nothing
        Me.pbGlobalPath.ShowHelp = False
        Me.pbGlobalPath.Size = New System.Drawing.Size(28, 28)
        Me.pbGlobalPath.TabIndex = 6
        Me.pbGlobalPath.TextOnlyEditable = False
        Me.pbGlobalPath.ToolTipText = "Ordner öffnen"
        Me.pbGlobalPath.TransparentColor = "#D4D0C8"
        Me.pbGlobalPath.UserdefindPicture = Nothing
        Me.pbGlobalPath.UseVisualStyleBackColor = True
        Me.pbGlobalPath.Valence = 0
        '
        'dfGlobalPath
        '
        Me.dfGlobalPath.AutoTime = False
        Me.dfGlobalPath.BackColor = System.Drawing.SystemColors.Control
        Me.dfGlobalPath.Code = Nothing
        Me.dfGlobalPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfGlobalPath.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfGlobalPath.Editable = False
        Me.dfGlobalPath.ErrorProvider = True
        Me.dfGlobalPath.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfGlobalPath.FitToGrid = False
        Me.dfGlobalPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfGlobalPath.FixLanguage = False
        Me.dfGlobalPath.Format = ""
        Me.dfGlobalPath.HelpKeyword = Nothing
        Me.dfGlobalPath.HelpNamespace = Nothing
        Me.dfGlobalPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfGlobalPath.HelpString = Nothing
        Me.dfGlobalPath.Location = New System.Drawing.Point(162, 52)
        Me.dfGlobalPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfGlobalPath.Mark = False
        Me.dfGlobalPath.Mask = ""
        Me.dfGlobalPath.MaxValue = 0.0R
        Me.dfGlobalPath.MinValue = 0.0R
        Me.dfGlobalPath.Name = "dfGlobalPath"
        Me.dfGlobalPath.OldName = ""
        Me.dfGlobalPath.PrimaryKey = False
        Me.dfGlobalPath.PrimaryKeyIndex = 0
        Me.dfGlobalPath.ReadOnly = True
        Me.dfGlobalPath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfGlobalPath.ReadOnlyField = True
        Me.dfGlobalPath.ReducedEditable = False
        Me.dfGlobalPath.ShowHelp = False
        Me.dfGlobalPath.Size = New System.Drawing.Size(412, 23)
        Me.dfGlobalPath.SubMask = ""
        Me.dfGlobalPath.TabIndex = 5
        Me.dfGlobalPath.TabStop = False
        Me.dfGlobalPath.TextOnlyEditable = False
        Me.dfGlobalPath.ToolTipText = ""
        Me.dfGlobalPath.Valence = 0
        Me.dfGlobalPath.Value = ""
        '
        'lbGlobalPath
        '
        Me.lbGlobalPath.Editable = False
        Me.lbGlobalPath.FitToGrid = False
        Me.lbGlobalPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbGlobalPath.FixLanguage = False
        Me.lbGlobalPath.Glass = False
        Me.lbGlobalPath.Heading = False
        Me.lbGlobalPath.HelpKeyword = Nothing
        Me.lbGlobalPath.HelpNamespace = Nothing
        Me.lbGlobalPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbGlobalPath.HelpString = Nothing
        Me.lbGlobalPath.Location = New System.Drawing.Point(14, 55)
        Me.lbGlobalPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbGlobalPath.Mark = False
        Me.lbGlobalPath.Name = "lbGlobalPath"
        Me.lbGlobalPath.ReducedEditable = False
        Me.lbGlobalPath.ShowHelp = False
        Me.lbGlobalPath.Size = New System.Drawing.Size(141, 18)
        Me.lbGlobalPath.TabIndex = 4
        Me.lbGlobalPath.Text = "Globaler-Ordner"
        Me.lbGlobalPath.TextOnlyEditable = False
        '
        'pbApplicationPath
        '
        Me.pbApplicationPath.AutoEllipsis = True
        Me.pbApplicationPath.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbApplicationPath.Code = Nothing
        Me.pbApplicationPath.Editable = False
        Me.pbApplicationPath.File = Nothing
        Me.pbApplicationPath.FileFilter = Nothing
        Me.pbApplicationPath.FitToGrid = False
        Me.pbApplicationPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbApplicationPath.FixLanguage = False
        Me.pbApplicationPath.HelpKeyword = Nothing
        Me.pbApplicationPath.HelpNamespace = ""
        Me.pbApplicationPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbApplicationPath.HelpString = ""
        Me.pbApplicationPath.Image = CType(resources.GetObject("pbApplicationPath.Image"), System.Drawing.Image)
        Me.pbApplicationPath.Location = New System.Drawing.Point(582, 18)
        Me.pbApplicationPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbApplicationPath.Mark = False
        Me.pbApplicationPath.Name = "pbApplicationPath"
        Me.pbApplicationPath.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbApplicationPath.ReducedEditable = False
        Me.pbApplicationPath.Report = Nothing
        Me.pbApplicationPath.ShowHelp = False
        Me.pbApplicationPath.Size = New System.Drawing.Size(28, 28)
        Me.pbApplicationPath.TabIndex = 2
        Me.pbApplicationPath.TextOnlyEditable = False
        Me.pbApplicationPath.ToolTipText = "Ordner öffnen"
        Me.pbApplicationPath.TransparentColor = "#D4D0C8"
        Me.pbApplicationPath.UserdefindPicture = Nothing
        Me.pbApplicationPath.UseVisualStyleBackColor = True
        Me.pbApplicationPath.Valence = 0
        '
        'dfApplicationPath
        '
        Me.dfApplicationPath.AutoTime = False
        Me.dfApplicationPath.BackColor = System.Drawing.SystemColors.Control
        Me.dfApplicationPath.Code = Nothing
        Me.dfApplicationPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfApplicationPath.DataFieldType = Controls1.DataField.eFieldType.Common
        Me.dfApplicationPath.Editable = False
        Me.dfApplicationPath.ErrorProvider = True
        Me.dfApplicationPath.FieldType = Controls1.DataField.eFieldType2.[Public]
        Me.dfApplicationPath.FitToGrid = False
        Me.dfApplicationPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfApplicationPath.FixLanguage = False
        Me.dfApplicationPath.Format = ""
        Me.dfApplicationPath.HelpKeyword = Nothing
        Me.dfApplicationPath.HelpNamespace = Nothing
        Me.dfApplicationPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfApplicationPath.HelpString = Nothing
        Me.dfApplicationPath.Location = New System.Drawing.Point(162, 22)
        Me.dfApplicationPath.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfApplicationPath.Mark = False
        Me.dfApplicationPath.Mask = ""
        Me.dfApplicationPath.MaxValue = 0.0R
        Me.dfApplicationPath.MinValue = 0.0R
        Me.dfApplicationPath.Name = "dfApplicationPath"
        Me.dfApplicationPath.OldName = ""
        Me.dfApplicationPath.PrimaryKey = False
        Me.dfApplicationPath.PrimaryKeyIndex = 0
        Me.dfApplicationPath.ReadOnly = True
        Me.dfApplicationPath.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfApplicationPath.ReadOnlyField = True
        Me.dfApplicationPath.ReducedEditable = False
        Me.dfApplicationPath.ShowHelp = False
        Me.dfApplicationPath.Size = New System.Drawing.Size(412, 23)
        Me.dfApplicationPath.SubMask = ""
        Me.dfApplicationPath.TabIndex = 1
        Me.dfApplicationPath.TabStop = False
        Me.dfApplicationPath.TextOnlyEditable = False
        Me.dfApplicationPath.ToolTipText = ""
        Me.dfApplicationPath.Valence = 0
        Me.dfApplicationPath.Value = ""
        '
        'lbApplicationPath
        '
        Me.lbApplicationPath.Editable = False
        Me.lbApplicationPath.FitToGrid = False
        Me.lbApplicationPath.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbApplicationPath.FixLanguage = False
        Me.lbApplicationPath.Glass = False
        Me.lbApplicationPath.Heading = False
        Me.lbApplicationPath.HelpKeyword = Nothing
        Me.lbApplicationPath.HelpNamespace = Nothing
        Me.lbApplicationPath.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbApplicationPath.HelpString = Nothing
        Me.lbApplicationPath.Location = New System.Drawing.Point(14, 25)
        Me.lbApplicationPath.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbApplicationPath.Mark = False
        Me.lbApplicationPath.Name = "lbApplicationPath"
        Me.lbApplicationPath.ReducedEditable = False
        Me.lbApplicationPath.ShowHelp = False
        Me.lbApplicationPath.Size = New System.Drawing.Size(141, 18)
        Me.lbApplicationPath.TabIndex = 0
        Me.lbApplicationPath.Text = "Programmordner"
        Me.lbApplicationPath.TextOnlyEditable = False
        '
        'frMisc
        '
        Me.frMisc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frMisc.Controls.Add(Me.cbReadOnly)
        Me.frMisc.Controls.Add(Me.lbReadOnly)
        Me.frMisc.Controls.Add(Me.pbIntranetUpdate)
        Me.frMisc.Controls.Add(Me.lbIntranetUpdate)
        Me.frMisc.Controls.Add(Me.pbLocalOptions)
        Me.frMisc.Controls.Add(Me.lbLocalOptions)
        Me.frMisc.Controls.Add(Me.pbInternetUpdate)
        Me.frMisc.Controls.Add(Me.lbInternetUpdate)
        Me.frMisc.Controls.Add(Me.pbChangeLanguage)
        Me.frMisc.Controls.Add(Me.lbChangeLanguage)
        Me.frMisc.Controls.Add(Me.pbDbPermission)
        Me.frMisc.Controls.Add(Me.lbDbPermission)
        Me.frMisc.Editable = False
        Me.frMisc.FitToGrid = False
        Me.frMisc.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMisc.FixLanguage = False
        Me.frMisc.Glass = False
        Me.frMisc.Location = New System.Drawing.Point(14, 447)
        Me.frMisc.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMisc.Mark = False
        Me.frMisc.Name = "frMisc"
        Me.frMisc.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMisc.ReducedEditable = False
        Me.frMisc.Root = False
        Me.frMisc.Size = New System.Drawing.Size(656, 85)
        Me.frMisc.TabIndex = 2
        Me.frMisc.TabStop = False
        Me.frMisc.Text = "Sonstige"
        Me.frMisc.TextOnlyEditable = False
        Me.frMisc.TranslateDeleteQuestion = ""
        '
        'cbReadOnly
        '
        Me.cbReadOnly.AutoCheck = False
        Me.cbReadOnly.AutoSize = True
        Me.cbReadOnly.Code = Nothing
        Me.cbReadOnly.Editable = False
        Me.cbReadOnly.FitToGrid = False
        Me.cbReadOnly.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbReadOnly.FixLanguage = False
        Me.cbReadOnly.Glass = False
        Me.cbReadOnly.HelpKeyword = Nothing
        Me.cbReadOnly.HelpNamespace = Nothing
        Me.cbReadOnly.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbReadOnly.HelpString = Nothing
        Me.cbReadOnly.Location = New System.Drawing.Point(623, 50)
        Me.cbReadOnly.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbReadOnly.Mark = False
        Me.cbReadOnly.Name = "cbReadOnly"
        Me.cbReadOnly.OldName = ""
        Me.cbReadOnly.ReducedEditable = False
        Me.cbReadOnly.ShowHelp = False
        Me.cbReadOnly.Size = New System.Drawing.Size(15, 14)
        Me.cbReadOnly.TabIndex = 11
        Me.cbReadOnly.TextOnlyEditable = False
        Me.cbReadOnly.ToolTipText = ""
        Me.cbReadOnly.UseVisualStyleBackColor = True
        '
        'lbReadOnly
        '
        Me.lbReadOnly.Editable = False
        Me.lbReadOnly.FitToGrid = False
        Me.lbReadOnly.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReadOnly.FixLanguage = False
        Me.lbReadOnly.Glass = False
        Me.lbReadOnly.Heading = False
        Me.lbReadOnly.HelpKeyword = Nothing
        Me.lbReadOnly.HelpNamespace = Nothing
        Me.lbReadOnly.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReadOnly.HelpString = Nothing
        Me.lbReadOnly.Location = New System.Drawing.Point(382, 48)
        Me.lbReadOnly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbReadOnly.Mark = False
        Me.lbReadOnly.Name = "lbReadOnly"
        Me.lbReadOnly.ReducedEditable = False
        Me.lbReadOnly.ShowHelp = False
        Me.lbReadOnly.Size = New System.Drawing.Size(227, 18)
        Me.lbReadOnly.TabIndex = 10
        Me.lbReadOnly.Text = "Schreibgeschützte Programmumgebung"
        Me.lbReadOnly.TextOnlyEditable = False
        '
        'pbIntranetUpdate
        '
        Me.pbIntranetUpdate.AutoEllipsis = True
        Me.pbIntranetUpdate.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbIntranetUpdate.Code = Nothing
        Me.pbIntranetUpdate.Editable = False
        Me.pbIntranetUpdate.File = Nothing
        Me.pbIntranetUpdate.FileFilter = Nothing
        Me.pbIntranetUpdate.FitToGrid = False
        Me.pbIntranetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbIntranetUpdate.FixLanguage = False
        Me.pbIntranetUpdate.HelpKeyword = Nothing
        Me.pbIntranetUpdate.HelpNamespace = ""
        Me.pbIntranetUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbIntranetUpdate.HelpString = ""
        Me.pbIntranetUpdate.Image = CType(resources.GetObject("pbIntranetUpdate.Image"), System.Drawing.Image)
        Me.pbIntranetUpdate.Location = New System.Drawing.Point(334, 44)
        Me.pbIntranetUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbIntranetUpdate.Mark = False
        Me.pbIntranetUpdate.Name = "pbIntranetUpdate"
        Me.pbIntranetUpdate.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbIntranetUpdate.ReducedEditable = False
        Me.pbIntranetUpdate.Report = Nothing
        Me.pbIntranetUpdate.ShowHelp = False
        Me.pbIntranetUpdate.Size = New System.Drawing.Size(28, 28)
        Me.pbIntranetUpdate.TabIndex = 9
        Me.pbIntranetUpdate.TextOnlyEditable = False
        Me.pbIntranetUpdate.ToolTipText = "Version"
        Me.pbIntranetUpdate.TransparentColor = "#D4D0C8"
        Me.pbIntranetUpdate.UserdefindPicture = Nothing
        Me.pbIntranetUpdate.UseVisualStyleBackColor = True
        Me.pbIntranetUpdate.Valence = 0
        '
        'lbIntranetUpdate
        '
        Me.lbIntranetUpdate.Editable = False
        Me.lbIntranetUpdate.FitToGrid = False
        Me.lbIntranetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIntranetUpdate.FixLanguage = False
        Me.lbIntranetUpdate.Glass = False
        Me.lbIntranetUpdate.Heading = False
        Me.lbIntranetUpdate.HelpKeyword = Nothing
        Me.lbIntranetUpdate.HelpNamespace = Nothing
        Me.lbIntranetUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIntranetUpdate.HelpString = Nothing
        Me.lbIntranetUpdate.Location = New System.Drawing.Point(184, 48)
        Me.lbIntranetUpdate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbIntranetUpdate.Mark = False
        Me.lbIntranetUpdate.Name = "lbIntranetUpdate"
        Me.lbIntranetUpdate.ReducedEditable = False
        Me.lbIntranetUpdate.ShowHelp = False
        Me.lbIntranetUpdate.Size = New System.Drawing.Size(119, 18)
        Me.lbIntranetUpdate.TabIndex = 8
        Me.lbIntranetUpdate.Text = "Intranetupdate"
        Me.lbIntranetUpdate.TextOnlyEditable = False
        '
        'pbLocalOptions
        '
        Me.pbLocalOptions.AutoEllipsis = True
        Me.pbLocalOptions.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbLocalOptions.Code = Nothing
        Me.pbLocalOptions.Editable = False
        Me.pbLocalOptions.File = Nothing
        Me.pbLocalOptions.FileFilter = Nothing
        Me.pbLocalOptions.FitToGrid = False
        Me.pbLocalOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbLocalOptions.FixLanguage = False
        Me.pbLocalOptions.HelpKeyword = Nothing
        Me.pbLocalOptions.HelpNamespace = ""
        Me.pbLocalOptions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbLocalOptions.HelpString = ""
        Me.pbLocalOptions.Image = CType(resources.GetObject("pbLocalOptions.Image"), System.Drawing.Image)
        Me.pbLocalOptions.Location = New System.Drawing.Point(617, 14)
        Me.pbLocalOptions.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbLocalOptions.Mark = False
        Me.pbLocalOptions.Name = "pbLocalOptions"
        Me.pbLocalOptions.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbLocalOptions.ReducedEditable = False
        Me.pbLocalOptions.Report = Nothing
        Me.pbLocalOptions.ShowHelp = False
        Me.pbLocalOptions.Size = New System.Drawing.Size(28, 28)
        Me.pbLocalOptions.TabIndex = 5
        Me.pbLocalOptions.TextOnlyEditable = False
        Me.pbLocalOptions.ToolTipText = "Ordner öffnen"
        Me.pbLocalOptions.TransparentColor = "#D4D0C8"
        Me.pbLocalOptions.UserdefindPicture = Nothing
        Me.pbLocalOptions.UseVisualStyleBackColor = True
        Me.pbLocalOptions.Valence = 0
        '
        'lbLocalOptions
        '
        Me.lbLocalOptions.Editable = False
        Me.lbLocalOptions.FitToGrid = False
        Me.lbLocalOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLocalOptions.FixLanguage = False
        Me.lbLocalOptions.Glass = False
        Me.lbLocalOptions.Heading = False
        Me.lbLocalOptions.HelpKeyword = Nothing
        Me.lbLocalOptions.HelpNamespace = Nothing
        Me.lbLocalOptions.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLocalOptions.HelpString = Nothing
        Me.lbLocalOptions.Location = New System.Drawing.Point(382, 18)
        Me.lbLocalOptions.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbLocalOptions.Mark = False
        Me.lbLocalOptions.Name = "lbLocalOptions"
        Me.lbLocalOptions.ReducedEditable = False
        Me.lbLocalOptions.ShowHelp = False
        Me.lbLocalOptions.Size = New System.Drawing.Size(212, 18)
        Me.lbLocalOptions.TabIndex = 4
        Me.lbLocalOptions.Text = "Individuelle Benutzereinstellungen"
        Me.lbLocalOptions.TextOnlyEditable = False
        '
        'pbInternetUpdate
        '
        Me.pbInternetUpdate.AutoEllipsis = True
        Me.pbInternetUpdate.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbInternetUpdate.Code = Nothing
        Me.pbInternetUpdate.Editable = False
        Me.pbInternetUpdate.File = Nothing
        Me.pbInternetUpdate.FileFilter = Nothing
        Me.pbInternetUpdate.FitToGrid = False
        Me.pbInternetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbInternetUpdate.FixLanguage = False
        Me.pbInternetUpdate.HelpKeyword = Nothing
        Me.pbInternetUpdate.HelpNamespace = ""
        Me.pbInternetUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbInternetUpdate.HelpString = ""
        Me.pbInternetUpdate.Image = CType(resources.GetObject("pbInternetUpdate.Image"), System.Drawing.Image)
        Me.pbInternetUpdate.Location = New System.Drawing.Point(140, 44)
        Me.pbInternetUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbInternetUpdate.Mark = False
        Me.pbInternetUpdate.Name = "pbInternetUpdate"
        Me.pbInternetUpdate.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbInternetUpdate.ReducedEditable = False
        Me.pbInternetUpdate.Report = Nothing
        Me.pbInternetUpdate.ShowHelp = False
        Me.pbInternetUpdate.Size = New System.Drawing.Size(28, 28)
        Me.pbInternetUpdate.TabIndex = 7
        Me.pbInternetUpdate.TextOnlyEditable = False
        Me.pbInternetUpdate.ToolTipText = "Version"
        Me.pbInternetUpdate.TransparentColor = "#D4D0C8"
        Me.pbInternetUpdate.UserdefindPicture = Nothing
        Me.pbInternetUpdate.UseVisualStyleBackColor = True
        Me.pbInternetUpdate.Valence = 0
        '
        'lbInternetUpdate
        '
        Me.lbInternetUpdate.Editable = False
        Me.lbInternetUpdate.FitToGrid = False
        Me.lbInternetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInternetUpdate.FixLanguage = False
        Me.lbInternetUpdate.Glass = False
        Me.lbInternetUpdate.Heading = False
        Me.lbInternetUpdate.HelpKeyword = Nothing
        Me.lbInternetUpdate.HelpNamespace = Nothing
        Me.lbInternetUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInternetUpdate.HelpString = Nothing
        Me.lbInternetUpdate.Location = New System.Drawing.Point(14, 48)
        Me.lbInternetUpdate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbInternetUpdate.Mark = False
        Me.lbInternetUpdate.Name = "lbInternetUpdate"
        Me.lbInternetUpdate.ReducedEditable = False
        Me.lbInternetUpdate.ShowHelp = False
        Me.lbInternetUpdate.Size = New System.Drawing.Size(119, 18)
        Me.lbInternetUpdate.TabIndex = 6
        Me.lbInternetUpdate.Text = "Internetupdate"
        Me.lbInternetUpdate.TextOnlyEditable = False
        '
        'pbChangeLanguage
        '
        Me.pbChangeLanguage.AutoEllipsis = True
        Me.pbChangeLanguage.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbChangeLanguage.Code = Nothing
        Me.pbChangeLanguage.Editable = False
        Me.pbChangeLanguage.File = Nothing
        Me.pbChangeLanguage.FileFilter = Nothing
        Me.pbChangeLanguage.FitToGrid = False
        Me.pbChangeLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbChangeLanguage.FixLanguage = False
        Me.pbChangeLanguage.HelpKeyword = Nothing
        Me.pbChangeLanguage.HelpNamespace = ""
        Me.pbChangeLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbChangeLanguage.HelpString = ""
        Me.pbChangeLanguage.Image = CType(resources.GetObject("pbChangeLanguage.Image"), System.Drawing.Image)
        Me.pbChangeLanguage.Location = New System.Drawing.Point(140, 14)
        Me.pbChangeLanguage.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbChangeLanguage.Mark = False
        Me.pbChangeLanguage.Name = "pbChangeLanguage"
        Me.pbChangeLanguage.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbChangeLanguage.ReducedEditable = False
        Me.pbChangeLanguage.Report = Nothing
        Me.pbChangeLanguage.ShowHelp = False
        Me.pbChangeLanguage.Size = New System.Drawing.Size(28, 28)
        Me.pbChangeLanguage.TabIndex = 1
        Me.pbChangeLanguage.TextOnlyEditable = False
        Me.pbChangeLanguage.ToolTipText = "Verfügbare Sprachen anzeigen"
        Me.pbChangeLanguage.TransparentColor = "#D4D0C8"
        Me.pbChangeLanguage.UserdefindPicture = Nothing
        Me.pbChangeLanguage.UseVisualStyleBackColor = True
        Me.pbChangeLanguage.Valence = 0
        '
        'lbChangeLanguage
        '
        Me.lbChangeLanguage.Editable = False
        Me.lbChangeLanguage.FitToGrid = False
        Me.lbChangeLanguage.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbChangeLanguage.FixLanguage = False
        Me.lbChangeLanguage.Glass = False
        Me.lbChangeLanguage.Heading = False
        Me.lbChangeLanguage.HelpKeyword = Nothing
        Me.lbChangeLanguage.HelpNamespace = Nothing
        Me.lbChangeLanguage.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbChangeLanguage.HelpString = Nothing
        Me.lbChangeLanguage.Location = New System.Drawing.Point(14, 18)
        Me.lbChangeLanguage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbChangeLanguage.Mark = False
        Me.lbChangeLanguage.Name = "lbChangeLanguage"
        Me.lbChangeLanguage.ReducedEditable = False
        Me.lbChangeLanguage.ShowHelp = False
        Me.lbChangeLanguage.Size = New System.Drawing.Size(119, 18)
        Me.lbChangeLanguage.TabIndex = 0
        Me.lbChangeLanguage.Text = "Sprache wechseln"
        Me.lbChangeLanguage.TextOnlyEditable = False
        '
        'pbDbPermission
        '
        Me.pbDbPermission.AutoEllipsis = True
        Me.pbDbPermission.ButtonType = Controls1.PushButton.eButtonType.Common
        Me.pbDbPermission.Code = Nothing
        Me.pbDbPermission.Editable = False
        Me.pbDbPermission.File = Nothing
        Me.pbDbPermission.FileFilter = Nothing
        Me.pbDbPermission.FitToGrid = False
        Me.pbDbPermission.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDbPermission.FixLanguage = False
        Me.pbDbPermission.HelpKeyword = Nothing
        Me.pbDbPermission.HelpNamespace = ""
        Me.pbDbPermission.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDbPermission.HelpString = ""
        Me.pbDbPermission.Image = CType(resources.GetObject("pbDbPermission.Image"), System.Drawing.Image)
        Me.pbDbPermission.Location = New System.Drawing.Point(334, 14)
        Me.pbDbPermission.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDbPermission.Mark = False
        Me.pbDbPermission.Name = "pbDbPermission"
        Me.pbDbPermission.Picture = Controls1.PushButton.ePicture.Folder
        Me.pbDbPermission.ReducedEditable = False
        Me.pbDbPermission.Report = Nothing
        Me.pbDbPermission.ShowHelp = False
        Me.pbDbPermission.Size = New System.Drawing.Size(28, 28)
        Me.pbDbPermission.TabIndex = 3
        Me.pbDbPermission.TextOnlyEditable = False
        Me.pbDbPermission.ToolTipText = ""
        Me.pbDbPermission.TransparentColor = "#D4D0C8"
        Me.pbDbPermission.UserdefindPicture = Nothing
        Me.pbDbPermission.UseVisualStyleBackColor = True
        Me.pbDbPermission.Valence = 0
        '
        'lbDbPermission
        '
        Me.lbDbPermission.Editable = False
        Me.lbDbPermission.FitToGrid = False
        Me.lbDbPermission.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDbPermission.FixLanguage = False
        Me.lbDbPermission.Glass = False
        Me.lbDbPermission.Heading = False
        Me.lbDbPermission.HelpKeyword = Nothing
        Me.lbDbPermission.HelpNamespace = Nothing
        Me.lbDbPermission.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDbPermission.HelpString = Nothing
        Me.lbDbPermission.Location = New System.Drawing.Point(184, 18)
        Me.lbDbPermission.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDbPermission.Mark = False
        Me.lbDbPermission.Name = "lbDbPermission"
        Me.lbDbPermission.ReducedEditable = False
        Me.lbDbPermission.ShowHelp = False
        Me.lbDbPermission.Size = New System.Drawing.Size(141, 18)
        Me.lbDbPermission.TabIndex = 2
        Me.lbDbPermission.Text = "Datenbankänderungen"
        Me.lbDbPermission.TextOnlyEditable = False
        '
        'pbProtocol
        '
        Me.pbProtocol.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbProtocol.AutoEllipsis = True
        Me.pbProtocol.ButtonType = Controls1.PushButton.eButtonType.Common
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
        Me.pbProtocol.Location = New System.Drawing.Point(14, 539)
        Me.pbProtocol.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbProtocol.Mark = False
        Me.pbProtocol.Name = "pbProtocol"
        Me.pbProtocol.Picture = Controls1.PushButton.ePicture.None
        Me.pbProtocol.ReducedEditable = False
        Me.pbProtocol.Report = Nothing
        Me.pbProtocol.ShowHelp = False
        Me.pbProtocol.Size = New System.Drawing.Size(344, 28)
        Me.pbProtocol.TabIndex = 3
        Me.pbProtocol.Text = "Protokoll  erstellen"
        Me.pbProtocol.TextOnlyEditable = False
        Me.pbProtocol.ToolTipText = ""
        Me.pbProtocol.TransparentColor = "#D4D0C8"
        Me.pbProtocol.UserdefindPicture = Nothing
        Me.pbProtocol.UseVisualStyleBackColor = True
        Me.pbProtocol.Valence = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadUserPermission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 601)
        Me.Controls.Add(Me.pbProtocol)
        Me.Controls.Add(Me.frMisc)
        Me.Controls.Add(Me.frFolderPermission)
        Me.Controls.Add(Me.frUser)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WadUserPermission"
        Me.Text = "Benutzerberechtigungen"
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.frUser.ResumeLayout(False)
        Me.frUser.PerformLayout()
        Me.frFolderPermission.ResumeLayout(False)
        Me.frFolderPermission.PerformLayout()
        Me.frMisc.ResumeLayout(False)
        Me.frMisc.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
