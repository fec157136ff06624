<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadDkgUpdate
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
        Me.lbVersion = New Controls1.Label()
        Me.dfVersion = New Controls1.DataField()
        Me.tblBlocks = New Controls1.DataGridView()
        Me.prbStat = New System.Windows.Forms.ProgressBar()
        Me.lbStat = New Controls1.Label()
        Me.pbStart = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        CType(Me.tblBlocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbVersion
        '
        Me.lbVersion.Location = New System.Drawing.Point(12, 14)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(110, 20)
        Me.lbVersion.TabIndex = 0
        Me.lbVersion.Text = "DKG Update vom"
        '
        'dfVersion
        '
        Me.dfVersion.Location = New System.Drawing.Point(128, 12)
        Me.dfVersion.Name = "dfVersion"
        Me.dfVersion.ReadOnly = True
        Me.dfVersion.Size = New System.Drawing.Size(460, 20)
        Me.dfVersion.TabIndex = 1
        '
        'tblBlocks
        '
        Me.tblBlocks.AllowUserToAddRows = False
        Me.tblBlocks.AllowUserToDeleteRows = False
        Me.tblBlocks.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblBlocks.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.tblBlocks.Location = New System.Drawing.Point(12, 42)
        Me.tblBlocks.Name = "tblBlocks"
        Me.tblBlocks.ReadOnly = True
        Me.tblBlocks.RowHeadersVisible = False
        Me.tblBlocks.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlocks.Size = New System.Drawing.Size(576, 300)
        Me.tblBlocks.TabIndex = 2
        '
        'prbStat
        '
        Me.prbStat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prbStat.Location = New System.Drawing.Point(12, 352)
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(576, 16)
        Me.prbStat.TabIndex = 3
        '
        'lbStat
        '
        Me.lbStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbStat.Location = New System.Drawing.Point(12, 380)
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(340, 20)
        Me.lbStat.TabIndex = 4
        Me.lbStat.FixLanguage = True
        '
        'pbStart
        '
        Me.pbStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbStart.Location = New System.Drawing.Point(376, 376)
        Me.pbStart.Name = "pbStart"
        Me.pbStart.Size = New System.Drawing.Size(120, 28)
        Me.pbStart.TabIndex = 5
        Me.pbStart.Text = "Aktualisieren"
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.Location = New System.Drawing.Point(504, 376)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Size = New System.Drawing.Size(84, 28)
        Me.pbCancel.TabIndex = 6
        Me.pbCancel.Text = "Schließen"
        '
        'WadDkgUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbCancel
        Me.ClientSize = New System.Drawing.Size(600, 416)
        Me.Controls.Add(Me.lbVersion)
        Me.Controls.Add(Me.dfVersion)
        Me.Controls.Add(Me.tblBlocks)
        Me.Controls.Add(Me.prbStat)
        Me.Controls.Add(Me.lbStat)
        Me.Controls.Add(Me.pbStart)
        Me.Controls.Add(Me.pbCancel)
        Me.MinimizeBox = False
        Me.Name = "WadDkgUpdate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DKG Update"
        CType(Me.tblBlocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbVersion As Controls1.Label
    Friend WithEvents dfVersion As Controls1.DataField
    Friend WithEvents tblBlocks As Controls1.DataGridView
    Friend WithEvents prbStat As System.Windows.Forms.ProgressBar
    Friend WithEvents lbStat As Controls1.Label
    Friend WithEvents pbStart As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
End Class
