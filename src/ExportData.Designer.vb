<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExportData))
        Me.bgwCopy = New System.ComponentModel.BackgroundWorker()
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.pbStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.frLogin = New Controls1.Frame()
        Me.cbPassword = New Controls1.CheckBox()
        Me.dfPassword = New Controls1.DataField()
        Me.lbPassword = New Controls1.Label()
        Me.pbOk = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.frExport = New Controls1.Frame()
        Me.lbDate = New Controls1.Label()
        Me.cbDate = New Controls1.CheckBox()
        Me.coReport = New Controls1.ComboBox()
        Me.lbReport = New Controls1.Label()
        Me.cbDeleteOnly = New Controls1.CheckBox()
        Me.lbFrom = New Controls1.Label()
        Me.lbDelete = New Controls1.Label()
        Me.lbTo = New Controls1.Label()
        Me.cbDelete = New Controls1.CheckBox()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.lbDeleteOnly = New Controls1.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.tssStatusStrip.SuspendLayout()
        Me.frLogin.SuspendLayout()
        Me.frExport.SuspendLayout()
        Me.SuspendLayout()
        '
        'bgwCopy
        '
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbStatus, Me.lbStatus})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 303)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatusStrip.Size = New System.Drawing.Size(442, 24)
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
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39, 19)
        Me.lbStatus.Text = "Status"
        '
        'frLogin
        '
        Me.frLogin.Controls.Add(Me.cbPassword)
        Me.frLogin.Controls.Add(Me.dfPassword)
        Me.frLogin.Controls.Add(Me.lbPassword)
        Me.frLogin.Editable = False
        Me.frLogin.FitToGrid = False
        Me.frLogin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLogin.FixLanguage = False
        Me.frLogin.Glass = False
        Me.frLogin.Location = New System.Drawing.Point(15, 178)
        Me.frLogin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.Mark = False
        Me.frLogin.Name = "frLogin"
        Me.frLogin.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.ReducedEditable = False
        Me.frLogin.Root = False
        Me.frLogin.Size = New System.Drawing.Size(412, 83)
        Me.frLogin.TabIndex = 1
        Me.frLogin.TabStop = False
        Me.frLogin.Text = "Dateiverschlüsselung"
        Me.frLogin.TextOnlyEditable = False
        Me.frLogin.TranslateDeleteQuestion = ""
        '
        'cbPassword
        '
        Me.cbPassword.AutoSize = True
        Me.cbPassword.Code = Nothing
        Me.cbPassword.Editable = False
        Me.cbPassword.FitToGrid = False
        Me.cbPassword.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPassword.FixLanguage = False
        Me.cbPassword.Glass = False
        Me.cbPassword.HelpKeyword = Nothing
        Me.cbPassword.HelpNamespace = Nothing
        Me.cbPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPassword.HelpString = Nothing
        Me.cbPassword.Location = New System.Drawing.Point(105, 53)
        Me.cbPassword.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbPassword.Mark = False
        Me.cbPassword.Name = "cbPassword"
        Me.cbPassword.OldName = ""
        Me.cbPassword.ReducedEditable = False
        Me.cbPassword.ShowHelp = False
        Me.cbPassword.Size = New System.Drawing.Size(127, 19)
        Me.cbPassword.TabIndex = 2
        Me.cbPassword.Text = "Kennwort anzeigen"
        Me.cbPassword.TextOnlyEditable = False
        Me.cbPassword.ToolTipText = ""
        Me.cbPassword.UseVisualStyleBackColor = True
        '
        'dfPassword
        '
        Me.dfPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPassword.AutoTime = False
        Me.dfPassword.BackColor = System.Drawing.SystemColors.Window
        Me.dfPassword.Code = Nothing
        Me.dfPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPassword.DataFieldType = Controls1.DataField.eFieldType.Generic
        Me.dfPassword.Editable = False
        Me.dfPassword.ErrorProvider = True
        Me.dfPassword.FieldType = Controls1.DataField.eFieldType2.Generic
        Me.dfPassword.FitToGrid = False
        Me.dfPassword.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPassword.FixLanguage = False
        Me.dfPassword.Format = ""
        Me.dfPassword.HelpKeyword = Nothing
        Me.dfPassword.HelpNamespace = Nothing
        Me.dfPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPassword.HelpString = Nothing
        Me.dfPassword.Location = New System.Drawing.Point(105, 22)
        Me.dfPassword.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPassword.Mark = False
        Me.dfPassword.Mask = ""
        Me.dfPassword.MaxValue = 0.0R
        Me.dfPassword.MinValue = 0.0R
        Me.dfPassword.Name = "dfPassword"
        Me.dfPassword.OldName = ""
        Me.dfPassword.PrimaryKey = False
        Me.dfPassword.PrimaryKeyIndex = 0
        Me.dfPassword.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPassword.ReadOnlyField = False
        Me.dfPassword.ReducedEditable = False
        Me.dfPassword.ShowHelp = False
        Me.dfPassword.Size = New System.Drawing.Size(282, 23)
        Me.dfPassword.SubMask = ""
        Me.dfPassword.TabIndex = 1
        Me.dfPassword.TextOnlyEditable = False
        Me.dfPassword.ToolTipText = ""
        Me.dfPassword.UseSystemPasswordChar = True
        Me.dfPassword.Valence = 0
        Me.dfPassword.Value = ""
        '
        'lbPassword
        '
        Me.lbPassword.Editable = False
        Me.lbPassword.FitToGrid = False
        Me.lbPassword.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPassword.FixLanguage = False
        Me.lbPassword.Glass = False
        Me.lbPassword.Heading = False
        Me.lbPassword.HelpKeyword = Nothing
        Me.lbPassword.HelpNamespace = Nothing
        Me.lbPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPassword.HelpString = Nothing
        Me.lbPassword.Location = New System.Drawing.Point(19, 25)
        Me.lbPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPassword.Mark = False
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.ReducedEditable = False
        Me.lbPassword.ShowHelp = False
        Me.lbPassword.Size = New System.Drawing.Size(79, 21)
        Me.lbPassword.TabIndex = 0
        Me.lbPassword.Text = "&Kennwort"
        Me.lbPassword.TextOnlyEditable = False
        '
        'pbOk
        '
        Me.pbOk.AutoEllipsis = True
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.Generic
        Me.pbOk.Code = Nothing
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
        Me.pbOk.Location = New System.Drawing.Point(245, 268)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.Generic
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(88, 27)
        Me.pbOk.TabIndex = 3
        Me.pbOk.Text = "&Ok"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = True
        Me.pbOk.Valence = 0
        '
        'pbCancel
        '
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Generic
        Me.pbCancel.Code = Nothing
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
        Me.pbCancel.Location = New System.Drawing.Point(340, 268)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Generic
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(88, 27)
        Me.pbCancel.TabIndex = 4
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'frExport
        '
        Me.frExport.Controls.Add(Me.lbDate)
        Me.frExport.Controls.Add(Me.cbDate)
        Me.frExport.Controls.Add(Me.coReport)
        Me.frExport.Controls.Add(Me.lbReport)
        Me.frExport.Controls.Add(Me.cbDeleteOnly)
        Me.frExport.Controls.Add(Me.lbFrom)
        Me.frExport.Controls.Add(Me.lbDelete)
        Me.frExport.Controls.Add(Me.lbTo)
        Me.frExport.Controls.Add(Me.cbDelete)
        Me.frExport.Controls.Add(Me.dtpFrom)
        Me.frExport.Controls.Add(Me.lbDeleteOnly)
        Me.frExport.Controls.Add(Me.dtpTo)
        Me.frExport.Editable = False
        Me.frExport.FitToGrid = False
        Me.frExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frExport.FixLanguage = False
        Me.frExport.Glass = False
        Me.frExport.Location = New System.Drawing.Point(14, 14)
        Me.frExport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frExport.Mark = False
        Me.frExport.Name = "frExport"
        Me.frExport.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frExport.ReducedEditable = False
        Me.frExport.Root = False
        Me.frExport.Size = New System.Drawing.Size(413, 156)
        Me.frExport.TabIndex = 0
        Me.frExport.TabStop = False
        Me.frExport.TextOnlyEditable = False
        Me.frExport.TranslateDeleteQuestion = ""
        '
        'lbDate
        '
        Me.lbDate.AutoSize = True
        Me.lbDate.Editable = False
        Me.lbDate.FitToGrid = False
        Me.lbDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDate.FixLanguage = False
        Me.lbDate.Glass = False
        Me.lbDate.Heading = False
        Me.lbDate.HelpKeyword = Nothing
        Me.lbDate.HelpNamespace = Nothing
        Me.lbDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDate.HelpString = Nothing
        Me.lbDate.Location = New System.Drawing.Point(22, 54)
        Me.lbDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDate.Mark = False
        Me.lbDate.Name = "lbDate"
        Me.lbDate.ReducedEditable = False
        Me.lbDate.ShowHelp = False
        Me.lbDate.Size = New System.Drawing.Size(123, 15)
        Me.lbDate.TabIndex = 2
        Me.lbDate.Text = "Aktualisierungsdatum"
        Me.lbDate.TextOnlyEditable = False
        '
        'cbDate
        '
        Me.cbDate.AutoSize = True
        Me.cbDate.Code = Nothing
        Me.cbDate.Editable = False
        Me.cbDate.FitToGrid = False
        Me.cbDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDate.FixLanguage = False
        Me.cbDate.Glass = False
        Me.cbDate.HelpKeyword = Nothing
        Me.cbDate.HelpNamespace = Nothing
        Me.cbDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDate.HelpString = Nothing
        Me.cbDate.Location = New System.Drawing.Point(194, 54)
        Me.cbDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDate.Mark = False
        Me.cbDate.Name = "cbDate"
        Me.cbDate.OldName = ""
        Me.cbDate.ReducedEditable = False
        Me.cbDate.ShowHelp = False
        Me.cbDate.Size = New System.Drawing.Size(15, 14)
        Me.cbDate.TabIndex = 3
        Me.cbDate.TextOnlyEditable = False
        Me.cbDate.ToolTipText = ""
        Me.cbDate.UseVisualStyleBackColor = True
        '
        'coReport
        '
        Me.coReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coReport.AutoCompleteCustomSource.AddRange(New String() {"SQLite", "Access", "SQL Server", "MySql "})
        Me.coReport.AutoCompleteInList = False
        Me.coReport.BackColor = System.Drawing.SystemColors.Window
        Me.coReport.Code = Nothing
        Me.coReport.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.coReport.DropDownListAlternativeDrawMode = True
        Me.coReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coReport.Editable = False
        Me.coReport.FitToGrid = False
        Me.coReport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coReport.FixLanguage = False
        Me.coReport.FormattingEnabled = True
        Me.coReport.HelpKeyword = Nothing
        Me.coReport.HelpNamespace = Nothing
        Me.coReport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coReport.HelpString = Nothing
        Me.coReport.LanguageBox = False
        Me.coReport.Location = New System.Drawing.Point(106, 15)
        Me.coReport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coReport.Mark = False
        Me.coReport.Name = "coReport"
        Me.coReport.NoTextSearchPatch = False
        Me.coReport.OldName = ""
        Me.coReport.PrimaryKey = False
        Me.coReport.PrimaryKeyIndex = 0
        Me.coReport.PrimayKeyList = False
        Me.coReport.PrimayKeyListEmptyEntry = False
        Me.coReport.ReadOnly = False
        Me.coReport.ReducedEditable = False
        Me.coReport.ShowHelp = False
        Me.coReport.Size = New System.Drawing.Size(282, 24)
        Me.coReport.SqlStatement = Nothing
        Me.coReport.TabIndex = 1
        Me.coReport.TextOnlyEditable = False
        Me.coReport.ToolTipText = ""
        '
        'lbReport
        '
        Me.lbReport.AutoSize = True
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
        Me.lbReport.Location = New System.Drawing.Point(22, 18)
        Me.lbReport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbReport.Mark = False
        Me.lbReport.Name = "lbReport"
        Me.lbReport.ReducedEditable = False
        Me.lbReport.ShowHelp = False
        Me.lbReport.Size = New System.Drawing.Size(42, 15)
        Me.lbReport.TabIndex = 0
        Me.lbReport.Text = "Report"
        Me.lbReport.TextOnlyEditable = False
        '
        'cbDeleteOnly
        '
        Me.cbDeleteOnly.AutoSize = True
        Me.cbDeleteOnly.Code = Nothing
        Me.cbDeleteOnly.Editable = False
        Me.cbDeleteOnly.FitToGrid = False
        Me.cbDeleteOnly.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDeleteOnly.FixLanguage = False
        Me.cbDeleteOnly.Glass = False
        Me.cbDeleteOnly.HelpKeyword = Nothing
        Me.cbDeleteOnly.HelpNamespace = Nothing
        Me.cbDeleteOnly.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDeleteOnly.HelpString = Nothing
        Me.cbDeleteOnly.Location = New System.Drawing.Point(371, 118)
        Me.cbDeleteOnly.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDeleteOnly.Mark = False
        Me.cbDeleteOnly.Name = "cbDeleteOnly"
        Me.cbDeleteOnly.OldName = ""
        Me.cbDeleteOnly.ReducedEditable = False
        Me.cbDeleteOnly.ShowHelp = False
        Me.cbDeleteOnly.Size = New System.Drawing.Size(15, 14)
        Me.cbDeleteOnly.TabIndex = 11
        Me.cbDeleteOnly.TextOnlyEditable = False
        Me.cbDeleteOnly.ToolTipText = ""
        Me.cbDeleteOnly.UseVisualStyleBackColor = True
        '
        'lbFrom
        '
        Me.lbFrom.AutoSize = True
        Me.lbFrom.Editable = False
        Me.lbFrom.FitToGrid = False
        Me.lbFrom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFrom.FixLanguage = False
        Me.lbFrom.Glass = False
        Me.lbFrom.Heading = False
        Me.lbFrom.HelpKeyword = Nothing
        Me.lbFrom.HelpNamespace = Nothing
        Me.lbFrom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFrom.HelpString = Nothing
        Me.lbFrom.Location = New System.Drawing.Point(22, 87)
        Me.lbFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFrom.Mark = False
        Me.lbFrom.Name = "lbFrom"
        Me.lbFrom.ReducedEditable = False
        Me.lbFrom.ShowHelp = False
        Me.lbFrom.Size = New System.Drawing.Size(27, 15)
        Me.lbFrom.TabIndex = 4
        Me.lbFrom.Text = "von"
        Me.lbFrom.TextOnlyEditable = False
        '
        'lbDelete
        '
        Me.lbDelete.AutoSize = True
        Me.lbDelete.Editable = False
        Me.lbDelete.FitToGrid = False
        Me.lbDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDelete.FixLanguage = False
        Me.lbDelete.Glass = False
        Me.lbDelete.Heading = False
        Me.lbDelete.HelpKeyword = Nothing
        Me.lbDelete.HelpNamespace = Nothing
        Me.lbDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDelete.HelpString = Nothing
        Me.lbDelete.Location = New System.Drawing.Point(22, 119)
        Me.lbDelete.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDelete.Mark = False
        Me.lbDelete.Name = "lbDelete"
        Me.lbDelete.ReducedEditable = False
        Me.lbDelete.ShowHelp = False
        Me.lbDelete.Size = New System.Drawing.Size(77, 15)
        Me.lbDelete.TabIndex = 8
        Me.lbDelete.Text = "inkl. gelöscht"
        Me.lbDelete.TextOnlyEditable = False
        '
        'lbTo
        '
        Me.lbTo.AutoSize = True
        Me.lbTo.Editable = False
        Me.lbTo.FitToGrid = False
        Me.lbTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTo.FixLanguage = False
        Me.lbTo.Glass = False
        Me.lbTo.Heading = False
        Me.lbTo.HelpKeyword = Nothing
        Me.lbTo.HelpNamespace = Nothing
        Me.lbTo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTo.HelpString = Nothing
        Me.lbTo.Location = New System.Drawing.Point(238, 87)
        Me.lbTo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTo.Mark = False
        Me.lbTo.Name = "lbTo"
        Me.lbTo.ReducedEditable = False
        Me.lbTo.ShowHelp = False
        Me.lbTo.Size = New System.Drawing.Size(22, 15)
        Me.lbTo.TabIndex = 6
        Me.lbTo.Text = "bis"
        Me.lbTo.TextOnlyEditable = False
        '
        'cbDelete
        '
        Me.cbDelete.AutoSize = True
        Me.cbDelete.Checked = True
        Me.cbDelete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDelete.Code = Nothing
        Me.cbDelete.Editable = False
        Me.cbDelete.FitToGrid = False
        Me.cbDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDelete.FixLanguage = False
        Me.cbDelete.Glass = False
        Me.cbDelete.HelpKeyword = Nothing
        Me.cbDelete.HelpNamespace = Nothing
        Me.cbDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDelete.HelpString = Nothing
        Me.cbDelete.Location = New System.Drawing.Point(106, 118)
        Me.cbDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDelete.Mark = False
        Me.cbDelete.Name = "cbDelete"
        Me.cbDelete.OldName = ""
        Me.cbDelete.ReducedEditable = False
        Me.cbDelete.ShowHelp = False
        Me.cbDelete.Size = New System.Drawing.Size(15, 14)
        Me.cbDelete.TabIndex = 9
        Me.cbDelete.TextOnlyEditable = False
        Me.cbDelete.ToolTipText = ""
        Me.cbDelete.UseVisualStyleBackColor = True
        '
        'dtpFrom
        '
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(106, 82)
        Me.dtpFrom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(104, 23)
        Me.dtpFrom.TabIndex = 5
        '
        'lbDeleteOnly
        '
        Me.lbDeleteOnly.AutoSize = True
        Me.lbDeleteOnly.Editable = False
        Me.lbDeleteOnly.FitToGrid = False
        Me.lbDeleteOnly.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDeleteOnly.FixLanguage = False
        Me.lbDeleteOnly.Glass = False
        Me.lbDeleteOnly.Heading = False
        Me.lbDeleteOnly.HelpKeyword = Nothing
        Me.lbDeleteOnly.HelpNamespace = Nothing
        Me.lbDeleteOnly.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDeleteOnly.HelpString = Nothing
        Me.lbDeleteOnly.Location = New System.Drawing.Point(238, 119)
        Me.lbDeleteOnly.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDeleteOnly.Mark = False
        Me.lbDeleteOnly.Name = "lbDeleteOnly"
        Me.lbDeleteOnly.ReducedEditable = False
        Me.lbDeleteOnly.ShowHelp = False
        Me.lbDeleteOnly.Size = New System.Drawing.Size(73, 15)
        Me.lbDeleteOnly.TabIndex = 10
        Me.lbDeleteOnly.Text = "nur gelöscht"
        Me.lbDeleteOnly.TextOnlyEditable = False
        '
        'dtpTo
        '
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(284, 82)
        Me.dtpTo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(104, 23)
        Me.dtpTo.TabIndex = 7
        '
        'ExportData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(442, 327)
        Me.Controls.Add(Me.frLogin)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.Controls.Add(Me.frExport)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "ExportData"
        Me.Text = "Datenexport"
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.frLogin.ResumeLayout(False)
        Me.frLogin.PerformLayout()
        Me.frExport.ResumeLayout(False)
        Me.frExport.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frExport As Controls1.Frame
    Friend WithEvents cbDeleteOnly As Controls1.CheckBox
    Friend WithEvents lbFrom As Controls1.Label
    Friend WithEvents lbDelete As Controls1.Label
    Friend WithEvents lbTo As Controls1.Label
    Friend WithEvents cbDelete As Controls1.CheckBox
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbDeleteOnly As Controls1.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents coReport As Controls1.ComboBox
    Friend WithEvents lbReport As Controls1.Label
    Friend WithEvents bgwCopy As System.ComponentModel.BackgroundWorker
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents pbStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents lbDate As Controls1.Label
    Friend WithEvents cbDate As Controls1.CheckBox
    Friend WithEvents frLogin As Controls1.Frame
    Friend WithEvents cbPassword As Controls1.CheckBox
    Friend WithEvents dfPassword As Controls1.DataField
    Friend WithEvents lbPassword As Controls1.Label
End Class
