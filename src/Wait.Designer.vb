<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Wait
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Wait))
        Me.frWait = New Controls1.Frame()
        Me.lbWaitText = New Controls1.Label()
        Me.frWait.SuspendLayout()
        Me.SuspendLayout()
        '
        'frWait
        '
        Me.frWait.Controls.Add(Me.lbWaitText)
        Me.frWait.Editable = False
        Me.frWait.FitToGrid = False
        Me.frWait.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frWait.FixLanguage = False
        Me.frWait.Glass = False
        Me.frWait.Location = New System.Drawing.Point(4, 3)
        Me.frWait.Mark = False
        Me.frWait.Name = "frWait"
        Me.frWait.ReducedEditable = False
        Me.frWait.Root = False
        Me.frWait.Size = New System.Drawing.Size(505, 59)
        Me.frWait.TabIndex = 0
        Me.frWait.TabStop = False
        Me.frWait.TextOnlyEditable = False
        Me.frWait.TranslateDeleteQuestion = ""
        '
        'lbWaitText
        '
        Me.lbWaitText.Editable = False
        Me.lbWaitText.FitToGrid = False
        Me.lbWaitText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbWaitText.FixLanguage = False
        Me.lbWaitText.Glass = False
        Me.lbWaitText.Heading = False
        Me.lbWaitText.HelpKeyword = Nothing
        Me.lbWaitText.HelpNamespace = Nothing
        Me.lbWaitText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbWaitText.HelpString = Nothing
        Me.lbWaitText.Location = New System.Drawing.Point(8, 16)
        Me.lbWaitText.Mark = False
        Me.lbWaitText.Name = "lbWaitText"
        Me.lbWaitText.ReducedEditable = False
        Me.lbWaitText.ShowHelp = False
        Me.lbWaitText.Size = New System.Drawing.Size(491, 29)
        Me.lbWaitText.TabIndex = 0
        Me.lbWaitText.Text = "Druckformular wird erstellt !"
        Me.lbWaitText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbWaitText.TextOnlyEditable = False
        '
        'Wait
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(514, 69)
        Me.ControlBox = False
        Me.Controls.Add(Me.frWait)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Wait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bitte warten..."
        Me.TopMost = True
        Me.frWait.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frWait As Controls1.Frame
    Friend WithEvents lbWaitText As Controls1.Label
End Class
