<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebDownload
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
        Me.components = New System.ComponentModel.Container()
        Me.frStatus = New System.Windows.Forms.GroupBox()
        Me.lbStat = New System.Windows.Forms.Label()
        Me.prbStat = New System.Windows.Forms.ProgressBar()
        Me.timRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.frStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'frStatus
        '
        Me.frStatus.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frStatus.Controls.Add(Me.lbStat)
        Me.frStatus.Controls.Add(Me.prbStat)
        Me.frStatus.Location = New System.Drawing.Point(3, 2)
        Me.frStatus.Name = "frStatus"
        Me.frStatus.Size = New System.Drawing.Size(226, 68)
        Me.frStatus.TabIndex = 0
        Me.frStatus.TabStop = False
        '
        'lbStat
        '
        Me.lbStat.Location = New System.Drawing.Point(12, 45)
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(203, 13)
        Me.lbStat.TabIndex = 10
        Me.lbStat.Text = "Status"
        Me.lbStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'prbStat
        '
        Me.prbStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbStat.Location = New System.Drawing.Point(12, 19)
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(203, 23)
        Me.prbStat.TabIndex = 9
        '
        'timRefresh
        '
        Me.timRefresh.Enabled = True
        Me.timRefresh.Interval = 10
        '
        'WebDownload
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(236, 76)
        Me.Controls.Add(Me.frStatus)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WebDownload"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WebDownload"
        Me.TopMost = True
        Me.frStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frStatus As System.Windows.Forms.GroupBox
    Friend WithEvents lbStat As System.Windows.Forms.Label
    Friend WithEvents prbStat As System.Windows.Forms.ProgressBar
    Friend WithEvents timRefresh As System.Windows.Forms.Timer
End Class
