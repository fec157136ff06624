<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadChangePWD
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadChangePWD))
        Me.frChangePassword = New Controls1.Frame()
        Me.coUser = New Controls1.ComboBox()
        Me.dfUser = New Controls1.DataField()
        Me.dfPassword1 = New Controls1.DataField()
        Me.dfPassword2 = New Controls1.DataField()
        Me.lbPassword2 = New Controls1.Label()
        Me.lbPassword1 = New Controls1.Label()
        Me.lbOldPassword = New Controls1.Label()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbOk = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.frChangePassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'frChangePassword
        '
        Me.frChangePassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frChangePassword.Controls.Add(Me.coUser)
        Me.frChangePassword.Controls.Add(Me.dfUser)
        Me.frChangePassword.Controls.Add(Me.dfPassword1)
        Me.frChangePassword.Controls.Add(Me.dfPassword2)
        Me.frChangePassword.Controls.Add(Me.lbPassword2)
        Me.frChangePassword.Controls.Add(Me.lbPassword1)
        Me.frChangePassword.Controls.Add(Me.lbOldPassword)
        Me.frChangePassword.FixLanguage = False
        Me.frChangePassword.Glass = False
        Me.frChangePassword.Location = New System.Drawing.Point(8, 0)
        Me.frChangePassword.Name = "frChangePassword"
        Me.frChangePassword.Size = New System.Drawing.Size(352, 94)
        Me.frChangePassword.TabIndex = 0
        Me.frChangePassword.TabStop = False
        '
        'coUser
        '
        Me.coUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coUser.AutoCompleteInList = True
        Me.coUser.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coUser.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coUser.FixLanguage = False
        Me.coUser.FormattingEnabled = True
        Me.coUser.HelpKeyword = Nothing
        Me.coUser.HelpNamespace = Nothing
        Me.coUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coUser.HelpString = Nothing
        Me.coUser.LanguageBox = False
        Me.coUser.Location = New System.Drawing.Point(187, 12)
        Me.coUser.Name = "coUser"
        Me.coUser.ShowHelp = False
        Me.coUser.Size = New System.Drawing.Size(159, 21)
        Me.coUser.TabIndex = 2
        Me.coUser.ToolTipText = ""
        Me.coUser.Visible = False
        '
        'dfUser
        '
        Me.dfUser.AutoTime = False
        Me.dfUser.BackColor = System.Drawing.SystemColors.Control
        Me.dfUser.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfUser.ErrorProvider = True
        Me.dfUser.FixLanguage = False
        Me.dfUser.Format = ""
        Me.dfUser.HelpKeyword = Nothing
        Me.dfUser.HelpNamespace = Nothing
        Me.dfUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfUser.HelpString = Nothing
        Me.dfUser.Location = New System.Drawing.Point(187, 13)
        Me.dfUser.Mask = ""
        Me.dfUser.MaxValue = 0R
        Me.dfUser.MinValue = 0R
        Me.dfUser.Name = "dfUser"
        Me.dfUser.ReadOnly = True
        Me.dfUser.ReadOnlyField = True
        Me.dfUser.ShowHelp = False
        Me.dfUser.Size = New System.Drawing.Size(159, 20)
        Me.dfUser.SubMask = ""
        Me.dfUser.TabIndex = 1
        Me.dfUser.TabStop = False
        Me.dfUser.ToolTipText = ""
        Me.dfUser.Value = ""
        '
        'dfPassword1
        '
        Me.dfPassword1.AutoTime = False
        Me.dfPassword1.BackColor = System.Drawing.SystemColors.Window
        Me.dfPassword1.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfPassword1.ErrorProvider = True
        Me.dfPassword1.FixLanguage = False
        Me.dfPassword1.Format = ""
        Me.dfPassword1.HelpKeyword = Nothing
        Me.dfPassword1.HelpNamespace = Nothing
        Me.dfPassword1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPassword1.HelpString = Nothing
        Me.dfPassword1.Location = New System.Drawing.Point(187, 41)
        Me.dfPassword1.Mask = ""
        Me.dfPassword1.MaxValue = 0R
        Me.dfPassword1.MinValue = 0R
        Me.dfPassword1.Name = "dfPassword1"
        Me.dfPassword1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dfPassword1.ReadOnlyField = False
        Me.dfPassword1.ShowHelp = False
        Me.dfPassword1.Size = New System.Drawing.Size(159, 20)
        Me.dfPassword1.SubMask = ""
        Me.dfPassword1.TabIndex = 4
        Me.dfPassword1.ToolTipText = ""
        Me.dfPassword1.UseSystemPasswordChar = True
        Me.dfPassword1.Value = ""
        '
        'dfPassword2
        '
        Me.dfPassword2.AutoTime = False
        Me.dfPassword2.BackColor = System.Drawing.SystemColors.Window
        Me.dfPassword2.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfPassword2.ErrorProvider = True
        Me.dfPassword2.FixLanguage = False
        Me.dfPassword2.Format = ""
        Me.dfPassword2.HelpKeyword = Nothing
        Me.dfPassword2.HelpNamespace = Nothing
        Me.dfPassword2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPassword2.HelpString = Nothing
        Me.dfPassword2.Location = New System.Drawing.Point(187, 66)
        Me.dfPassword2.Mask = ""
        Me.dfPassword2.MaxValue = 0R
        Me.dfPassword2.MinValue = 0R
        Me.dfPassword2.Name = "dfPassword2"
        Me.dfPassword2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.dfPassword2.ReadOnlyField = False
        Me.dfPassword2.ShowHelp = False
        Me.dfPassword2.Size = New System.Drawing.Size(159, 20)
        Me.dfPassword2.SubMask = ""
        Me.dfPassword2.TabIndex = 6
        Me.dfPassword2.ToolTipText = ""
        Me.dfPassword2.UseSystemPasswordChar = True
        Me.dfPassword2.Value = ""
        '
        'lbPassword2
        '
        Me.lbPassword2.AutoEllipsis = True
        Me.lbPassword2.AutoSize = True
        Me.lbPassword2.FixLanguage = False
        Me.lbPassword2.Glass = False
        Me.lbPassword2.HelpKeyword = Nothing
        Me.lbPassword2.HelpNamespace = Nothing
        Me.lbPassword2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPassword2.HelpString = Nothing
        Me.lbPassword2.Location = New System.Drawing.Point(7, 63)
        Me.lbPassword2.Name = "lbPassword2"
        Me.lbPassword2.ShowHelp = False
        Me.lbPassword2.Size = New System.Drawing.Size(86, 13)
        Me.lbPassword2.TabIndex = 5
        Me.lbPassword2.Text = "&Neues Kennwort"
        '
        'lbPassword1
        '
        Me.lbPassword1.AutoEllipsis = True
        Me.lbPassword1.AutoSize = True
        Me.lbPassword1.FixLanguage = False
        Me.lbPassword1.Glass = False
        Me.lbPassword1.HelpKeyword = Nothing
        Me.lbPassword1.HelpNamespace = Nothing
        Me.lbPassword1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPassword1.HelpString = Nothing
        Me.lbPassword1.Location = New System.Drawing.Point(7, 41)
        Me.lbPassword1.Name = "lbPassword1"
        Me.lbPassword1.ShowHelp = False
        Me.lbPassword1.Size = New System.Drawing.Size(78, 13)
        Me.lbPassword1.TabIndex = 3
        Me.lbPassword1.Text = "&Altes Kennwort"
        '
        'lbOldPassword
        '
        Me.lbOldPassword.AutoEllipsis = True
        Me.lbOldPassword.AutoSize = True
        Me.lbOldPassword.FixLanguage = False
        Me.lbOldPassword.Glass = False
        Me.lbOldPassword.HelpKeyword = Nothing
        Me.lbOldPassword.HelpNamespace = Nothing
        Me.lbOldPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOldPassword.HelpString = Nothing
        Me.lbOldPassword.Location = New System.Drawing.Point(7, 16)
        Me.lbOldPassword.Name = "lbOldPassword"
        Me.lbOldPassword.ShowHelp = False
        Me.lbOldPassword.Size = New System.Drawing.Size(49, 13)
        Me.lbOldPassword.TabIndex = 0
        Me.lbOldPassword.Text = "&Benutzer"
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = Nothing
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = Nothing
        Me.pbCancel.Location = New System.Drawing.Point(285, 100)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(75, 23)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UseVisualStyleBackColor = True
        '
        'pbOk
        '
        Me.pbOk.AutoEllipsis = True
        Me.pbOk.FixLanguage = False
        Me.pbOk.HelpKeyword = Nothing
        Me.pbOk.HelpNamespace = Nothing
        Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOk.HelpString = Nothing
        Me.pbOk.Location = New System.Drawing.Point(8, 100)
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.None
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(75, 23)
        Me.pbOk.TabIndex = 1
        Me.pbOk.Text = "&Ok"
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UseVisualStyleBackColor = True
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadChangePWD
        '
        Me.AcceptButton = Me.pbOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbCancel
        Me.ClientSize = New System.Drawing.Size(368, 128)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frChangePassword)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WadChangePWD"
        Me.Text = "Kennwort ändern"
        Me.frChangePassword.ResumeLayout(False)
        Me.frChangePassword.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frChangePassword As Controls1.Frame
    Friend WithEvents dfPassword1 As Controls1.DataField
    Friend WithEvents dfPassword2 As Controls1.DataField
    Friend WithEvents lbPassword2 As Controls1.Label
    Friend WithEvents lbPassword1 As Controls1.Label
    Friend WithEvents lbOldPassword As Controls1.Label
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents coUser As Controls1.ComboBox
    Friend WithEvents dfUser As Controls1.DataField
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
