<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ServerLogin))
        Me.pbCancel = New Controls1.PushButton()
        Me.pbOk = New Controls1.PushButton()
        Me.frLogin = New Controls1.Frame()
        Me.cbTrustServerCertificate = New Controls1.CheckBox()
        Me.cbEncrypt = New Controls1.CheckBox()
        Me.cbIS = New Controls1.CheckBox()
        Me.pbServer = New Controls1.PushButton()
        Me.coServer = New Controls1.ComboBox()
        Me.lbServer = New Controls1.Label()
        Me.dfUser = New Controls1.DataField()
        Me.lbUser = New Controls1.Label()
        Me.dfPassword = New Controls1.DataField()
        Me.lbPassword = New Controls1.Label()
        Me.frLogin.SuspendLayout
        Me.SuspendLayout
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = true
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbCancel.Code = Nothing
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.Editable = false
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = false
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = false
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = Nothing
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = Nothing
        Me.pbCancel.Location = New System.Drawing.Point(243, 208)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = false
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Standard_None
        Me.pbCancel.ReducedEditable = false
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = false
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = false
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = false
        Me.pbCancel.Valence = 0
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.pbOk.AutoEllipsis = true
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbOk.Code = Nothing
        Me.pbOk.Editable = false
        Me.pbOk.File = Nothing
        Me.pbOk.FileFilter = Nothing
        Me.pbOk.FitToGrid = false
        Me.pbOk.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOk.FixLanguage = false
        Me.pbOk.HelpKeyword = Nothing
        Me.pbOk.HelpNamespace = Nothing
        Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOk.HelpString = Nothing
        Me.pbOk.Location = New System.Drawing.Point(8, 208)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = false
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.Standard_None
        Me.pbOk.ReducedEditable = false
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = false
        Me.pbOk.Size = New System.Drawing.Size(84, 28)
        Me.pbOk.TabIndex = 1
        Me.pbOk.Text = "&Ok"
        Me.pbOk.TextOnlyEditable = false
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = false
        Me.pbOk.Valence = 0
        '
        'frLogin
        '
        Me.frLogin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.frLogin.Controls.Add(Me.cbTrustServerCertificate)
        Me.frLogin.Controls.Add(Me.cbEncrypt)
        Me.frLogin.Controls.Add(Me.cbIS)
        Me.frLogin.Controls.Add(Me.pbServer)
        Me.frLogin.Controls.Add(Me.coServer)
        Me.frLogin.Controls.Add(Me.lbServer)
        Me.frLogin.Controls.Add(Me.dfUser)
        Me.frLogin.Controls.Add(Me.lbUser)
        Me.frLogin.Controls.Add(Me.dfPassword)
        Me.frLogin.Controls.Add(Me.lbPassword)
        Me.frLogin.Editable = false
        Me.frLogin.FitToGrid = false
        Me.frLogin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLogin.FixLanguage = false
        Me.frLogin.Glass = false
        Me.frLogin.Location = New System.Drawing.Point(8, 3)
        Me.frLogin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.Mark = false
        Me.frLogin.Name = "frLogin"
        Me.frLogin.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.ReducedEditable = false
        Me.frLogin.Root = false
        Me.frLogin.Size = New System.Drawing.Size(318, 197)
        Me.frLogin.TabIndex = 0
        Me.frLogin.TabStop = false
        Me.frLogin.TextOnlyEditable = false
        Me.frLogin.TranslateDeleteQuestion = ""
        '
        'cbTrustServerCertificate
        '
        Me.cbTrustServerCertificate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cbTrustServerCertificate.AutoSize = true
        Me.cbTrustServerCertificate.Checked = true
        Me.cbTrustServerCertificate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbTrustServerCertificate.Code = Nothing
        Me.cbTrustServerCertificate.Editable = false
        Me.cbTrustServerCertificate.FitToGrid = false
        Me.cbTrustServerCertificate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbTrustServerCertificate.FixLanguage = false
        Me.cbTrustServerCertificate.Glass = false
        Me.cbTrustServerCertificate.HelpKeyword = Nothing
        Me.cbTrustServerCertificate.HelpNamespace = Nothing
        Me.cbTrustServerCertificate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbTrustServerCertificate.HelpString = Nothing
        Me.cbTrustServerCertificate.Location = New System.Drawing.Point(92, 170)
        Me.cbTrustServerCertificate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbTrustServerCertificate.Mark = false
        Me.cbTrustServerCertificate.Name = "cbTrustServerCertificate"
        Me.cbTrustServerCertificate.OldName = ""
        Me.cbTrustServerCertificate.ReducedEditable = false
        Me.cbTrustServerCertificate.ShowHelp = false
        Me.cbTrustServerCertificate.Size = New System.Drawing.Size(189, 19)
        Me.cbTrustServerCertificate.TabIndex = 9
        Me.cbTrustServerCertificate.Text = "Unsignierte Zertifikate zulassen"
        Me.cbTrustServerCertificate.TextOnlyEditable = false
        Me.cbTrustServerCertificate.ToolTipText = ""
        Me.cbTrustServerCertificate.UseVisualStyleBackColor = true
        '
        'cbEncrypt
        '
        Me.cbEncrypt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cbEncrypt.AutoSize = true
        Me.cbEncrypt.Checked = true
        Me.cbEncrypt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbEncrypt.Code = Nothing
        Me.cbEncrypt.Editable = false
        Me.cbEncrypt.FitToGrid = false
        Me.cbEncrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbEncrypt.FixLanguage = false
        Me.cbEncrypt.Glass = false
        Me.cbEncrypt.HelpKeyword = Nothing
        Me.cbEncrypt.HelpNamespace = Nothing
        Me.cbEncrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEncrypt.HelpString = Nothing
        Me.cbEncrypt.Location = New System.Drawing.Point(92, 143)
        Me.cbEncrypt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbEncrypt.Mark = false
        Me.cbEncrypt.Name = "cbEncrypt"
        Me.cbEncrypt.OldName = ""
        Me.cbEncrypt.ReducedEditable = false
        Me.cbEncrypt.ShowHelp = false
        Me.cbEncrypt.Size = New System.Drawing.Size(167, 19)
        Me.cbEncrypt.TabIndex = 8
        Me.cbEncrypt.Text = "Verschlüsselung erzwingen"
        Me.cbEncrypt.TextOnlyEditable = false
        Me.cbEncrypt.ToolTipText = ""
        Me.cbEncrypt.UseVisualStyleBackColor = true
        '
        'cbIS
        '
        Me.cbIS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cbIS.AutoSize = true
        Me.cbIS.Checked = true
        Me.cbIS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbIS.Code = Nothing
        Me.cbIS.Editable = false
        Me.cbIS.FitToGrid = false
        Me.cbIS.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbIS.FixLanguage = false
        Me.cbIS.Glass = false
        Me.cbIS.HelpKeyword = Nothing
        Me.cbIS.HelpNamespace = Nothing
        Me.cbIS.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbIS.HelpString = Nothing
        Me.cbIS.Location = New System.Drawing.Point(92, 117)
        Me.cbIS.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbIS.Mark = false
        Me.cbIS.Name = "cbIS"
        Me.cbIS.OldName = ""
        Me.cbIS.ReducedEditable = false
        Me.cbIS.ShowHelp = false
        Me.cbIS.Size = New System.Drawing.Size(135, 19)
        Me.cbIS.TabIndex = 7
        Me.cbIS.Text = "Integrierte Sicherheit"
        Me.cbIS.TextOnlyEditable = false
        Me.cbIS.ToolTipText = ""
        Me.cbIS.UseVisualStyleBackColor = true
        '
        'pbServer
        '
        Me.pbServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbServer.AutoEllipsis = true
        Me.pbServer.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbServer.Code = Nothing
        Me.pbServer.Editable = false
        Me.pbServer.File = Nothing
        Me.pbServer.FileFilter = Nothing
        Me.pbServer.FitToGrid = false
        Me.pbServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbServer.FixLanguage = false
        Me.pbServer.HelpKeyword = Nothing
        Me.pbServer.HelpNamespace = Nothing
        Me.pbServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbServer.HelpString = Nothing
        Me.pbServer.Image = CType(resources.GetObject("pbServer.Image"),System.Drawing.Image)
        Me.pbServer.Location = New System.Drawing.Point(278, 20)
        Me.pbServer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbServer.Mark = false
        Me.pbServer.Name = "pbServer"
        Me.pbServer.Picture = Controls1.PushButton.ePicture.Standard_Search
        Me.pbServer.ReducedEditable = false
        Me.pbServer.Report = Nothing
        Me.pbServer.ShowHelp = false
        Me.pbServer.Size = New System.Drawing.Size(28, 28)
        Me.pbServer.TabIndex = 2
        Me.pbServer.TextOnlyEditable = false
        Me.pbServer.ToolTipText = "Server suchen"
        Me.pbServer.TransparentColor = "#D4D0C8"
        Me.pbServer.UserdefindPicture = Nothing
        Me.pbServer.UseVisualStyleBackColor = true
        Me.pbServer.Valence = 0
        '
        'coServer
        '
        Me.coServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.coServer.AutoCompleteInList = true
        Me.coServer.BackColor = System.Drawing.SystemColors.Window
        Me.coServer.Code = Nothing
        Me.coServer.DropDownListAlternativeDrawMode = false
        Me.coServer.Editable = false
        Me.coServer.FitToGrid = false
        Me.coServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coServer.FixLanguage = false
        Me.coServer.FormattingEnabled = true
        Me.coServer.HelpKeyword = Nothing
        Me.coServer.HelpNamespace = Nothing
        Me.coServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coServer.HelpString = Nothing
        Me.coServer.LanguageBox = false
        Me.coServer.Location = New System.Drawing.Point(92, 22)
        Me.coServer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coServer.Mark = false
        Me.coServer.Name = "coServer"
        Me.coServer.NoTextSearchPatch = true
        Me.coServer.OldName = ""
        Me.coServer.PrimaryKey = false
        Me.coServer.PrimaryKeyIndex = 0
        Me.coServer.PrimayKeyList = false
        Me.coServer.PrimayKeyListEmptyEntry = false
        Me.coServer.ReadOnly = false
        Me.coServer.ReducedEditable = false
        Me.coServer.ShowHelp = false
        Me.coServer.Size = New System.Drawing.Size(178, 23)
        Me.coServer.SqlStatement = Nothing
        Me.coServer.TabIndex = 1
        Me.coServer.TextOnlyEditable = false
        Me.coServer.ToolTipText = ""
        '
        'lbServer
        '
        Me.lbServer.Editable = false
        Me.lbServer.FitToGrid = false
        Me.lbServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbServer.FixLanguage = false
        Me.lbServer.Glass = false
        Me.lbServer.Heading = false
        Me.lbServer.HelpKeyword = Nothing
        Me.lbServer.HelpNamespace = Nothing
        Me.lbServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbServer.HelpString = Nothing
        Me.lbServer.Location = New System.Drawing.Point(14, 25)
        Me.lbServer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbServer.Mark = false
        Me.lbServer.Name = "lbServer"
        Me.lbServer.ReducedEditable = false
        Me.lbServer.ShowHelp = false
        Me.lbServer.Size = New System.Drawing.Size(103, 21)
        Me.lbServer.TabIndex = 0
        Me.lbServer.Text = "&Server:"
        Me.lbServer.TextOnlyEditable = false
        '
        'dfUser
        '
        Me.dfUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dfUser.AutoTime = false
        Me.dfUser.BackColor = System.Drawing.SystemColors.Window
        Me.dfUser.Code = Nothing
        Me.dfUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfUser.DataFieldType = Controls1.DataField.eFieldType.TextBox
        Me.dfUser.Editable = false
        Me.dfUser.ErrorProvider = true
        Me.dfUser.FieldType = Controls1.DataField.eFieldType2.StringFieldType
        Me.dfUser.FitToGrid = false
        Me.dfUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfUser.FixLanguage = false
        Me.dfUser.Format = ""
        Me.dfUser.HelpKeyword = Nothing
        Me.dfUser.HelpNamespace = Nothing
        Me.dfUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfUser.HelpString = Nothing
        Me.dfUser.Location = New System.Drawing.Point(92, 53)
        Me.dfUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfUser.Mark = false
        Me.dfUser.Mask = ""
        Me.dfUser.MaxValue = 0R
        Me.dfUser.MinValue = 0R
        Me.dfUser.Name = "dfUser"
        Me.dfUser.OldName = ""
        Me.dfUser.PrimaryKey = false
        Me.dfUser.PrimaryKeyIndex = 0
        Me.dfUser.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfUser.ReadOnlyField = false
        Me.dfUser.ReducedEditable = false
        Me.dfUser.ShowHelp = false
        Me.dfUser.Size = New System.Drawing.Size(213, 23)
        Me.dfUser.SubMask = ""
        Me.dfUser.TabIndex = 4
        Me.dfUser.TextOnlyEditable = false
        Me.dfUser.ToolTipText = ""
        Me.dfUser.Valence = 0
        Me.dfUser.Value = ""
        '
        'lbUser
        '
        Me.lbUser.Editable = false
        Me.lbUser.FitToGrid = false
        Me.lbUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbUser.FixLanguage = false
        Me.lbUser.Glass = false
        Me.lbUser.Heading = false
        Me.lbUser.HelpKeyword = Nothing
        Me.lbUser.HelpNamespace = Nothing
        Me.lbUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbUser.HelpString = Nothing
        Me.lbUser.Location = New System.Drawing.Point(14, 57)
        Me.lbUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbUser.Mark = false
        Me.lbUser.Name = "lbUser"
        Me.lbUser.ReducedEditable = false
        Me.lbUser.ShowHelp = false
        Me.lbUser.Size = New System.Drawing.Size(103, 21)
        Me.lbUser.TabIndex = 3
        Me.lbUser.Text = "&Benutzer:"
        Me.lbUser.TextOnlyEditable = false
        '
        'dfPassword
        '
        Me.dfPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dfPassword.AutoTime = false
        Me.dfPassword.BackColor = System.Drawing.SystemColors.Window
        Me.dfPassword.Code = Nothing
        Me.dfPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPassword.DataFieldType = Controls1.DataField.eFieldType.TextBox
        Me.dfPassword.Editable = false
        Me.dfPassword.ErrorProvider = true
        Me.dfPassword.FieldType = Controls1.DataField.eFieldType2.StringFieldType
        Me.dfPassword.FitToGrid = false
        Me.dfPassword.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPassword.FixLanguage = false
        Me.dfPassword.Format = ""
        Me.dfPassword.HelpKeyword = Nothing
        Me.dfPassword.HelpNamespace = Nothing
        Me.dfPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPassword.HelpString = Nothing
        Me.dfPassword.Location = New System.Drawing.Point(92, 83)
        Me.dfPassword.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPassword.Mark = false
        Me.dfPassword.Mask = ""
        Me.dfPassword.MaxValue = 0R
        Me.dfPassword.MinValue = 0R
        Me.dfPassword.Name = "dfPassword"
        Me.dfPassword.OldName = ""
        Me.dfPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dfPassword.PrimaryKey = false
        Me.dfPassword.PrimaryKeyIndex = 0
        Me.dfPassword.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPassword.ReadOnlyField = false
        Me.dfPassword.ReducedEditable = false
        Me.dfPassword.ShowHelp = false
        Me.dfPassword.Size = New System.Drawing.Size(213, 23)
        Me.dfPassword.SubMask = ""
        Me.dfPassword.TabIndex = 6
        Me.dfPassword.TextOnlyEditable = false
        Me.dfPassword.ToolTipText = ""
        Me.dfPassword.UseSystemPasswordChar = true
        Me.dfPassword.Valence = 0
        Me.dfPassword.Value = ""
        '
        'lbPassword
        '
        Me.lbPassword.Editable = false
        Me.lbPassword.FitToGrid = false
        Me.lbPassword.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPassword.FixLanguage = false
        Me.lbPassword.Glass = false
        Me.lbPassword.Heading = false
        Me.lbPassword.HelpKeyword = Nothing
        Me.lbPassword.HelpNamespace = Nothing
        Me.lbPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPassword.HelpString = Nothing
        Me.lbPassword.Location = New System.Drawing.Point(14, 87)
        Me.lbPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPassword.Mark = false
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.ReducedEditable = false
        Me.lbPassword.ShowHelp = false
        Me.lbPassword.Size = New System.Drawing.Size(103, 21)
        Me.lbPassword.TabIndex = 5
        Me.lbPassword.Text = "&Kennwort:"
        Me.lbPassword.TextOnlyEditable = false
        '
        'ServerLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(336, 243)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.frLogin)
        Me.DoubleBuffered = true
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(309, 237)
        Me.Name = "ServerLogin"
        Me.Text = "Server Anmeldung"
        Me.frLogin.ResumeLayout(false)
        Me.frLogin.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents frLogin As Controls1.Frame
    Friend WithEvents lbServer As Controls1.Label
    Friend WithEvents dfUser As Controls1.DataField
    Friend WithEvents lbUser As Controls1.Label
    Friend WithEvents dfPassword As Controls1.DataField
    Friend WithEvents lbPassword As Controls1.Label
    Friend WithEvents coServer As Controls1.ComboBox
    Friend WithEvents pbServer As Controls1.PushButton
    Friend WithEvents cbIS As Controls1.CheckBox
    Friend WithEvents cbTrustServerCertificate As Controls1.CheckBox
    Friend WithEvents cbEncrypt As Controls1.CheckBox
End Class
