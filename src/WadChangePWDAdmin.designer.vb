<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadChangePWDAdmin
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadChangePWDAdmin))
        Me.pbOk = New Controls1.PushButton
        Me.pbCancel = New Controls1.PushButton
        Me.frChangePassword = New Controls1.Frame
        Me.coUser = New Controls1.ComboBox
        Me.dfUser = New Controls1.DataField
        Me.dfPassword1 = New Controls1.DataField
        Me.dfPassword2 = New Controls1.DataField
        Me.lbPassword2 = New Controls1.Label
        Me.lbPassword1 = New Controls1.Label
        Me.lbUser = New Controls1.Label
        Me.frAddUser = New Controls1.Frame
        Me.pbAddUser = New Controls1.PushButton
        Me.dfAddUser = New Controls1.DataField
        Me.dfAddPassword = New Controls1.DataField
        Me.lbAddPassword = New Controls1.Label
        Me.lbAddUser = New Controls1.Label
        Me.frDeleteUser = New Controls1.Frame
        Me.pbDeleteUser = New Controls1.PushButton
        Me.dfDeleteUser = New Controls1.DataField
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.frChangePassword.SuspendLayout()
        Me.frAddUser.SuspendLayout()
        Me.frDeleteUser.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbOk
        '
        Me.pbOk.AutoEllipsis = True
        Me.pbOk.FixLanguage = False
        Me.pbOk.HelpKeyword = Nothing
        Me.pbOk.HelpNamespace = Nothing
        Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOk.HelpString = Nothing
        Me.pbOk.Location = New System.Drawing.Point(10, 101)
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.ePbEmpty
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(208, 23)
        Me.pbOk.TabIndex = 4
        Me.pbOk.Text = "&Kennwort ändern"
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UseVisualStyleBackColor = True
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = Nothing
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = Nothing
        Me.pbCancel.Location = New System.Drawing.Point(332, 324)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.ePbEmpty
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(75, 23)
        Me.pbCancel.TabIndex = 5
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UseVisualStyleBackColor = True
        '
        'frChangePassword
        '
        Me.frChangePassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frChangePassword.Controls.Add(Me.coUser)
        Me.frChangePassword.Controls.Add(Me.dfUser)
        Me.frChangePassword.Controls.Add(Me.pbOk)
        Me.frChangePassword.Controls.Add(Me.dfPassword1)
        Me.frChangePassword.Controls.Add(Me.dfPassword2)
        Me.frChangePassword.Controls.Add(Me.lbPassword2)
        Me.frChangePassword.Controls.Add(Me.lbPassword1)
        Me.frChangePassword.Controls.Add(Me.lbUser)
        Me.frChangePassword.FixLanguage = False
        Me.frChangePassword.Glass = False
        Me.frChangePassword.Location = New System.Drawing.Point(8, 12)
        Me.frChangePassword.Name = "frChangePassword"
        Me.frChangePassword.Size = New System.Drawing.Size(399, 134)
        Me.frChangePassword.TabIndex = 3
        Me.frChangePassword.TabStop = False
        Me.frChangePassword.Text = "Kennwort ändern"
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
        Me.coUser.Location = New System.Drawing.Point(234, 19)
        Me.coUser.Name = "coUser"
        Me.coUser.ReadOnly = False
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
        Me.dfUser.DataFieldType = Controls1.DataField.eFieldType.eFieldTypeNormal
        Me.dfUser.ErrorProvider = True
        Me.dfUser.FixLanguage = False
        Me.dfUser.Format = ""
        Me.dfUser.HelpKeyword = Nothing
        Me.dfUser.HelpNamespace = Nothing
        Me.dfUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfUser.HelpString = Nothing
        Me.dfUser.Location = New System.Drawing.Point(234, 20)
        Me.dfUser.Mask = ""
        Me.dfUser.MaxValue = 0.0!
        Me.dfUser.MinValue = 0.0!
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
        Me.dfPassword1.DataFieldType = Controls1.DataField.eFieldType.eFieldTypeNormal
        Me.dfPassword1.ErrorProvider = True
        Me.dfPassword1.FixLanguage = False
        Me.dfPassword1.Format = ""
        Me.dfPassword1.HelpKeyword = Nothing
        Me.dfPassword1.HelpNamespace = Nothing
        Me.dfPassword1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPassword1.HelpString = Nothing
        Me.dfPassword1.Location = New System.Drawing.Point(234, 48)
        Me.dfPassword1.Mask = ""
        Me.dfPassword1.MaxValue = 0.0!
        Me.dfPassword1.MinValue = 0.0!
        Me.dfPassword1.Name = "dfPassword1"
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
        Me.dfPassword2.DataFieldType = Controls1.DataField.eFieldType.eFieldTypeNormal
        Me.dfPassword2.ErrorProvider = True
        Me.dfPassword2.FixLanguage = False
        Me.dfPassword2.Format = ""
        Me.dfPassword2.HelpKeyword = Nothing
        Me.dfPassword2.HelpNamespace = Nothing
        Me.dfPassword2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPassword2.HelpString = Nothing
        Me.dfPassword2.Location = New System.Drawing.Point(234, 73)
        Me.dfPassword2.Mask = ""
        Me.dfPassword2.MaxValue = 0.0!
        Me.dfPassword2.MinValue = 0.0!
        Me.dfPassword2.Name = "dfPassword2"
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
        Me.lbPassword2.Location = New System.Drawing.Point(7, 77)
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
        Me.lbPassword1.Location = New System.Drawing.Point(7, 52)
        Me.lbPassword1.Name = "lbPassword1"
        Me.lbPassword1.ShowHelp = False
        Me.lbPassword1.Size = New System.Drawing.Size(78, 13)
        Me.lbPassword1.TabIndex = 3
        Me.lbPassword1.Text = "&Altes Kennwort"
        '
        'lbUser
        '
        Me.lbUser.AutoEllipsis = True
        Me.lbUser.AutoSize = True
        Me.lbUser.FixLanguage = False
        Me.lbUser.Glass = False
        Me.lbUser.HelpKeyword = Nothing
        Me.lbUser.HelpNamespace = Nothing
        Me.lbUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbUser.HelpString = Nothing
        Me.lbUser.Location = New System.Drawing.Point(7, 23)
        Me.lbUser.Name = "lbUser"
        Me.lbUser.ShowHelp = False
        Me.lbUser.Size = New System.Drawing.Size(49, 13)
        Me.lbUser.TabIndex = 0
        Me.lbUser.Text = "&Benutzer"
        '
        'frAddUser
        '
        Me.frAddUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAddUser.Controls.Add(Me.pbAddUser)
        Me.frAddUser.Controls.Add(Me.dfAddUser)
        Me.frAddUser.Controls.Add(Me.dfAddPassword)
        Me.frAddUser.Controls.Add(Me.lbAddPassword)
        Me.frAddUser.Controls.Add(Me.lbAddUser)
        Me.frAddUser.FixLanguage = False
        Me.frAddUser.Glass = False
        Me.frAddUser.Location = New System.Drawing.Point(8, 210)
        Me.frAddUser.Name = "frAddUser"
        Me.frAddUser.Size = New System.Drawing.Size(399, 108)
        Me.frAddUser.TabIndex = 7
        Me.frAddUser.TabStop = False
        Me.frAddUser.Text = "Benutzer hinzufügen"
        '
        'pbAddUser
        '
        Me.pbAddUser.AutoEllipsis = True
        Me.pbAddUser.FixLanguage = False
        Me.pbAddUser.HelpKeyword = Nothing
        Me.pbAddUser.HelpNamespace = Nothing
        Me.pbAddUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAddUser.HelpString = Nothing
        Me.pbAddUser.Location = New System.Drawing.Point(10, 75)
        Me.pbAddUser.Name = "pbAddUser"
        Me.pbAddUser.Picture = Controls1.PushButton.ePicture.ePbEmpty
        Me.pbAddUser.ShowHelp = False
        Me.pbAddUser.Size = New System.Drawing.Size(208, 23)
        Me.pbAddUser.TabIndex = 8
        Me.pbAddUser.Text = "Benutzer &hinzufügen"
        Me.pbAddUser.ToolTipText = ""
        Me.pbAddUser.TransparentColor = "#D4D0C8"
        Me.pbAddUser.UseVisualStyleBackColor = True
        '
        'dfAddUser
        '
        Me.dfAddUser.AutoTime = False
        Me.dfAddUser.BackColor = System.Drawing.SystemColors.Window
        Me.dfAddUser.DataFieldType = Controls1.DataField.eFieldType.eFieldTypeNormal
        Me.dfAddUser.ErrorProvider = True
        Me.dfAddUser.FixLanguage = False
        Me.dfAddUser.Format = ""
        Me.dfAddUser.HelpKeyword = Nothing
        Me.dfAddUser.HelpNamespace = Nothing
        Me.dfAddUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAddUser.HelpString = Nothing
        Me.dfAddUser.Location = New System.Drawing.Point(234, 19)
        Me.dfAddUser.Mask = ""
        Me.dfAddUser.MaxValue = 0.0!
        Me.dfAddUser.MinValue = 0.0!
        Me.dfAddUser.Name = "dfAddUser"
        Me.dfAddUser.ReadOnlyField = False
        Me.dfAddUser.ShowHelp = False
        Me.dfAddUser.Size = New System.Drawing.Size(159, 20)
        Me.dfAddUser.SubMask = ""
        Me.dfAddUser.TabIndex = 1
        Me.dfAddUser.TabStop = False
        Me.dfAddUser.ToolTipText = ""
        Me.dfAddUser.Value = ""
        '
        'dfAddPassword
        '
        Me.dfAddPassword.AutoTime = False
        Me.dfAddPassword.BackColor = System.Drawing.SystemColors.Window
        Me.dfAddPassword.DataFieldType = Controls1.DataField.eFieldType.eFieldTypeNormal
        Me.dfAddPassword.ErrorProvider = True
        Me.dfAddPassword.FixLanguage = False
        Me.dfAddPassword.Format = ""
        Me.dfAddPassword.HelpKeyword = Nothing
        Me.dfAddPassword.HelpNamespace = Nothing
        Me.dfAddPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfAddPassword.HelpString = Nothing
        Me.dfAddPassword.Location = New System.Drawing.Point(234, 47)
        Me.dfAddPassword.Mask = ""
        Me.dfAddPassword.MaxValue = 0.0!
        Me.dfAddPassword.MinValue = 0.0!
        Me.dfAddPassword.Name = "dfAddPassword"
        Me.dfAddPassword.ReadOnlyField = False
        Me.dfAddPassword.ShowHelp = False
        Me.dfAddPassword.Size = New System.Drawing.Size(159, 20)
        Me.dfAddPassword.SubMask = ""
        Me.dfAddPassword.TabIndex = 4
        Me.dfAddPassword.ToolTipText = ""
        Me.dfAddPassword.UseSystemPasswordChar = True
        Me.dfAddPassword.Value = ""
        '
        'lbAddPassword
        '
        Me.lbAddPassword.AutoEllipsis = True
        Me.lbAddPassword.AutoSize = True
        Me.lbAddPassword.FixLanguage = False
        Me.lbAddPassword.Glass = False
        Me.lbAddPassword.HelpKeyword = Nothing
        Me.lbAddPassword.HelpNamespace = Nothing
        Me.lbAddPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAddPassword.HelpString = Nothing
        Me.lbAddPassword.Location = New System.Drawing.Point(7, 47)
        Me.lbAddPassword.Name = "lbAddPassword"
        Me.lbAddPassword.ShowHelp = False
        Me.lbAddPassword.Size = New System.Drawing.Size(52, 13)
        Me.lbAddPassword.TabIndex = 3
        Me.lbAddPassword.Text = "Kennwort"
        '
        'lbAddUser
        '
        Me.lbAddUser.AutoEllipsis = True
        Me.lbAddUser.AutoSize = True
        Me.lbAddUser.FixLanguage = False
        Me.lbAddUser.Glass = False
        Me.lbAddUser.HelpKeyword = Nothing
        Me.lbAddUser.HelpNamespace = Nothing
        Me.lbAddUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAddUser.HelpString = Nothing
        Me.lbAddUser.Location = New System.Drawing.Point(7, 22)
        Me.lbAddUser.Name = "lbAddUser"
        Me.lbAddUser.ShowHelp = False
        Me.lbAddUser.Size = New System.Drawing.Size(49, 13)
        Me.lbAddUser.TabIndex = 0
        Me.lbAddUser.Text = "Benutzer"
        '
        'frDeleteUser
        '
        Me.frDeleteUser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frDeleteUser.Controls.Add(Me.pbDeleteUser)
        Me.frDeleteUser.Controls.Add(Me.dfDeleteUser)
        Me.frDeleteUser.FixLanguage = False
        Me.frDeleteUser.Glass = False
        Me.frDeleteUser.Location = New System.Drawing.Point(8, 152)
        Me.frDeleteUser.Name = "frDeleteUser"
        Me.frDeleteUser.Size = New System.Drawing.Size(399, 52)
        Me.frDeleteUser.TabIndex = 9
        Me.frDeleteUser.TabStop = False
        Me.frDeleteUser.Text = "Benutzer löschen"
        '
        'pbDeleteUser
        '
        Me.pbDeleteUser.AutoEllipsis = True
        Me.pbDeleteUser.FixLanguage = False
        Me.pbDeleteUser.HelpKeyword = Nothing
        Me.pbDeleteUser.HelpNamespace = Nothing
        Me.pbDeleteUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteUser.HelpString = Nothing
        Me.pbDeleteUser.Location = New System.Drawing.Point(10, 20)
        Me.pbDeleteUser.Name = "pbDeleteUser"
        Me.pbDeleteUser.Picture = Controls1.PushButton.ePicture.ePbEmpty
        Me.pbDeleteUser.ShowHelp = False
        Me.pbDeleteUser.Size = New System.Drawing.Size(208, 23)
        Me.pbDeleteUser.TabIndex = 8
        Me.pbDeleteUser.Text = "Benutzer &löschen"
        Me.pbDeleteUser.ToolTipText = ""
        Me.pbDeleteUser.TransparentColor = "#D4D0C8"
        Me.pbDeleteUser.UseVisualStyleBackColor = True
        '
        'dfDeleteUser
        '
        Me.dfDeleteUser.AutoTime = False
        Me.dfDeleteUser.BackColor = System.Drawing.SystemColors.Control
        Me.dfDeleteUser.DataFieldType = Controls1.DataField.eFieldType.eFieldTypeNormal
        Me.dfDeleteUser.ErrorProvider = True
        Me.dfDeleteUser.FixLanguage = False
        Me.dfDeleteUser.Format = ""
        Me.dfDeleteUser.HelpKeyword = Nothing
        Me.dfDeleteUser.HelpNamespace = Nothing
        Me.dfDeleteUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDeleteUser.HelpString = Nothing
        Me.dfDeleteUser.Location = New System.Drawing.Point(234, 22)
        Me.dfDeleteUser.Mask = ""
        Me.dfDeleteUser.MaxValue = 0.0!
        Me.dfDeleteUser.MinValue = 0.0!
        Me.dfDeleteUser.Name = "dfDeleteUser"
        Me.dfDeleteUser.ReadOnly = True
        Me.dfDeleteUser.ReadOnlyField = True
        Me.dfDeleteUser.ShowHelp = False
        Me.dfDeleteUser.Size = New System.Drawing.Size(159, 20)
        Me.dfDeleteUser.SubMask = ""
        Me.dfDeleteUser.TabIndex = 1
        Me.dfDeleteUser.TabStop = False
        Me.dfDeleteUser.ToolTipText = ""
        Me.dfDeleteUser.Value = ""
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadChangePWDAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(415, 352)
        Me.Controls.Add(Me.frDeleteUser)
        Me.Controls.Add(Me.frAddUser)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frChangePassword)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WadChangePWDAdmin"
        Me.Text = "Zugangsberechtigung"
        Me.frChangePassword.ResumeLayout(False)
        Me.frChangePassword.PerformLayout()
        Me.frAddUser.ResumeLayout(False)
        Me.frAddUser.PerformLayout()
        Me.frDeleteUser.ResumeLayout(False)
        Me.frDeleteUser.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents frChangePassword As Controls1.Frame
    Friend WithEvents coUser As Controls1.ComboBox
    Friend WithEvents dfUser As Controls1.DataField
    Friend WithEvents dfPassword1 As Controls1.DataField
    Friend WithEvents dfPassword2 As Controls1.DataField
    Friend WithEvents lbPassword2 As Controls1.Label
    Friend WithEvents lbPassword1 As Controls1.Label
    Friend WithEvents lbUser As Controls1.Label
    Friend WithEvents frAddUser As Controls1.Frame
    Friend WithEvents pbAddUser As Controls1.PushButton
    Friend WithEvents dfAddUser As Controls1.DataField
    Friend WithEvents dfAddPassword As Controls1.DataField
    Friend WithEvents lbAddPassword As Controls1.Label
    Friend WithEvents lbAddUser As Controls1.Label
    Friend WithEvents frDeleteUser As Controls1.Frame
    Friend WithEvents pbDeleteUser As Controls1.PushButton
    Friend WithEvents dfDeleteUser As Controls1.DataField
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
