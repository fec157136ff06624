<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadReaction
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
        Me.lbBlock = New Controls1.Label()
        Me.coBlock = New Controls1.ComboBox()
        Me.lbTime = New Controls1.Label()
        Me.coTime = New Controls1.ComboBox()
        Me.pbAddTime = New Controls1.PushButton()
        Me.tblData = New Controls1.DataGridView()
        Me.pbComment = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbBlock
        '
        Me.lbBlock.Location = New System.Drawing.Point(12, 15)
        Me.lbBlock.Size = New System.Drawing.Size(110, 20)
        Me.lbBlock.Text = "Testblock"
        Me.lbBlock.Name = "lbBlock"
        '
        'coBlock
        '
        Me.coBlock.Location = New System.Drawing.Point(126, 12)
        Me.coBlock.Size = New System.Drawing.Size(300, 23)
        Me.coBlock.TabIndex = 0
        Me.coBlock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coBlock.Name = "coBlock"
        '
        'lbTime
        '
        Me.lbTime.Location = New System.Drawing.Point(446, 15)
        Me.lbTime.Size = New System.Drawing.Size(120, 20)
        Me.lbTime.Text = "Ablesezeitpunkt"
        Me.lbTime.Name = "lbTime"
        '
        'coTime
        '
        Me.coTime.Location = New System.Drawing.Point(570, 12)
        Me.coTime.Size = New System.Drawing.Size(120, 23)
        Me.coTime.TabIndex = 1
        Me.coTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coTime.Name = "coTime"
        '
        'pbAddTime
        '
        Me.pbAddTime.Location = New System.Drawing.Point(696, 10)
        Me.pbAddTime.Size = New System.Drawing.Size(110, 27)
        Me.pbAddTime.TabIndex = 2
        Me.pbAddTime.Text = "Hinzufügen"
        Me.pbAddTime.Name = "pbAddTime"
        '
        'tblData
        '
        Me.tblData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.AllowUserToResizeRows = False
        Me.tblData.RowHeadersVisible = False
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblData.Location = New System.Drawing.Point(12, 46)
        Me.tblData.Size = New System.Drawing.Size(794, 440)
        Me.tblData.TabIndex = 3
        Me.tblData.Name = "tblData"
        '
        'pbComment
        '
        Me.pbComment.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.pbComment.Location = New System.Drawing.Point(12, 496)
        Me.pbComment.Size = New System.Drawing.Size(110, 30)
        Me.pbComment.TabIndex = 4
        Me.pbComment.Text = "Kommentar"
        Me.pbComment.Name = "pbComment"
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pbSave.Location = New System.Drawing.Point(584, 496)
        Me.pbSave.Size = New System.Drawing.Size(106, 30)
        Me.pbSave.TabIndex = 5
        Me.pbSave.Text = "Speichern"
        Me.pbSave.Name = "pbSave"
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pbCancel.Location = New System.Drawing.Point(700, 496)
        Me.pbCancel.Size = New System.Drawing.Size(106, 30)
        Me.pbCancel.TabIndex = 6
        Me.pbCancel.Text = "Abbrechen"
        Me.pbCancel.Name = "pbCancel"
        '
        'hpHelp
        '
        '
        'WadReaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(818, 536)
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ablesung"
        Me.Controls.Add(Me.lbBlock)
        Me.Controls.Add(Me.coBlock)
        Me.Controls.Add(Me.lbTime)
        Me.Controls.Add(Me.coTime)
        Me.Controls.Add(Me.pbAddTime)
        Me.Controls.Add(Me.tblData)
        Me.Controls.Add(Me.pbComment)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.pbCancel)
        Me.Name = "WadReaction"
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lbBlock As Controls1.Label
    Friend WithEvents coBlock As Controls1.ComboBox
    Friend WithEvents lbTime As Controls1.Label
    Friend WithEvents coTime As Controls1.ComboBox
    Friend WithEvents pbAddTime As Controls1.PushButton
    Friend WithEvents tblData As Controls1.DataGridView
    Friend WithEvents pbComment As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider

End Class
