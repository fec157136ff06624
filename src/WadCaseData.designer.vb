<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadCaseData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadCaseData))
        Me.tcMain = New System.Windows.Forms.TabControl()
        Me.tpAnamnese = New System.Windows.Forms.TabPage()
        Me.tpAnamnese2 = New System.Windows.Forms.TabPage()
        Me.tpTattoo = New System.Windows.Forms.TabPage()
        Me.tpQuestions = New System.Windows.Forms.TabPage()
        Me.tpRelevance = New System.Windows.Forms.TabPage()
        Me.tpDocumentation = New System.Windows.Forms.TabPage()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.paTop = New System.Windows.Forms.Panel()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.lbComment = New Controls1.Label()
        Me.tcMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tpAnamnese)
        Me.tcMain.Controls.Add(Me.tpAnamnese2)
        Me.tcMain.Controls.Add(Me.tpTattoo)
        Me.tcMain.Controls.Add(Me.tpQuestions)
        Me.tcMain.Controls.Add(Me.tpRelevance)
        Me.tcMain.Controls.Add(Me.tpDocumentation)
        Me.tcMain.Location = New System.Drawing.Point(3, 87)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(777, 438)
        Me.tcMain.TabIndex = 1
        '
        'tpAnamnese
        '
        Me.tpAnamnese.BackColor = System.Drawing.SystemColors.Window
        Me.tpAnamnese.Location = New System.Drawing.Point(4, 22)
        Me.tpAnamnese.Name = "tpAnamnese"
        Me.tpAnamnese.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAnamnese.Size = New System.Drawing.Size(769, 412)
        Me.tpAnamnese.TabIndex = 0
        Me.tpAnamnese.Text = "Anamnese"
        '
        'tpAnamnese2
        '
        Me.tpAnamnese2.Location = New System.Drawing.Point(4, 22)
        Me.tpAnamnese2.Name = "tpAnamnese2"
        Me.tpAnamnese2.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAnamnese2.Size = New System.Drawing.Size(769, 412)
        Me.tpAnamnese2.TabIndex = 4
        Me.tpAnamnese2.Text = "Erweiterte Anamnese"
        Me.tpAnamnese2.UseVisualStyleBackColor = True
        '
        'tpTattoo
        '
        Me.tpTattoo.Location = New System.Drawing.Point(4, 22)
        Me.tpTattoo.Name = "tpTattoo"
        Me.tpTattoo.Size = New System.Drawing.Size(769, 412)
        Me.tpTattoo.TabIndex = 5
        Me.tpTattoo.Text = "Tattoo"
        Me.tpTattoo.UseVisualStyleBackColor = True
        '
        'tpQuestions
        '
        Me.tpQuestions.BackColor = System.Drawing.SystemColors.Window
        Me.tpQuestions.Location = New System.Drawing.Point(4, 22)
        Me.tpQuestions.Name = "tpQuestions"
        Me.tpQuestions.Padding = New System.Windows.Forms.Padding(3)
        Me.tpQuestions.Size = New System.Drawing.Size(769, 412)
        Me.tpQuestions.TabIndex = 1
        Me.tpQuestions.Text = "Zusatzfragen"
        '
        'tpRelevance
        '
        Me.tpRelevance.BackColor = System.Drawing.SystemColors.Window
        Me.tpRelevance.Location = New System.Drawing.Point(4, 22)
        Me.tpRelevance.Name = "tpRelevance"
        Me.tpRelevance.Size = New System.Drawing.Size(769, 412)
        Me.tpRelevance.TabIndex = 2
        Me.tpRelevance.Text = "Relevanz"
        '
        'tpDocumentation
        '
        Me.tpDocumentation.BackColor = System.Drawing.SystemColors.Window
        Me.tpDocumentation.Location = New System.Drawing.Point(4, 22)
        Me.tpDocumentation.Name = "tpDocumentation"
        Me.tpDocumentation.Size = New System.Drawing.Size(769, 412)
        Me.tpDocumentation.TabIndex = 3
        Me.tpDocumentation.Text = "Abschlussdokumentation"
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Button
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
        Me.pbCancel.Location = New System.Drawing.Point(697, 531)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Undefined
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 3
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbSave.Code = Nothing
        Me.pbSave.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.pbSave.Location = New System.Drawing.Point(7, 531)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Undefined
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 2
        Me.pbSave.Text = "&Speichern"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = 0
        '
        'paTop
        '
        Me.paTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.paTop.Location = New System.Drawing.Point(3, 3)
        Me.paTop.Name = "paTop"
        Me.paTop.Size = New System.Drawing.Size(780, 78)
        Me.paTop.TabIndex = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'lbComment
        '
        Me.lbComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbComment.AutoEllipsis = True
        Me.lbComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbComment.Editable = False
        Me.lbComment.FitToGrid = False
        Me.lbComment.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbComment.FixLanguage = False
        Me.lbComment.ForeColor = System.Drawing.Color.Red
        Me.lbComment.Glass = False
        Me.lbComment.Heading = False
        Me.lbComment.HelpKeyword = Nothing
        Me.lbComment.HelpNamespace = Nothing
        Me.lbComment.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbComment.HelpString = Nothing
        Me.lbComment.Location = New System.Drawing.Point(109, 532)
        Me.lbComment.Mark = False
        Me.lbComment.Name = "lbComment"
        Me.lbComment.ReducedEditable = False
        Me.lbComment.ShowHelp = False
        Me.lbComment.Size = New System.Drawing.Size(569, 16)
        Me.lbComment.TabIndex = 4
        Me.lbComment.Text = "Historische Daten"
        Me.lbComment.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbComment.TextOnlyEditable = False
        Me.lbComment.Visible = False
        '
        'WadCaseData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.lbComment)
        Me.Controls.Add(Me.paTop)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.tcMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "WadCaseData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Anamnese, Zusatzfragen, Relevanz und Abschlußdokumentation"
        Me.tcMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tcMain As System.Windows.Forms.TabControl
    Friend WithEvents tpAnamnese As System.Windows.Forms.TabPage
    Friend WithEvents tpQuestions As System.Windows.Forms.TabPage
    Friend WithEvents tpRelevance As System.Windows.Forms.TabPage
    Friend WithEvents tpDocumentation As System.Windows.Forms.TabPage
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents paTop As System.Windows.Forms.Panel
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents tpAnamnese2 As System.Windows.Forms.TabPage
    Friend WithEvents tpTattoo As System.Windows.Forms.TabPage
    Friend WithEvents lbComment As Controls1.Label
End Class
