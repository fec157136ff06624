<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadAdditionalQuestionsImput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadAdditionalQuestionsImput))
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.dfText = New Controls1.DataField()
        Me.lbText = New Controls1.Label()
        Me.SuspendLayout()
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.StandardButton
        Me.pbCancel.Code = Nothing
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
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
        Me.pbCancel.Location = New System.Drawing.Point(400, 51)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 11
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.Standard
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.StandardButton
        Me.pbSave.Code = Nothing
        Me.pbSave.Editable = False
        Me.pbSave.File = Nothing
        Me.pbSave.FileFilter = Nothing
        Me.pbSave.FitToGrid = False
        Me.pbSave.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSave.FixLanguage = False
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = ""
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = ""
        Me.pbSave.Location = New System.Drawing.Point(14, 51)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(97, 28)
        Me.pbSave.TabIndex = 10
        Me.pbSave.Text = "&Ok"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = Controls1.PushButton.eValence.Standard
        '
        'dfText
        '
        Me.dfText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfText.AutoTime = False
        Me.dfText.BackColor = System.Drawing.SystemColors.Window
        Me.dfText.Code = Nothing
        Me.dfText.DataFieldType = Controls1.DataField.eFieldType.AlphaNumericFeld
        Me.dfText.Editable = False
        Me.dfText.ErrorProvider = True
        Me.dfText.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfText.FitToGrid = False
        Me.dfText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfText.FixLanguage = False
        Me.dfText.Format = ""
        Me.dfText.HelpKeyword = Nothing
        Me.dfText.HelpNamespace = Nothing
        Me.dfText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfText.HelpString = Nothing
        Me.dfText.Location = New System.Drawing.Point(113, 16)
        Me.dfText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfText.Mark = False
        Me.dfText.Mask = ""
        Me.dfText.MaxLength = 80
        Me.dfText.MaxValue = 0.0R
        Me.dfText.MinValue = 0.0R
        Me.dfText.Name = "dfText"
        Me.dfText.OldName = ""
        Me.dfText.PrimaryKey = False
        Me.dfText.PrimaryKeyIndex = 0
        Me.dfText.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfText.ReadOnlyField = False
        Me.dfText.ReducedEditable = False
        Me.dfText.ShowHelp = False
        Me.dfText.Size = New System.Drawing.Size(383, 23)
        Me.dfText.SubMask = ""
        Me.dfText.TabIndex = 7
        Me.dfText.TextOnlyEditable = False
        Me.dfText.ToolTipText = ""
        Me.dfText.Valence = Controls1.DataField.eValence.Standard
        Me.dfText.Value = ""
        '
        'lbText
        '
        Me.lbText.AutoEllipsis = True
        Me.lbText.AutoSize = True
        Me.lbText.Editable = False
        Me.lbText.FitToGrid = False
        Me.lbText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbText.FixLanguage = False
        Me.lbText.Glass = False
        Me.lbText.Heading = False
        Me.lbText.HelpKeyword = Nothing
        Me.lbText.HelpNamespace = Nothing
        Me.lbText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbText.HelpString = Nothing
        Me.lbText.Location = New System.Drawing.Point(14, 21)
        Me.lbText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbText.Mark = False
        Me.lbText.Name = "lbText"
        Me.lbText.ReducedEditable = False
        Me.lbText.ShowHelp = False
        Me.lbText.Size = New System.Drawing.Size(39, 15)
        Me.lbText.TabIndex = 6
        Me.lbText.Text = "Name"
        Me.lbText.TextOnlyEditable = False
        '
        'WadAdditionalQuestionsImput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbCancel
        Me.ClientSize = New System.Drawing.Size(511, 93)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.dfText)
        Me.Controls.Add(Me.lbText)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(347, 132)
        Me.Name = "WadAdditionalQuestionsImput"
        Me.Text = "Zusatzfrage"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents dfText As Controls1.DataField
    Friend WithEvents lbText As Controls1.Label
End Class
