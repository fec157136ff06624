<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportExportColumnList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportExportColumnList))
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pbOk = New Controls1.PushButton()
        Me.pbClear = New Controls1.PushButton()
        Me.tblData = New Controls1.DataGridView()
        Me.tssStatusStrip.SuspendLayout()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbStatus, Me.lbCount})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 403)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Size = New System.Drawing.Size(331, 22)
        Me.tssStatusStrip.TabIndex = 0
        Me.tssStatusStrip.Text = "StatusStrip1"
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39, 17)
        Me.lbStatus.Text = "Status"
        '
        'lbCount
        '
        Me.lbCount.Name = "lbCount"
        Me.lbCount.Size = New System.Drawing.Size(40, 17)
        Me.lbCount.Text = "Count"
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbOk.Code = Nothing
        Me.pbOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbOk.Editable = False
        Me.pbOk.File = Nothing
        Me.pbOk.FileFilter = Nothing
        Me.pbOk.FitToGrid = False
        Me.pbOk.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbOk.FixLanguage = False
        Me.pbOk.HelpKeyword = Nothing
        Me.pbOk.HelpNamespace = Nothing
        Me.pbOk.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbOk.HelpString = Nothing
        Me.pbOk.Location = New System.Drawing.Point(221, 377)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.None
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(98, 23)
        Me.pbOk.TabIndex = 1
        Me.pbOk.Text = "&Übernehmen"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = False
        Me.pbOk.Valence = 0
        '
        'pbClear
        '
        Me.pbClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbClear.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbClear.Code = Nothing
        Me.pbClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbClear.Editable = False
        Me.pbClear.File = Nothing
        Me.pbClear.FileFilter = Nothing
        Me.pbClear.FitToGrid = False
        Me.pbClear.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbClear.FixLanguage = False
        Me.pbClear.HelpKeyword = Nothing
        Me.pbClear.HelpNamespace = Nothing
        Me.pbClear.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbClear.HelpString = Nothing
        Me.pbClear.Location = New System.Drawing.Point(12, 377)
        Me.pbClear.Mark = False
        Me.pbClear.Name = "pbClear"
        Me.pbClear.Picture = Controls1.PushButton.ePicture.None
        Me.pbClear.ReducedEditable = False
        Me.pbClear.Report = Nothing
        Me.pbClear.ShowHelp = False
        Me.pbClear.Size = New System.Drawing.Size(131, 23)
        Me.pbClear.TabIndex = 2
        Me.pbClear.Text = "Auswahl löschen"
        Me.pbClear.TextOnlyEditable = False
        Me.pbClear.ToolTipText = ""
        Me.pbClear.TransparentColor = "#D4D0C8"
        Me.pbClear.UserdefindPicture = Nothing
        Me.pbClear.UseVisualStyleBackColor = False
        Me.pbClear.Valence = 0
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Cursor = System.Windows.Forms.Cursors.Default
        Me.tblData.Editable = False
        Me.tblData.FitToGrid = False
        Me.tblData.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.tblData.FixLanguage = False
        Me.tblData.GroupByGrid = False
        Me.tblData.HelpKeyword = Nothing
        Me.tblData.HelpNamespace = Nothing
        Me.tblData.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.tblData.HelpString = Nothing
        Me.tblData.Location = New System.Drawing.Point(12, 13)
        Me.tblData.Mark = False
        Me.tblData.Name = "tblData"
        Me.tblData.ReadOnly = True
        Me.tblData.ReducedEditable = False
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.ShowHelp = False
        Me.tblData.Size = New System.Drawing.Size(307, 358)
        Me.tblData.TabIndex = 3
        '
        'ReportExportColumnList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 425)
        Me.Controls.Add(Me.tblData)
        Me.Controls.Add(Me.pbClear)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(320, 180)
        Me.Name = "ReportExportColumnList"
        Me.Text = "Vorauswahl Spalten"
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents pbClear As Controls1.PushButton
    Friend WithEvents tblData As Controls1.DataGridView
    Friend WithEvents lbCount As System.Windows.Forms.ToolStripStatusLabel
End Class
