<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Params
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Params))
        Me.pbCancel = New Controls1.PushButton()
        Me.frParams = New Controls1.Frame()
        Me.lbDescriptions1 = New Controls1.Label()
        Me.lbDescriptions2 = New Controls1.Label()
        Me.lbParams1 = New Controls1.Label()
        Me.lbParams2 = New Controls1.Label()
        Me.frParams.SuspendLayout
        Me.SuspendLayout
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = true
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Normal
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
        Me.pbCancel.Location = New System.Drawing.Point(693, 413)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = false
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Normal
        Me.pbCancel.ReducedEditable = false
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = false
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 16
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = false
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = false
        Me.pbCancel.Valence = 0
        '
        'frParams
        '
        Me.frParams.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.frParams.Controls.Add(Me.lbDescriptions1)
        Me.frParams.Controls.Add(Me.lbDescriptions2)
        Me.frParams.Controls.Add(Me.lbParams1)
        Me.frParams.Controls.Add(Me.lbParams2)
        Me.frParams.Editable = false
        Me.frParams.FitToGrid = false
        Me.frParams.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frParams.FixLanguage = false
        Me.frParams.Glass = false
        Me.frParams.Location = New System.Drawing.Point(14, 14)
        Me.frParams.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frParams.Mark = false
        Me.frParams.Name = "frParams"
        Me.frParams.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frParams.ReducedEditable = false
        Me.frParams.Root = false
        Me.frParams.Size = New System.Drawing.Size(763, 392)
        Me.frParams.TabIndex = 14
        Me.frParams.TabStop = false
        Me.frParams.TextOnlyEditable = false
        Me.frParams.TranslateDeleteQuestion = ""
        '
        'lbDescriptions1
        '
        Me.lbDescriptions1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbDescriptions1.Editable = false
        Me.lbDescriptions1.FitToGrid = false
        Me.lbDescriptions1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDescriptions1.FixLanguage = false
        Me.lbDescriptions1.Glass = false
        Me.lbDescriptions1.Heading = false
        Me.lbDescriptions1.HelpKeyword = Nothing
        Me.lbDescriptions1.HelpNamespace = Nothing
        Me.lbDescriptions1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDescriptions1.HelpString = Nothing
        Me.lbDescriptions1.Location = New System.Drawing.Point(348, 22)
        Me.lbDescriptions1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDescriptions1.Mark = false
        Me.lbDescriptions1.Name = "lbDescriptions1"
        Me.lbDescriptions1.ReducedEditable = false
        Me.lbDescriptions1.ShowHelp = false
        Me.lbDescriptions1.Size = New System.Drawing.Size(362, 21)
        Me.lbDescriptions1.TabIndex = 3
        Me.lbDescriptions1.Text = "Funktionsbeschreibung"
        Me.lbDescriptions1.TextOnlyEditable = false
        '
        'lbDescriptions2
        '
        Me.lbDescriptions2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lbDescriptions2.Editable = false
        Me.lbDescriptions2.FitToGrid = false
        Me.lbDescriptions2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDescriptions2.FixLanguage = false
        Me.lbDescriptions2.Glass = false
        Me.lbDescriptions2.Heading = false
        Me.lbDescriptions2.HelpKeyword = Nothing
        Me.lbDescriptions2.HelpNamespace = Nothing
        Me.lbDescriptions2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDescriptions2.HelpString = Nothing
        Me.lbDescriptions2.Location = New System.Drawing.Point(348, 52)
        Me.lbDescriptions2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDescriptions2.Mark = false
        Me.lbDescriptions2.Name = "lbDescriptions2"
        Me.lbDescriptions2.ReducedEditable = false
        Me.lbDescriptions2.ShowHelp = false
        Me.lbDescriptions2.Size = New System.Drawing.Size(408, 324)
        Me.lbDescriptions2.TabIndex = 4
        Me.lbDescriptions2.Text = "Hilfe"
        Me.lbDescriptions2.TextOnlyEditable = false
        '
        'lbParams1
        '
        Me.lbParams1.Editable = false
        Me.lbParams1.FitToGrid = false
        Me.lbParams1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbParams1.FixLanguage = false
        Me.lbParams1.Glass = false
        Me.lbParams1.Heading = false
        Me.lbParams1.HelpKeyword = Nothing
        Me.lbParams1.HelpNamespace = Nothing
        Me.lbParams1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbParams1.HelpString = Nothing
        Me.lbParams1.Location = New System.Drawing.Point(15, 22)
        Me.lbParams1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbParams1.Mark = false
        Me.lbParams1.Name = "lbParams1"
        Me.lbParams1.ReducedEditable = false
        Me.lbParams1.ShowHelp = false
        Me.lbParams1.Size = New System.Drawing.Size(103, 21)
        Me.lbParams1.TabIndex = 0
        Me.lbParams1.Text = "Parameter"
        Me.lbParams1.TextOnlyEditable = false
        '
        'lbParams2
        '
        Me.lbParams2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.lbParams2.Editable = false
        Me.lbParams2.FitToGrid = false
        Me.lbParams2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbParams2.FixLanguage = false
        Me.lbParams2.Glass = false
        Me.lbParams2.Heading = false
        Me.lbParams2.HelpKeyword = Nothing
        Me.lbParams2.HelpNamespace = Nothing
        Me.lbParams2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbParams2.HelpString = Nothing
        Me.lbParams2.Location = New System.Drawing.Point(15, 52)
        Me.lbParams2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbParams2.Mark = false
        Me.lbParams2.Name = "lbParams2"
        Me.lbParams2.ReducedEditable = false
        Me.lbParams2.ShowHelp = false
        Me.lbParams2.Size = New System.Drawing.Size(326, 324)
        Me.lbParams2.TabIndex = 2
        Me.lbParams2.Text = "-H"
        Me.lbParams2.TextOnlyEditable = false
        '
        'Params
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 15!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(791, 455)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frParams)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "Params"
        Me.Text = "Kommandozeilen-Parameter"
        Me.frParams.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents frParams As Controls1.Frame
    Friend WithEvents lbParams1 As Controls1.Label
    Friend WithEvents lbParams2 As Controls1.Label
    Friend WithEvents lbDescriptions1 As Controls1.Label
    Friend WithEvents lbDescriptions2 As Controls1.Label
End Class
