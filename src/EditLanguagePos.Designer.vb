<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EditLanguagePos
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
        Me.lbX = New Controls1.Label()
        Me.lbY = New Controls1.Label()
        Me.nudX = New Controls1.NumericUpDown()
        Me.nudY = New Controls1.NumericUpDown()
        Me.pbOk = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        CType(Me.nudX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbX
        '
        Me.lbX.Location = New System.Drawing.Point(12, 16)
        Me.lbX.Name = "lbX"
        Me.lbX.Size = New System.Drawing.Size(80, 20)
        Me.lbX.TabIndex = 0
        Me.lbX.Text = "X"
        '
        'nudX
        '
        Me.nudX.Location = New System.Drawing.Point(98, 14)
        Me.nudX.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudX.Name = "nudX"
        Me.nudX.Size = New System.Drawing.Size(90, 20)
        Me.nudX.TabIndex = 1
        '
        'lbY
        '
        Me.lbY.Location = New System.Drawing.Point(12, 44)
        Me.lbY.Name = "lbY"
        Me.lbY.Size = New System.Drawing.Size(80, 20)
        Me.lbY.TabIndex = 2
        Me.lbY.Text = "Y"
        '
        'nudY
        '
        Me.nudY.Location = New System.Drawing.Point(98, 42)
        Me.nudY.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudY.Name = "nudY"
        Me.nudY.Size = New System.Drawing.Size(90, 20)
        Me.nudY.TabIndex = 3
        '
        'pbOk
        '
        Me.pbOk.Location = New System.Drawing.Point(12, 76)
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Size = New System.Drawing.Size(84, 28)
        Me.pbOk.TabIndex = 4
        Me.pbOk.Text = "Ok"
        '
        'pbCancel
        '
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.Location = New System.Drawing.Point(104, 76)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 5
        Me.pbCancel.Text = "Abbrechen"
        '
        'EditLanguagePos
        '
        Me.AcceptButton = Me.pbOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbCancel
        Me.ClientSize = New System.Drawing.Size(200, 116)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.nudY)
        Me.Controls.Add(Me.lbY)
        Me.Controls.Add(Me.nudX)
        Me.Controls.Add(Me.lbX)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EditLanguagePos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Position"
        CType(Me.nudX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lbX As Controls1.Label
    Friend WithEvents lbY As Controls1.Label
    Friend WithEvents nudX As Controls1.NumericUpDown
    Friend WithEvents nudY As Controls1.NumericUpDown
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
End Class
