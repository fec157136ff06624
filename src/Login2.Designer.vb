<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Login2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Login2))
        Me.frLogin = New Controls1.Frame()
        Me.cbPassword = New Controls1.CheckBox()
        Me.dfPassword = New Controls1.DataField()
        Me.lbPassword = New Controls1.Label()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbOk = New Controls1.PushButton()
        Me.frLogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'frLogin
        '
        Me.frLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frLogin.Controls.Add(Me.cbPassword)
        Me.frLogin.Controls.Add(Me.dfPassword)
        Me.frLogin.Controls.Add(Me.lbPassword)
        Me.frLogin.Editable = False
        Me.frLogin.FitToGrid = False
        Me.frLogin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLogin.FixLanguage = False
        Me.frLogin.Glass = False
        Me.frLogin.Location = New System.Drawing.Point(15, 5)
        Me.frLogin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.Mark = False
        Me.frLogin.Name = "frLogin"
        Me.frLogin.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.ReducedEditable = False
        Me.frLogin.Root = False
        Me.frLogin.Size = New System.Drawing.Size(320, 80)
        Me.frLogin.TabIndex = 0
        Me.frLogin.TabStop = False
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
        Me.cbPassword.Location = New System.Drawing.Point(93, 53)
        Me.cbPassword.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbPassword.Mark = False
        Me.cbPassword.Name = "cbPassword"
        Me.cbPassword.OldName = ""
        Me.cbPassword.ReducedEditable = False
        Me.cbPassword.ShowHelp = False
        Me.cbPassword.Size = New System.Drawing.Size(127, 19)
        Me.cbPassword.TabIndex = 7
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
        Me.dfPassword.DataFieldType = Controls1.DataField.eFieldType.[String]
        Me.dfPassword.Editable = False
        Me.dfPassword.ErrorProvider = True
        Me.dfPassword.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfPassword.FitToGrid = False
        Me.dfPassword.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPassword.FixLanguage = False
        Me.dfPassword.Format = ""
        Me.dfPassword.HelpKeyword = Nothing
        Me.dfPassword.HelpNamespace = Nothing
        Me.dfPassword.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPassword.HelpString = Nothing
        Me.dfPassword.Location = New System.Drawing.Point(93, 22)
        Me.dfPassword.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPassword.Mark = False
        Me.dfPassword.Mask = ""
        Me.dfPassword.MaxValue = 0R
        Me.dfPassword.MinValue = 0R
        Me.dfPassword.Name = "dfPassword"
        Me.dfPassword.OldName = ""
        Me.dfPassword.PrimaryKey = False
        Me.dfPassword.PrimaryKeyIndex = 0
        Me.dfPassword.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPassword.ReadOnlyField = False
        Me.dfPassword.ReducedEditable = False
        Me.dfPassword.ShowHelp = False
        Me.dfPassword.Size = New System.Drawing.Size(207, 23)
        Me.dfPassword.SubMask = ""
        Me.dfPassword.TabIndex = 6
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
        Me.lbPassword.Location = New System.Drawing.Point(15, 25)
        Me.lbPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPassword.Mark = False
        Me.lbPassword.Name = "lbPassword"
        Me.lbPassword.ReducedEditable = False
        Me.lbPassword.ShowHelp = False
        Me.lbPassword.Size = New System.Drawing.Size(103, 21)
        Me.lbPassword.TabIndex = 5
        Me.lbPassword.Text = "&Kennwort:"
        Me.lbPassword.TextOnlyEditable = False
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Standard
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
        Me.pbCancel.Location = New System.Drawing.Point(251, 91)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 13
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = False
        Me.pbCancel.Valence = 0
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.AutoEllipsis = True
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.Standard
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
        Me.pbOk.Location = New System.Drawing.Point(160, 91)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.None
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(84, 28)
        Me.pbOk.TabIndex = 12
        Me.pbOk.Text = "&Ok"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = False
        Me.pbOk.Valence = 0
        '
        'Login2
        '
        Me.AcceptButton = Me.pbOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbCancel
        Me.ClientSize = New System.Drawing.Size(348, 129)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.frLogin)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Login2"
        Me.Text = "Kennwort"
        Me.frLogin.ResumeLayout(False)
        Me.frLogin.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frLogin As Controls1.Frame
    Friend WithEvents dfPassword As Controls1.DataField
    Friend WithEvents lbPassword As Controls1.Label
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents cbPassword As Controls1.CheckBox

End Class
