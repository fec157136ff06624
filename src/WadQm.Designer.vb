<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadQm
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
        Me.tblQm = New Controls1.DataGridView()
        Me.lbStat = New Controls1.Label()
        Me.pbRefresh = New Controls1.PushButton()
        Me.pbTransfer = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        CType(Me.tblQm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblQm
        '
        Me.tblQm.AllowUserToAddRows = False
        Me.tblQm.AllowUserToDeleteRows = False
        Me.tblQm.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblQm.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.tblQm.Location = New System.Drawing.Point(12, 12)
        Me.tblQm.Name = "tblQm"
        Me.tblQm.ReadOnly = True
        Me.tblQm.RowHeadersVisible = False
        Me.tblQm.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblQm.Size = New System.Drawing.Size(860, 400)
        Me.tblQm.TabIndex = 0
        '
        'lbStat
        '
        Me.lbStat.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbStat.Location = New System.Drawing.Point(12, 424)
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(460, 20)
        Me.lbStat.TabIndex = 1
        Me.lbStat.FixLanguage = True
        '
        'pbRefresh
        '
        Me.pbRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbRefresh.Location = New System.Drawing.Point(488, 420)
        Me.pbRefresh.Name = "pbRefresh"
        Me.pbRefresh.Size = New System.Drawing.Size(120, 28)
        Me.pbRefresh.TabIndex = 2
        Me.pbRefresh.Text = "Prüfen"
        '
        'pbTransfer
        '
        Me.pbTransfer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTransfer.Location = New System.Drawing.Point(616, 420)
        Me.pbTransfer.Name = "pbTransfer"
        Me.pbTransfer.Size = New System.Drawing.Size(160, 28)
        Me.pbTransfer.TabIndex = 3
        Me.pbTransfer.Text = "Weiter zur Datenübertragung"
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.Location = New System.Drawing.Point(784, 420)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Size = New System.Drawing.Size(88, 28)
        Me.pbCancel.TabIndex = 4
        Me.pbCancel.Text = "Schließen"
        '
        'WadQm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.pbCancel
        Me.ClientSize = New System.Drawing.Size(884, 460)
        Me.Controls.Add(Me.tblQm)
        Me.Controls.Add(Me.lbStat)
        Me.Controls.Add(Me.pbRefresh)
        Me.Controls.Add(Me.pbTransfer)
        Me.Controls.Add(Me.pbCancel)
        Me.MinimizeBox = False
        Me.Name = "WadQm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Qualitätskontrolle"
        CType(Me.tblQm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tblQm As Controls1.DataGridView
    Friend WithEvents lbStat As Controls1.Label
    Friend WithEvents pbRefresh As Controls1.PushButton
    Friend WithEvents pbTransfer As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
End Class
