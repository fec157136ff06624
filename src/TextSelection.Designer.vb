<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextSelection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TextSelection))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.frInfo = New Controls1.Frame()
        Me.lbFieldSequenceInfo = New Controls1.Label()
        Me.frSelection = New Controls1.Frame()
        Me.dfEditor = New System.Windows.Forms.RichTextBox()
        Me.pbOk = New Controls1.PushButton()
        Me.pbClose = New Controls1.PushButton()
        Me.frInfo.SuspendLayout()
        Me.frSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 488)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(728, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'frInfo
        '
        Me.frInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frInfo.Controls.Add(Me.lbFieldSequenceInfo)
        Me.frInfo.Editable = False
        Me.frInfo.FitToGrid = False
        Me.frInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frInfo.FixLanguage = False
        Me.frInfo.Glass = False
        Me.frInfo.Location = New System.Drawing.Point(15, 15)
        Me.frInfo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frInfo.Mark = False
        Me.frInfo.Name = "frInfo"
        Me.frInfo.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frInfo.ReducedEditable = False
        Me.frInfo.Root = False
        Me.frInfo.Size = New System.Drawing.Size(699, 92)
        Me.frInfo.TabIndex = 1
        Me.frInfo.TabStop = False
        Me.frInfo.Text = "Hinweis"
        Me.frInfo.TextOnlyEditable = False
        Me.frInfo.TranslateDeleteQuestion = ""
        '
        'lbFieldSequenceInfo
        '
        Me.lbFieldSequenceInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbFieldSequenceInfo.AutoEllipsis = True
        Me.lbFieldSequenceInfo.Editable = False
        Me.lbFieldSequenceInfo.FitToGrid = False
        Me.lbFieldSequenceInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFieldSequenceInfo.FixLanguage = False
        Me.lbFieldSequenceInfo.Glass = False
        Me.lbFieldSequenceInfo.Heading = False
        Me.lbFieldSequenceInfo.HelpKeyword = Nothing
        Me.lbFieldSequenceInfo.HelpNamespace = Nothing
        Me.lbFieldSequenceInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFieldSequenceInfo.HelpString = Nothing
        Me.lbFieldSequenceInfo.Location = New System.Drawing.Point(7, 31)
        Me.lbFieldSequenceInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFieldSequenceInfo.Mark = False
        Me.lbFieldSequenceInfo.Name = "lbFieldSequenceInfo"
        Me.lbFieldSequenceInfo.ReducedEditable = False
        Me.lbFieldSequenceInfo.ShowHelp = False
        Me.lbFieldSequenceInfo.Size = New System.Drawing.Size(685, 45)
        Me.lbFieldSequenceInfo.TabIndex = 7
        Me.lbFieldSequenceInfo.Text = resources.GetString("lbFieldSequenceInfo.Text")
        Me.lbFieldSequenceInfo.TextOnlyEditable = False
        '
        'frSelection
        '
        Me.frSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frSelection.Controls.Add(Me.dfEditor)
        Me.frSelection.Editable = False
        Me.frSelection.FitToGrid = False
        Me.frSelection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSelection.FixLanguage = False
        Me.frSelection.Glass = False
        Me.frSelection.Location = New System.Drawing.Point(15, 117)
        Me.frSelection.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSelection.Mark = False
        Me.frSelection.Name = "frSelection"
        Me.frSelection.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSelection.ReducedEditable = False
        Me.frSelection.Root = False
        Me.frSelection.Size = New System.Drawing.Size(699, 320)
        Me.frSelection.TabIndex = 2
        Me.frSelection.TabStop = False
        Me.frSelection.Text = "Auswahl"
        Me.frSelection.TextOnlyEditable = False
        Me.frSelection.TranslateDeleteQuestion = ""
        '
        'dfEditor
        '
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.Location = New System.Drawing.Point(10, 22)
        Me.dfEditor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.ReadOnly = True
        Me.dfEditor.Size = New System.Drawing.Size(674, 282)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        Me.dfEditor.WordWrap = False
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.AutoEllipsis = True
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbOk.Code = Nothing
        Me.pbOk.Editable = False
        Me.pbOk.File = Nothing
        Me.pbOk.FileFilter = Nothing
        Me.pbOk.FitToGrid = False
        Me.pbOk.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOk.FixLanguage = False
        Me.pbOk.HelpKeyword = Nothing
        Me.pbOk.HelpNamespace = ""
        Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOk.HelpString = ""
        Me.pbOk.Location = New System.Drawing.Point(567, 447)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.[Nothing]
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(147, 28)
        Me.pbOk.TabIndex = 3
        Me.pbOk.Text = "Auswahl &übernehmen"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = True
        Me.pbOk.Valence = 0
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbClose.AutoEllipsis = True
        Me.pbClose.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbClose.Code = Nothing
        Me.pbClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbClose.Editable = False
        Me.pbClose.File = Nothing
        Me.pbClose.FileFilter = Nothing
        Me.pbClose.FitToGrid = False
        Me.pbClose.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbClose.FixLanguage = False
        Me.pbClose.HelpKeyword = Nothing
        Me.pbClose.HelpNamespace = ""
        Me.pbClose.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbClose.HelpString = ""
        Me.pbClose.Location = New System.Drawing.Point(15, 447)
        Me.pbClose.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbClose.Mark = False
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Picture = Controls1.PushButton.ePicture.[Nothing]
        Me.pbClose.ReducedEditable = False
        Me.pbClose.Report = Nothing
        Me.pbClose.ShowHelp = False
        Me.pbClose.Size = New System.Drawing.Size(147, 28)
        Me.pbClose.TabIndex = 4
        Me.pbClose.TabStop = False
        Me.pbClose.Text = "&Abbrechen"
        Me.pbClose.TextOnlyEditable = False
        Me.pbClose.ToolTipText = ""
        Me.pbClose.TransparentColor = "#D4D0C8"
        Me.pbClose.UserdefindPicture = Nothing
        Me.pbClose.UseVisualStyleBackColor = True
        Me.pbClose.Valence = 0
        '
        'TextSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbClose
        Me.ClientSize = New System.Drawing.Size(728, 510)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.frSelection)
        Me.Controls.Add(Me.frInfo)
        Me.Controls.Add(Me.StatusStrip1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(744, 548)
        Me.Name = "TextSelection"
        Me.Text = "Spaltenauswahl"
        Me.frInfo.ResumeLayout(False)
        Me.frSelection.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents frInfo As Controls1.Frame
    Friend WithEvents lbFieldSequenceInfo As Controls1.Label
    Friend WithEvents frSelection As Controls1.Frame
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents pbClose As Controls1.PushButton
    Friend WithEvents dfEditor As System.Windows.Forms.RichTextBox
End Class
