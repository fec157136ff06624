<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutNorvivex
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
        Me.lbProduct = New Controls1.Label()
        Me.lbVersion = New Controls1.Label()
        Me.lbDate = New Controls1.Label()
        Me.lbCopyright = New Controls1.Label()
        Me.lbFramework = New Controls1.Label()
        Me.dfLicense = New Controls1.DataField()
        Me.pbOk = New Controls1.PushButton()
        Me.SuspendLayout()
        '
        'lbProduct
        '
        Me.lbProduct.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lbProduct.Location = New System.Drawing.Point(12, 12)
        Me.lbProduct.Name = "lbProduct"
        Me.lbProduct.Size = New System.Drawing.Size(376, 28)
        Me.lbProduct.TabIndex = 0
        Me.lbProduct.Text = "cynedex"
        '
        'lbVersion
        '
        Me.lbVersion.Location = New System.Drawing.Point(12, 46)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(376, 20)
        Me.lbVersion.TabIndex = 1
        Me.lbVersion.Text = "Version"
        '
        'lbDate
        '
        Me.lbDate.Location = New System.Drawing.Point(12, 68)
        Me.lbDate.Name = "lbDate"
        Me.lbDate.Size = New System.Drawing.Size(376, 20)
        Me.lbDate.TabIndex = 2
        Me.lbDate.Text = "Erstellt am"
        '
        'lbCopyright
        '
        Me.lbCopyright.Location = New System.Drawing.Point(12, 90)
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.Size = New System.Drawing.Size(376, 20)
        Me.lbCopyright.TabIndex = 3
        Me.lbCopyright.FixLanguage = True
        '
        'lbFramework
        '
        Me.lbFramework.Location = New System.Drawing.Point(12, 112)
        Me.lbFramework.Name = "lbFramework"
        Me.lbFramework.Size = New System.Drawing.Size(376, 20)
        Me.lbFramework.TabIndex = 4
        Me.lbFramework.FixLanguage = True
        '
        'dfLicense
        '
        Me.dfLicense.Location = New System.Drawing.Point(12, 138)
        Me.dfLicense.Multiline = True
        Me.dfLicense.Name = "dfLicense"
        Me.dfLicense.ReadOnly = True
        Me.dfLicense.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dfLicense.Size = New System.Drawing.Size(376, 90)
        Me.dfLicense.TabIndex = 5
        '
        'pbOk
        '
        Me.pbOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.pbOk.Location = New System.Drawing.Point(304, 236)
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Size = New System.Drawing.Size(84, 28)
        Me.pbOk.TabIndex = 6
        Me.pbOk.Text = "Ok"
        '
        'AboutNorvivex
        '
        Me.AcceptButton = Me.pbOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbOk
        Me.ClientSize = New System.Drawing.Size(400, 276)
        Me.Controls.Add(Me.lbProduct)
        Me.Controls.Add(Me.lbVersion)
        Me.Controls.Add(Me.lbDate)
        Me.Controls.Add(Me.lbCopyright)
        Me.Controls.Add(Me.lbFramework)
        Me.Controls.Add(Me.dfLicense)
        Me.Controls.Add(Me.pbOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutNorvivex"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Über"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbProduct As Controls1.Label
    Friend WithEvents lbVersion As Controls1.Label
    Friend WithEvents lbDate As Controls1.Label
    Friend WithEvents lbCopyright As Controls1.Label
    Friend WithEvents lbFramework As Controls1.Label
    Friend WithEvents dfLicense As Controls1.DataField
    Friend WithEvents pbOk As Controls1.PushButton
End Class
