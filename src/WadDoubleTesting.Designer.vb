<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadDoubleTesting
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
        Me.lbComment = New Controls1.Label()
        Me.tblData = New Controls1.DataGridView()
        Me.pbClose = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbComment
        '
        Me.lbComment.Location = New System.Drawing.Point(12, 12)
        Me.lbComment.Size = New System.Drawing.Size(690, 20)
        Me.lbComment.Text = "Mehrfach getestete Substanzen"
        Me.lbComment.Name = "lbComment"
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
        Me.tblData.Location = New System.Drawing.Point(12, 38)
        Me.tblData.Size = New System.Drawing.Size(690, 360)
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
        'WadDoubleTesting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 448)
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mehrfachtestungen"
        Me.Controls.Add(Me.lbComment)
        Me.Controls.Add(Me.tblData)
        Me.Controls.Add(Me.pbClose)
        Me.Name = "WadDoubleTesting"
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbComment As Controls1.Label
    Friend WithEvents tblData As Controls1.DataGridView
    Friend WithEvents pbClose As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider

End Class
