<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadKisCaseId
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadKisCaseId))
        Me.pbCancel = New Controls1.PushButton
        Me.pbOk = New Controls1.PushButton
        Me.frLogin = New Controls1.Frame
        Me.dfExternCaseId = New Controls1.DataField
        Me.lbExternCaseId = New Controls1.Label
        Me.frLogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = CType(0, Controls1.PushButton.eButtonType)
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
        Me.pbCancel.Location = New System.Drawing.Point(250, 76)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = CType(0, Controls1.PushButton.ePicture)
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 16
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
        Me.pbOk.ButtonType = CType(0, Controls1.PushButton.eButtonType)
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
        Me.pbOk.Location = New System.Drawing.Point(159, 76)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = CType(0, Controls1.PushButton.ePicture)
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(84, 28)
        Me.pbOk.TabIndex = 15
        Me.pbOk.Text = "&Ok"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = False
        Me.pbOk.Valence = 0
        '
        'frLogin
        '
        Me.frLogin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frLogin.Controls.Add(Me.dfExternCaseId)
        Me.frLogin.Controls.Add(Me.lbExternCaseId)
        Me.frLogin.Editable = False
        Me.frLogin.FitToGrid = False
        Me.frLogin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLogin.FixLanguage = False
        Me.frLogin.Glass = False
        Me.frLogin.Location = New System.Drawing.Point(14, 8)
        Me.frLogin.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.Mark = False
        Me.frLogin.Name = "frLogin"
        Me.frLogin.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frLogin.ReducedEditable = False
        Me.frLogin.Root = False
        Me.frLogin.Size = New System.Drawing.Size(320, 61)
        Me.frLogin.TabIndex = 14
        Me.frLogin.TabStop = False
        Me.frLogin.TextOnlyEditable = False
        Me.frLogin.TranslateDeleteQuestion = ""
        '
        'dfExternCaseId
        '
        Me.dfExternCaseId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfExternCaseId.AutoTime = False
        Me.dfExternCaseId.BackColor = System.Drawing.SystemColors.Window
        Me.dfExternCaseId.Code = Nothing
        Me.dfExternCaseId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfExternCaseId.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfExternCaseId.Editable = False
        Me.dfExternCaseId.ErrorProvider = True
        Me.dfExternCaseId.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfExternCaseId.FitToGrid = False
        Me.dfExternCaseId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfExternCaseId.FixLanguage = False
        Me.dfExternCaseId.Format = ""
        Me.dfExternCaseId.HelpKeyword = Nothing
        Me.dfExternCaseId.HelpNamespace = Nothing
        Me.dfExternCaseId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfExternCaseId.HelpString = Nothing
        Me.dfExternCaseId.Location = New System.Drawing.Point(93, 22)
        Me.dfExternCaseId.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfExternCaseId.Mark = False
        Me.dfExternCaseId.Mask = ""
        Me.dfExternCaseId.MaxValue = 0
        Me.dfExternCaseId.MinValue = 0
        Me.dfExternCaseId.Name = "dfExternCaseId"
        Me.dfExternCaseId.OldName = ""
        Me.dfExternCaseId.PrimaryKey = False
        Me.dfExternCaseId.PrimaryKeyIndex = 0
        Me.dfExternCaseId.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfExternCaseId.ReadOnlyField = False
        Me.dfExternCaseId.ReducedEditable = False
        Me.dfExternCaseId.ShowHelp = False
        Me.dfExternCaseId.Size = New System.Drawing.Size(207, 23)
        Me.dfExternCaseId.SubMask = ""
        Me.dfExternCaseId.TabIndex = 6
        Me.dfExternCaseId.TextOnlyEditable = False
        Me.dfExternCaseId.ToolTipText = ""
        Me.dfExternCaseId.Valence = 0
        Me.dfExternCaseId.Value = ""
        '
        'lbExternCaseId
        '
        Me.lbExternCaseId.Editable = False
        Me.lbExternCaseId.FitToGrid = False
        Me.lbExternCaseId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbExternCaseId.FixLanguage = False
        Me.lbExternCaseId.Glass = False
        Me.lbExternCaseId.Heading = False
        Me.lbExternCaseId.HelpKeyword = Nothing
        Me.lbExternCaseId.HelpNamespace = Nothing
        Me.lbExternCaseId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbExternCaseId.HelpString = Nothing
        Me.lbExternCaseId.Location = New System.Drawing.Point(15, 25)
        Me.lbExternCaseId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbExternCaseId.Mark = False
        Me.lbExternCaseId.Name = "lbExternCaseId"
        Me.lbExternCaseId.ReducedEditable = False
        Me.lbExternCaseId.ShowHelp = False
        Me.lbExternCaseId.Size = New System.Drawing.Size(71, 21)
        Me.lbExternCaseId.TabIndex = 5
        Me.lbExternCaseId.Text = "KIS Fall-ID:"
        Me.lbExternCaseId.TextOnlyEditable = False
        '
        'WadKisCaseId
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 111)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.frLogin)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WadKisCaseId"
        Me.Text = "KIS Fall-ID"
        Me.frLogin.ResumeLayout(False)
        Me.frLogin.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents frLogin As Controls1.Frame
    Friend WithEvents dfExternCaseId As Controls1.DataField
    Friend WithEvents lbExternCaseId As Controls1.Label
End Class
