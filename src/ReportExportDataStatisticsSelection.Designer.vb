<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportExportDataStatisticsSelection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportExportDataStatisticsSelection))
        Me.frOptions = New Controls1.Frame()
        Me.tblPercentageFrequency = New System.Windows.Forms.DataGridView()
        Me.cbEmpty = New Controls1.CheckBox()
        Me.cbNotEvaluableValues = New Controls1.CheckBox()
        Me.cbNoNegativeValue = New Controls1.CheckBox()
        Me.cbNoZeroValues = New Controls1.CheckBox()
        Me.pbExport2 = New Controls1.PushButton()
        Me.pbExport = New Controls1.PushButton()
        Me.pbClose = New Controls1.PushButton()
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.frOptions.SuspendLayout
        CType(Me.tblPercentageFrequency,System.ComponentModel.ISupportInitialize).BeginInit
        Me.tssStatusStrip.SuspendLayout
        Me.SuspendLayout
        '
        'frOptions
        '
        Me.frOptions.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or _
            System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.frOptions.Controls.Add(Me.tblPercentageFrequency)
        Me.frOptions.Controls.Add(Me.cbEmpty)
        Me.frOptions.Controls.Add(Me.cbNotEvaluableValues)
        Me.frOptions.Controls.Add(Me.cbNoNegativeValue)
        Me.frOptions.Controls.Add(Me.cbNoZeroValues)
        Me.frOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.frOptions.Editable = false
        Me.frOptions.FitToGrid = false
        Me.frOptions.FitToGridSize = New System.Drawing.Point(10,23)
        Me.frOptions.FixLanguage = false
        Me.frOptions.Glass = false
        Me.frOptions.Location = New System.Drawing.Point(12,12)
        Me.frOptions.Mark = false
        Me.frOptions.Name = "frOptions"
        Me.frOptions.ReducedEditable = false
        Me.frOptions.Root = false
        Me.frOptions.Size = New System.Drawing.Size(333,114)
        Me.frOptions.TabIndex = 0
        Me.frOptions.TabStop = false
        Me.frOptions.Text = "Einstellungen"
        Me.frOptions.TextOnlyEditable = false
        Me.frOptions.TranslateDeleteQuestion = ""
        '
        'tblPercentageFrequency
        '
        Me.tblPercentageFrequency.AllowUserToAddRows = false
        Me.tblPercentageFrequency.AllowUserToDeleteRows = false
        Me.tblPercentageFrequency.AllowUserToOrderColumns = true
        Me.tblPercentageFrequency.AllowUserToResizeColumns = false
        Me.tblPercentageFrequency.AllowUserToResizeRows = false
        Me.tblPercentageFrequency.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblPercentageFrequency.Location = New System.Drawing.Point(257,19)
        Me.tblPercentageFrequency.Name = "tblPercentageFrequency"
        Me.tblPercentageFrequency.ReadOnly = true
        Me.tblPercentageFrequency.RowHeadersVisible = false
        Me.tblPercentageFrequency.Size = New System.Drawing.Size(70,49)
        Me.tblPercentageFrequency.TabIndex = 4
        Me.tblPercentageFrequency.Visible = false
        '
        'cbEmpty
        '
        Me.cbEmpty.AutoSize = true
        Me.cbEmpty.Code = Nothing
        Me.cbEmpty.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEmpty.Editable = false
        Me.cbEmpty.FitToGrid = false
        Me.cbEmpty.FitToGridSize = New System.Drawing.Point(10,23)
        Me.cbEmpty.FixLanguage = false
        Me.cbEmpty.Glass = false
        Me.cbEmpty.HelpKeyword = Nothing
        Me.cbEmpty.HelpNamespace = Nothing
        Me.cbEmpty.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEmpty.HelpString = Nothing
        Me.cbEmpty.Location = New System.Drawing.Point(23,65)
        Me.cbEmpty.Mark = false
        Me.cbEmpty.Name = "cbEmpty"
        Me.cbEmpty.OldName = ""
        Me.cbEmpty.ReducedEditable = false
        Me.cbEmpty.ShowHelp = false
        Me.cbEmpty.Size = New System.Drawing.Size(125,17)
        Me.cbEmpty.TabIndex = 2
        Me.cbEmpty.Text = "Leer als 0 behandeln"
        Me.cbEmpty.TextOnlyEditable = false
        Me.cbEmpty.ToolTipText = ""
        Me.cbEmpty.UseVisualStyleBackColor = false
        '
        'cbNotEvaluableValues
        '
        Me.cbNotEvaluableValues.AutoSize = true
        Me.cbNotEvaluableValues.Code = Nothing
        Me.cbNotEvaluableValues.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNotEvaluableValues.Editable = false
        Me.cbNotEvaluableValues.FitToGrid = false
        Me.cbNotEvaluableValues.FitToGridSize = New System.Drawing.Point(10,23)
        Me.cbNotEvaluableValues.FixLanguage = false
        Me.cbNotEvaluableValues.Glass = false
        Me.cbNotEvaluableValues.HelpKeyword = Nothing
        Me.cbNotEvaluableValues.HelpNamespace = Nothing
        Me.cbNotEvaluableValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNotEvaluableValues.HelpString = Nothing
        Me.cbNotEvaluableValues.Location = New System.Drawing.Point(23,88)
        Me.cbNotEvaluableValues.Mark = false
        Me.cbNotEvaluableValues.Name = "cbNotEvaluableValues"
        Me.cbNotEvaluableValues.OldName = ""
        Me.cbNotEvaluableValues.ReducedEditable = false
        Me.cbNotEvaluableValues.ShowHelp = false
        Me.cbNotEvaluableValues.Size = New System.Drawing.Size(184,17)
        Me.cbNotEvaluableValues.TabIndex = 3
        Me.cbNotEvaluableValues.Text = "Nicht auswertbar als 0 behandeln"
        Me.cbNotEvaluableValues.TextOnlyEditable = false
        Me.cbNotEvaluableValues.ToolTipText = ""
        Me.cbNotEvaluableValues.UseVisualStyleBackColor = false
        '
        'cbNoNegativeValue
        '
        Me.cbNoNegativeValue.AutoSize = true
        Me.cbNoNegativeValue.Code = Nothing
        Me.cbNoNegativeValue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNoNegativeValue.Editable = false
        Me.cbNoNegativeValue.FitToGrid = false
        Me.cbNoNegativeValue.FitToGridSize = New System.Drawing.Point(10,23)
        Me.cbNoNegativeValue.FixLanguage = false
        Me.cbNoNegativeValue.Glass = false
        Me.cbNoNegativeValue.HelpKeyword = Nothing
        Me.cbNoNegativeValue.HelpNamespace = Nothing
        Me.cbNoNegativeValue.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNoNegativeValue.HelpString = Nothing
        Me.cbNoNegativeValue.Location = New System.Drawing.Point(23,42)
        Me.cbNoNegativeValue.Mark = false
        Me.cbNoNegativeValue.Name = "cbNoNegativeValue"
        Me.cbNoNegativeValue.OldName = ""
        Me.cbNoNegativeValue.ReducedEditable = false
        Me.cbNoNegativeValue.ShowHelp = false
        Me.cbNoNegativeValue.Size = New System.Drawing.Size(205,17)
        Me.cbNoNegativeValue.TabIndex = 1
        Me.cbNoNegativeValue.Text = "Negative Werte nicht berücksichtigen"
        Me.cbNoNegativeValue.TextOnlyEditable = false
        Me.cbNoNegativeValue.ToolTipText = ""
        Me.cbNoNegativeValue.UseVisualStyleBackColor = false
        '
        'cbNoZeroValues
        '
        Me.cbNoZeroValues.AutoSize = true
        Me.cbNoZeroValues.Code = Nothing
        Me.cbNoZeroValues.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNoZeroValues.Editable = false
        Me.cbNoZeroValues.FitToGrid = false
        Me.cbNoZeroValues.FitToGridSize = New System.Drawing.Point(10,23)
        Me.cbNoZeroValues.FixLanguage = false
        Me.cbNoZeroValues.Glass = false
        Me.cbNoZeroValues.HelpKeyword = Nothing
        Me.cbNoZeroValues.HelpNamespace = Nothing
        Me.cbNoZeroValues.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNoZeroValues.HelpString = Nothing
        Me.cbNoZeroValues.Location = New System.Drawing.Point(23,19)
        Me.cbNoZeroValues.Mark = false
        Me.cbNoZeroValues.Name = "cbNoZeroValues"
        Me.cbNoZeroValues.OldName = ""
        Me.cbNoZeroValues.ReducedEditable = false
        Me.cbNoZeroValues.ShowHelp = false
        Me.cbNoZeroValues.Size = New System.Drawing.Size(168,17)
        Me.cbNoZeroValues.TabIndex = 0
        Me.cbNoZeroValues.Text = "0-Werte nicht berücksichtigen"
        Me.cbNoZeroValues.TextOnlyEditable = false
        Me.cbNoZeroValues.ToolTipText = ""
        Me.cbNoZeroValues.UseVisualStyleBackColor = false
        '
        'pbExport2
        '
        Me.pbExport2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.pbExport2.ButtonType = Controls1.PushButton.eButtonType.clsStandard
        Me.pbExport2.Code = Nothing
        Me.pbExport2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExport2.Editable = false
        Me.pbExport2.File = Nothing
        Me.pbExport2.FileFilter = Nothing
        Me.pbExport2.FitToGrid = false
        Me.pbExport2.FitToGridSize = New System.Drawing.Point(10,23)
        Me.pbExport2.FixLanguage = false
        Me.pbExport2.HelpKeyword = Nothing
        Me.pbExport2.HelpNamespace = Nothing
        Me.pbExport2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExport2.HelpString = Nothing
        Me.pbExport2.Location = New System.Drawing.Point(108,132)
        Me.pbExport2.Mark = false
        Me.pbExport2.Name = "pbExport2"
        Me.pbExport2.Picture = Controls1.PushButton.ePicture.clsNone
        Me.pbExport2.ReducedEditable = false
        Me.pbExport2.Report = Nothing
        Me.pbExport2.ShowHelp = false
        Me.pbExport2.Size = New System.Drawing.Size(152,23)
        Me.pbExport2.TabIndex = 2
        Me.pbExport2.Text = "Datenexport Häufigkeit"
        Me.pbExport2.TextOnlyEditable = false
        Me.pbExport2.ToolTipText = ""
        Me.pbExport2.TransparentColor = "#D4D0C8"
        Me.pbExport2.UserdefindPicture = Nothing
        Me.pbExport2.UseVisualStyleBackColor = false
        Me.pbExport2.Valence = 0
        '
        'pbExport
        '
        Me.pbExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.pbExport.ButtonType = Controls1.PushButton.eButtonType.clsStandard
        Me.pbExport.Code = Nothing
        Me.pbExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExport.Editable = false
        Me.pbExport.File = Nothing
        Me.pbExport.FileFilter = Nothing
        Me.pbExport.FitToGrid = false
        Me.pbExport.FitToGridSize = New System.Drawing.Point(10,23)
        Me.pbExport.FixLanguage = false
        Me.pbExport.HelpKeyword = Nothing
        Me.pbExport.HelpNamespace = Nothing
        Me.pbExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExport.HelpString = Nothing
        Me.pbExport.Location = New System.Drawing.Point(12,132)
        Me.pbExport.Mark = false
        Me.pbExport.Name = "pbExport"
        Me.pbExport.Picture = Controls1.PushButton.ePicture.clsNone
        Me.pbExport.ReducedEditable = false
        Me.pbExport.Report = Nothing
        Me.pbExport.ShowHelp = false
        Me.pbExport.Size = New System.Drawing.Size(75,23)
        Me.pbExport.TabIndex = 1
        Me.pbExport.Text = "Datenexport"
        Me.pbExport.TextOnlyEditable = false
        Me.pbExport.ToolTipText = ""
        Me.pbExport.TransparentColor = "#D4D0C8"
        Me.pbExport.UserdefindPicture = Nothing
        Me.pbExport.UseVisualStyleBackColor = false
        Me.pbExport.Valence = 0
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.pbClose.ButtonType = Controls1.PushButton.eButtonType.clsStandard
        Me.pbClose.Code = Nothing
        Me.pbClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbClose.Editable = false
        Me.pbClose.File = Nothing
        Me.pbClose.FileFilter = Nothing
        Me.pbClose.FitToGrid = false
        Me.pbClose.FitToGridSize = New System.Drawing.Point(10,23)
        Me.pbClose.FixLanguage = false
        Me.pbClose.HelpKeyword = Nothing
        Me.pbClose.HelpNamespace = Nothing
        Me.pbClose.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbClose.HelpString = Nothing
        Me.pbClose.Location = New System.Drawing.Point(270,132)
        Me.pbClose.Mark = false
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Picture = Controls1.PushButton.ePicture.clsNone
        Me.pbClose.ReducedEditable = false
        Me.pbClose.Report = Nothing
        Me.pbClose.ShowHelp = false
        Me.pbClose.Size = New System.Drawing.Size(75,23)
        Me.pbClose.TabIndex = 3
        Me.pbClose.Text = "Schließen"
        Me.pbClose.TextOnlyEditable = false
        Me.pbClose.ToolTipText = ""
        Me.pbClose.TransparentColor = "#D4D0C8"
        Me.pbClose.UserdefindPicture = Nothing
        Me.pbClose.UseVisualStyleBackColor = false
        Me.pbClose.Valence = 0
        '
        'ofdSave
        '
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbStatus})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0,164)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Size = New System.Drawing.Size(357,22)
        Me.tssStatusStrip.TabIndex = 4
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39,17)
        Me.lbStatus.Text = "Status"
        '
        'ReportExportDataStatisticsSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!,13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(357,186)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.pbExport2)
        Me.Controls.Add(Me.pbExport)
        Me.Controls.Add(Me.frOptions)
        Me.DoubleBuffered = true
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "ReportExportDataStatisticsSelection"
        Me.Text = "Statistik Einstellungen"
        Me.frOptions.ResumeLayout(false)
        Me.frOptions.PerformLayout
        CType(Me.tblPercentageFrequency,System.ComponentModel.ISupportInitialize).EndInit
        Me.tssStatusStrip.ResumeLayout(false)
        Me.tssStatusStrip.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents frOptions As Controls1.Frame
    Friend WithEvents cbEmpty As Controls1.CheckBox
    Friend WithEvents cbNotEvaluableValues As Controls1.CheckBox
    Friend WithEvents cbNoNegativeValue As Controls1.CheckBox
    Friend WithEvents cbNoZeroValues As Controls1.CheckBox
    Friend WithEvents pbExport2 As Controls1.PushButton
    Friend WithEvents pbExport As Controls1.PushButton
    Friend WithEvents pbClose As Controls1.PushButton
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tblPercentageFrequency As System.Windows.Forms.DataGridView
End Class
