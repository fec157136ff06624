<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditLanguageAlign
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditLanguageAlign))
        Me.frSize = New Controls1.Frame()
        Me.pbBottomRight = New Controls1.PushButton()
        Me.pbTopLeft = New Controls1.PushButton()
        Me.pbTopRight = New Controls1.PushButton()
        Me.pbBottomCenter = New Controls1.PushButton()
        Me.pbMiddleLeft = New Controls1.PushButton()
        Me.pbTopCenter = New Controls1.PushButton()
        Me.pbBottomLeft = New Controls1.PushButton()
        Me.pbMiddleCenter = New Controls1.PushButton()
        Me.pbMiddleRight = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbOk = New Controls1.PushButton()
        Me.frSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'frSize
        '
        Me.frSize.Controls.Add(Me.pbBottomRight)
        Me.frSize.Controls.Add(Me.pbTopLeft)
        Me.frSize.Controls.Add(Me.pbTopRight)
        Me.frSize.Controls.Add(Me.pbBottomCenter)
        Me.frSize.Controls.Add(Me.pbMiddleLeft)
        Me.frSize.Controls.Add(Me.pbTopCenter)
        Me.frSize.Controls.Add(Me.pbBottomLeft)
        Me.frSize.Controls.Add(Me.pbMiddleCenter)
        Me.frSize.Controls.Add(Me.pbMiddleRight)
        Me.frSize.Editable = False
        Me.frSize.FitToGrid = False
        Me.frSize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frSize.FixLanguage = False
        Me.frSize.Glass = False
        Me.frSize.Location = New System.Drawing.Point(5, 5)
        Me.frSize.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSize.Mark = False
        Me.frSize.Name = "frSize"
        Me.frSize.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frSize.ReducedEditable = False
        Me.frSize.Root = False
        Me.frSize.Size = New System.Drawing.Size(287, 123)
        Me.frSize.TabIndex = 2
        Me.frSize.TabStop = False
        Me.frSize.TextOnlyEditable = False
        Me.frSize.TranslateDeleteQuestion = ""
        '
        'pbBottomRight
        '
        Me.pbBottomRight.AutoEllipsis = True
        Me.pbBottomRight.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbBottomRight.Code = Nothing
        Me.pbBottomRight.Editable = False
        Me.pbBottomRight.File = Nothing
        Me.pbBottomRight.FileFilter = Nothing
        Me.pbBottomRight.FitToGrid = False
        Me.pbBottomRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBottomRight.FixLanguage = False
        Me.pbBottomRight.HelpKeyword = Nothing
        Me.pbBottomRight.HelpNamespace = Nothing
        Me.pbBottomRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBottomRight.HelpString = Nothing
        Me.pbBottomRight.Location = New System.Drawing.Point(191, 85)
        Me.pbBottomRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbBottomRight.Mark = False
        Me.pbBottomRight.Name = "pbBottomRight"
        Me.pbBottomRight.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbBottomRight.ReducedEditable = False
        Me.pbBottomRight.Report = Nothing
        Me.pbBottomRight.ShowHelp = False
        Me.pbBottomRight.Size = New System.Drawing.Size(84, 28)
        Me.pbBottomRight.TabIndex = 8
        Me.pbBottomRight.TextOnlyEditable = False
        Me.pbBottomRight.ToolTipText = ""
        Me.pbBottomRight.TransparentColor = "#D4D0C8"
        Me.pbBottomRight.UserdefindPicture = Nothing
        Me.pbBottomRight.UseVisualStyleBackColor = False
        Me.pbBottomRight.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbTopLeft
        '
        Me.pbTopLeft.AutoEllipsis = True
        Me.pbTopLeft.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbTopLeft.Code = Nothing
        Me.pbTopLeft.Editable = False
        Me.pbTopLeft.File = Nothing
        Me.pbTopLeft.FileFilter = Nothing
        Me.pbTopLeft.FitToGrid = False
        Me.pbTopLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTopLeft.FixLanguage = False
        Me.pbTopLeft.HelpKeyword = Nothing
        Me.pbTopLeft.HelpNamespace = Nothing
        Me.pbTopLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTopLeft.HelpString = Nothing
        Me.pbTopLeft.Location = New System.Drawing.Point(9, 16)
        Me.pbTopLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTopLeft.Mark = False
        Me.pbTopLeft.Name = "pbTopLeft"
        Me.pbTopLeft.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbTopLeft.ReducedEditable = False
        Me.pbTopLeft.Report = Nothing
        Me.pbTopLeft.ShowHelp = False
        Me.pbTopLeft.Size = New System.Drawing.Size(84, 28)
        Me.pbTopLeft.TabIndex = 0
        Me.pbTopLeft.TextOnlyEditable = False
        Me.pbTopLeft.ToolTipText = ""
        Me.pbTopLeft.TransparentColor = "#D4D0C8"
        Me.pbTopLeft.UserdefindPicture = Nothing
        Me.pbTopLeft.UseVisualStyleBackColor = False
        Me.pbTopLeft.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbTopRight
        '
        Me.pbTopRight.AutoEllipsis = True
        Me.pbTopRight.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbTopRight.Code = Nothing
        Me.pbTopRight.Editable = False
        Me.pbTopRight.File = Nothing
        Me.pbTopRight.FileFilter = Nothing
        Me.pbTopRight.FitToGrid = False
        Me.pbTopRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTopRight.FixLanguage = False
        Me.pbTopRight.HelpKeyword = Nothing
        Me.pbTopRight.HelpNamespace = Nothing
        Me.pbTopRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTopRight.HelpString = Nothing
        Me.pbTopRight.Location = New System.Drawing.Point(191, 16)
        Me.pbTopRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTopRight.Mark = False
        Me.pbTopRight.Name = "pbTopRight"
        Me.pbTopRight.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbTopRight.ReducedEditable = False
        Me.pbTopRight.Report = Nothing
        Me.pbTopRight.ShowHelp = False
        Me.pbTopRight.Size = New System.Drawing.Size(84, 28)
        Me.pbTopRight.TabIndex = 2
        Me.pbTopRight.TextOnlyEditable = False
        Me.pbTopRight.ToolTipText = ""
        Me.pbTopRight.TransparentColor = "#D4D0C8"
        Me.pbTopRight.UserdefindPicture = Nothing
        Me.pbTopRight.UseVisualStyleBackColor = False
        Me.pbTopRight.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbBottomCenter
        '
        Me.pbBottomCenter.AutoEllipsis = True
        Me.pbBottomCenter.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbBottomCenter.Code = Nothing
        Me.pbBottomCenter.Editable = False
        Me.pbBottomCenter.File = Nothing
        Me.pbBottomCenter.FileFilter = Nothing
        Me.pbBottomCenter.FitToGrid = False
        Me.pbBottomCenter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBottomCenter.FixLanguage = False
        Me.pbBottomCenter.HelpKeyword = Nothing
        Me.pbBottomCenter.HelpNamespace = Nothing
        Me.pbBottomCenter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBottomCenter.HelpString = Nothing
        Me.pbBottomCenter.Location = New System.Drawing.Point(100, 85)
        Me.pbBottomCenter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbBottomCenter.Mark = False
        Me.pbBottomCenter.Name = "pbBottomCenter"
        Me.pbBottomCenter.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbBottomCenter.ReducedEditable = False
        Me.pbBottomCenter.Report = Nothing
        Me.pbBottomCenter.ShowHelp = False
        Me.pbBottomCenter.Size = New System.Drawing.Size(84, 28)
        Me.pbBottomCenter.TabIndex = 7
        Me.pbBottomCenter.TextOnlyEditable = False
        Me.pbBottomCenter.ToolTipText = ""
        Me.pbBottomCenter.TransparentColor = "#D4D0C8"
        Me.pbBottomCenter.UserdefindPicture = Nothing
        Me.pbBottomCenter.UseVisualStyleBackColor = False
        Me.pbBottomCenter.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbMiddleLeft
        '
        Me.pbMiddleLeft.AutoEllipsis = True
        Me.pbMiddleLeft.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbMiddleLeft.Code = Nothing
        Me.pbMiddleLeft.Editable = False
        Me.pbMiddleLeft.File = Nothing
        Me.pbMiddleLeft.FileFilter = Nothing
        Me.pbMiddleLeft.FitToGrid = False
        Me.pbMiddleLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMiddleLeft.FixLanguage = False
        Me.pbMiddleLeft.HelpKeyword = Nothing
        Me.pbMiddleLeft.HelpNamespace = Nothing
        Me.pbMiddleLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMiddleLeft.HelpString = Nothing
        Me.pbMiddleLeft.Location = New System.Drawing.Point(9, 51)
        Me.pbMiddleLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMiddleLeft.Mark = False
        Me.pbMiddleLeft.Name = "pbMiddleLeft"
        Me.pbMiddleLeft.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbMiddleLeft.ReducedEditable = False
        Me.pbMiddleLeft.Report = Nothing
        Me.pbMiddleLeft.ShowHelp = False
        Me.pbMiddleLeft.Size = New System.Drawing.Size(84, 28)
        Me.pbMiddleLeft.TabIndex = 3
        Me.pbMiddleLeft.TextOnlyEditable = False
        Me.pbMiddleLeft.ToolTipText = ""
        Me.pbMiddleLeft.TransparentColor = "#D4D0C8"
        Me.pbMiddleLeft.UserdefindPicture = Nothing
        Me.pbMiddleLeft.UseVisualStyleBackColor = False
        Me.pbMiddleLeft.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbTopCenter
        '
        Me.pbTopCenter.AutoEllipsis = True
        Me.pbTopCenter.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbTopCenter.Code = Nothing
        Me.pbTopCenter.Editable = False
        Me.pbTopCenter.File = Nothing
        Me.pbTopCenter.FileFilter = Nothing
        Me.pbTopCenter.FitToGrid = False
        Me.pbTopCenter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTopCenter.FixLanguage = False
        Me.pbTopCenter.HelpKeyword = Nothing
        Me.pbTopCenter.HelpNamespace = Nothing
        Me.pbTopCenter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTopCenter.HelpString = Nothing
        Me.pbTopCenter.Location = New System.Drawing.Point(100, 16)
        Me.pbTopCenter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTopCenter.Mark = False
        Me.pbTopCenter.Name = "pbTopCenter"
        Me.pbTopCenter.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbTopCenter.ReducedEditable = False
        Me.pbTopCenter.Report = Nothing
        Me.pbTopCenter.ShowHelp = False
        Me.pbTopCenter.Size = New System.Drawing.Size(84, 28)
        Me.pbTopCenter.TabIndex = 1
        Me.pbTopCenter.TextOnlyEditable = False
        Me.pbTopCenter.ToolTipText = ""
        Me.pbTopCenter.TransparentColor = "#D4D0C8"
        Me.pbTopCenter.UserdefindPicture = Nothing
        Me.pbTopCenter.UseVisualStyleBackColor = False
        Me.pbTopCenter.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbBottomLeft
        '
        Me.pbBottomLeft.AutoEllipsis = True
        Me.pbBottomLeft.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbBottomLeft.Code = Nothing
        Me.pbBottomLeft.Editable = False
        Me.pbBottomLeft.File = Nothing
        Me.pbBottomLeft.FileFilter = Nothing
        Me.pbBottomLeft.FitToGrid = False
        Me.pbBottomLeft.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBottomLeft.FixLanguage = False
        Me.pbBottomLeft.HelpKeyword = Nothing
        Me.pbBottomLeft.HelpNamespace = Nothing
        Me.pbBottomLeft.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBottomLeft.HelpString = Nothing
        Me.pbBottomLeft.Location = New System.Drawing.Point(9, 85)
        Me.pbBottomLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbBottomLeft.Mark = False
        Me.pbBottomLeft.Name = "pbBottomLeft"
        Me.pbBottomLeft.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbBottomLeft.ReducedEditable = False
        Me.pbBottomLeft.Report = Nothing
        Me.pbBottomLeft.ShowHelp = False
        Me.pbBottomLeft.Size = New System.Drawing.Size(84, 28)
        Me.pbBottomLeft.TabIndex = 6
        Me.pbBottomLeft.TextOnlyEditable = False
        Me.pbBottomLeft.ToolTipText = ""
        Me.pbBottomLeft.TransparentColor = "#D4D0C8"
        Me.pbBottomLeft.UserdefindPicture = Nothing
        Me.pbBottomLeft.UseVisualStyleBackColor = False
        Me.pbBottomLeft.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbMiddleCenter
        '
        Me.pbMiddleCenter.AutoEllipsis = True
        Me.pbMiddleCenter.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbMiddleCenter.Code = Nothing
        Me.pbMiddleCenter.Editable = False
        Me.pbMiddleCenter.File = Nothing
        Me.pbMiddleCenter.FileFilter = Nothing
        Me.pbMiddleCenter.FitToGrid = False
        Me.pbMiddleCenter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMiddleCenter.FixLanguage = False
        Me.pbMiddleCenter.HelpKeyword = Nothing
        Me.pbMiddleCenter.HelpNamespace = Nothing
        Me.pbMiddleCenter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMiddleCenter.HelpString = Nothing
        Me.pbMiddleCenter.Location = New System.Drawing.Point(100, 51)
        Me.pbMiddleCenter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMiddleCenter.Mark = False
        Me.pbMiddleCenter.Name = "pbMiddleCenter"
        Me.pbMiddleCenter.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbMiddleCenter.ReducedEditable = False
        Me.pbMiddleCenter.Report = Nothing
        Me.pbMiddleCenter.ShowHelp = False
        Me.pbMiddleCenter.Size = New System.Drawing.Size(84, 28)
        Me.pbMiddleCenter.TabIndex = 4
        Me.pbMiddleCenter.TextOnlyEditable = False
        Me.pbMiddleCenter.ToolTipText = ""
        Me.pbMiddleCenter.TransparentColor = "#D4D0C8"
        Me.pbMiddleCenter.UserdefindPicture = Nothing
        Me.pbMiddleCenter.UseVisualStyleBackColor = False
        Me.pbMiddleCenter.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'pbMiddleRight
        '
        Me.pbMiddleRight.AutoEllipsis = True
        Me.pbMiddleRight.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbMiddleRight.Code = Nothing
        Me.pbMiddleRight.Editable = False
        Me.pbMiddleRight.File = Nothing
        Me.pbMiddleRight.FileFilter = Nothing
        Me.pbMiddleRight.FitToGrid = False
        Me.pbMiddleRight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbMiddleRight.FixLanguage = False
        Me.pbMiddleRight.HelpKeyword = Nothing
        Me.pbMiddleRight.HelpNamespace = Nothing
        Me.pbMiddleRight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbMiddleRight.HelpString = Nothing
        Me.pbMiddleRight.Location = New System.Drawing.Point(191, 51)
        Me.pbMiddleRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbMiddleRight.Mark = False
        Me.pbMiddleRight.Name = "pbMiddleRight"
        Me.pbMiddleRight.Picture = Controls1.PushButton.ePicture.Empty
        Me.pbMiddleRight.ReducedEditable = False
        Me.pbMiddleRight.Report = Nothing
        Me.pbMiddleRight.ShowHelp = False
        Me.pbMiddleRight.Size = New System.Drawing.Size(84, 28)
        Me.pbMiddleRight.TabIndex = 5
        Me.pbMiddleRight.TextOnlyEditable = False
        Me.pbMiddleRight.ToolTipText = ""
        Me.pbMiddleRight.TransparentColor = "#D4D0C8"
        Me.pbMiddleRight.UserdefindPicture = Nothing
        Me.pbMiddleRight.UseVisualStyleBackColor = False
        Me.pbMiddleRight.Valence = Controls1.PushButton.eValence.Unchecked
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
        Me.pbCancel.Location = New System.Drawing.Point(208, 135)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 1
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = False
        Me.pbCancel.Valence = Controls1.PushButton.eValence.Unchecked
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
        Me.pbOk.Location = New System.Drawing.Point(117, 135)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.None
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(84, 28)
        Me.pbOk.TabIndex = 0
        Me.pbOk.Text = "&Ok"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = False
        Me.pbOk.Valence = Controls1.PushButton.eValence.Unchecked
        '
        'EditLanguageAlign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(298, 171)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.frSize)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditLanguageAlign"
        Me.Text = "Ausrichtung"
        Me.frSize.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frSize As Controls1.Frame
    Friend WithEvents pbBottomRight As Controls1.PushButton
    Friend WithEvents pbTopLeft As Controls1.PushButton
    Friend WithEvents pbTopRight As Controls1.PushButton
    Friend WithEvents pbBottomCenter As Controls1.PushButton
    Friend WithEvents pbMiddleLeft As Controls1.PushButton
    Friend WithEvents pbTopCenter As Controls1.PushButton
    Friend WithEvents pbBottomLeft As Controls1.PushButton
    Friend WithEvents pbMiddleCenter As Controls1.PushButton
    Friend WithEvents pbMiddleRight As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbOk As Controls1.PushButton
End Class
