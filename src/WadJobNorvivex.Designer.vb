<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadJobNorvivex
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbJob1 = New Controls1.Label()
        Me.lbJob1Text = New Controls1.Label()
        Me.lbJob2 = New Controls1.Label()
        Me.lbJob2Text = New Controls1.Label()
        Me.tblData = New Controls1.DataGridView()
        Me.pbClose = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbJob1
        '
        Me.lbJob1.Location = New System.Drawing.Point(12, 12)
        Me.lbJob1.Size = New System.Drawing.Size(200, 20)
        Me.lbJob1.Text = "1. aktueller Beruf"
        Me.lbJob1.Name = "lbJob1"
        '
        'lbJob1Text
        '
        Me.lbJob1Text.Location = New System.Drawing.Point(216, 12)
        Me.lbJob1Text.Size = New System.Drawing.Size(486, 20)
        Me.lbJob1Text.Name = "lbJob1Text"
        '
        'lbJob2
        '
        Me.lbJob2.Location = New System.Drawing.Point(12, 36)
        Me.lbJob2.Size = New System.Drawing.Size(200, 20)
        Me.lbJob2.Text = "2. aktueller Beruf"
        Me.lbJob2.Name = "lbJob2"
        '
        'lbJob2Text
        '
        Me.lbJob2Text.Location = New System.Drawing.Point(216, 36)
        Me.lbJob2Text.Size = New System.Drawing.Size(486, 20)
        Me.lbJob2Text.Name = "lbJob2Text"
        '
        'tblData
        '
        Me.tblData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.AllowUserToResizeRows = False
        Me.tblData.ReadOnly = True
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.tblData.Location = New System.Drawing.Point(12, 64)
        Me.tblData.Size = New System.Drawing.Size(690, 334)
        Me.tblData.TabIndex = 0
        Me.tblData.Name = "tblData"
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pbClose.Location = New System.Drawing.Point(596, 408)
        Me.pbClose.Size = New System.Drawing.Size(106, 30)
        Me.pbClose.TabIndex = 1
        Me.pbClose.Text = "Schließen"
        Me.pbClose.Name = "pbClose"
        '
        'hpHelp
        '
        '
        'WadJobNorvivex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 448)
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Berufsanamnese"
        Me.Controls.Add(Me.lbJob1)
        Me.Controls.Add(Me.lbJob1Text)
        Me.Controls.Add(Me.lbJob2)
        Me.Controls.Add(Me.lbJob2Text)
        Me.Controls.Add(Me.tblData)
        Me.Controls.Add(Me.pbClose)
        Me.Name = "WadJobNorvivex"
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbJob1 As Controls1.Label
    Friend WithEvents lbJob1Text As Controls1.Label
    Friend WithEvents lbJob2 As Controls1.Label
    Friend WithEvents lbJob2Text As Controls1.Label
    Friend WithEvents tblData As Controls1.DataGridView
    Friend WithEvents pbClose As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider

End Class
