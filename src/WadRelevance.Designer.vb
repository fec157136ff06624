<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadRelevance
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.frRelevance = New Controls1.Frame()
        Me.lbComment = New Controls1.Label()
        Me.tblReaction = New Controls1.DataGridView()
        Me.frRelevance.SuspendLayout()
        CType(Me.tblReaction, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frRelevance
        '
        Me.frRelevance.Controls.Add(Me.lbComment)
        Me.frRelevance.Controls.Add(Me.tblReaction)
        Me.frRelevance.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frRelevance.Location = New System.Drawing.Point(4, 6)
        Me.frRelevance.Size = New System.Drawing.Size(868, 450)
        Me.frRelevance.TabIndex = 0
        Me.frRelevance.Text = "Relevanzbewertung"
        Me.frRelevance.TabStop = False
        Me.frRelevance.Name = "frRelevance"
        '
        'lbComment
        '
        Me.lbComment.Location = New System.Drawing.Point(10, 22)
        Me.lbComment.Size = New System.Drawing.Size(840, 20)
        Me.lbComment.Text = "Relevanz, Kontaktstoff und Beschreibung je positiv getesteter Substanz"
        Me.lbComment.Name = "lbComment"
        '
        'tblReaction
        '
        Me.tblReaction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tblReaction.AllowUserToAddRows = False
        Me.tblReaction.AllowUserToDeleteRows = False
        Me.tblReaction.AllowUserToResizeRows = False
        Me.tblReaction.RowHeadersVisible = False
        Me.tblReaction.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblReaction.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblReaction.Location = New System.Drawing.Point(10, 46)
        Me.tblReaction.Size = New System.Drawing.Size(848, 394)
        Me.tblReaction.TabIndex = 1
        Me.tblReaction.Name = "tblReaction"
        '
        'WadRelevance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.DoubleBuffered = True
        Me.Size = New System.Drawing.Size(875, 462)
        Me.Controls.Add(Me.frRelevance)
        Me.Name = "WadRelevance"
        CType(Me.tblReaction, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frRelevance.ResumeLayout(False)
        Me.frRelevance.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frRelevance As Controls1.Frame
    Friend WithEvents lbComment As Controls1.Label
    Public WithEvents tblReaction As Controls1.DataGridView

End Class
