<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadPseudonymization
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbInfo = New Controls1.Label()
        Me.lbTarget = New Controls1.Label()
        Me.dfTarget = New Controls1.DataField()
        Me.pbTarget = New Controls1.PushButton()
        Me.prbStat = New System.Windows.Forms.ProgressBar()
        Me.lbStat = New Controls1.Label()
        Me.pbStart = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.SuspendLayout()
        '
        'lbInfo
        '
        Me.lbInfo.Location = New System.Drawing.Point(12, 12)
        Me.lbInfo.Name = "lbInfo"
        Me.lbInfo.Size = New System.Drawing.Size(476, 48)
        Me.lbInfo.TabIndex = 0
        Me.lbInfo.FixLanguage = True
        '
        'lbTarget
        '
        Me.lbTarget.Location = New System.Drawing.Point(12, 70)
        Me.lbTarget.Name = "lbTarget"
        Me.lbTarget.Size = New System.Drawing.Size(100, 20)
        Me.lbTarget.TabIndex = 1
        Me.lbTarget.Text = "Zieldatei"
        '
        'dfTarget
        '
        Me.dfTarget.Location = New System.Drawing.Point(112, 68)
        Me.dfTarget.Name = "dfTarget"
        Me.dfTarget.Size = New System.Drawing.Size(340, 20)
        Me.dfTarget.TabIndex = 2
        '
        'pbTarget
        '
        Me.pbTarget.Location = New System.Drawing.Point(458, 66)
        Me.pbTarget.Name = "pbTarget"
        Me.pbTarget.Size = New System.Drawing.Size(30, 24)
        Me.pbTarget.TabIndex = 3
        Me.pbTarget.Text = "..."
        '
        'prbStat
        '
        Me.prbStat.Location = New System.Drawing.Point(12, 102)
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(476, 16)
        Me.prbStat.TabIndex = 4
        '
        'lbStat
        '
        Me.lbStat.Location = New System.Drawing.Point(12, 124)
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(476, 20)
        Me.lbStat.TabIndex = 5
        Me.lbStat.FixLanguage = True
        '
        'pbStart
        '
        Me.pbStart.Location = New System.Drawing.Point(276, 152)
        Me.pbStart.Name = "pbStart"
        Me.pbStart.Size = New System.Drawing.Size(120, 28)
        Me.pbStart.TabIndex = 6
        Me.pbStart.Text = "Pseudonymisieren"
        '
        'pbCancel
        '
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.Location = New System.Drawing.Point(404, 152)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 7
        Me.pbCancel.Text = "Schließen"
        '
        'WadPseudonymization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbCancel
        Me.ClientSize = New System.Drawing.Size(500, 192)
        Me.Controls.Add(Me.lbInfo)
        Me.Controls.Add(Me.lbTarget)
        Me.Controls.Add(Me.dfTarget)
        Me.Controls.Add(Me.pbTarget)
        Me.Controls.Add(Me.prbStat)
        Me.Controls.Add(Me.lbStat)
        Me.Controls.Add(Me.pbStart)
        Me.Controls.Add(Me.pbCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WadPseudonymization"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pseudonymisierung"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbInfo As Controls1.Label
    Friend WithEvents lbTarget As Controls1.Label
    Friend WithEvents dfTarget As Controls1.DataField
    Friend WithEvents pbTarget As Controls1.PushButton
    Friend WithEvents prbStat As System.Windows.Forms.ProgressBar
    Friend WithEvents lbStat As Controls1.Label
    Friend WithEvents pbStart As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
End Class
