<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CopyDatabase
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CopyDatabase))
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.pbStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.frTelemetry = New Controls1.Frame()
        Me.pbStart = New Controls1.PushButton()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.bgwCopy = New System.ComponentModel.BackgroundWorker()
        Me.tssStatusStrip.SuspendLayout()
        Me.frTelemetry.SuspendLayout()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbStatus, Me.lbStat})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 485)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatusStrip.Size = New System.Drawing.Size(728, 24)
        Me.tssStatusStrip.TabIndex = 3
        '
        'pbStatus
        '
        Me.pbStatus.Maximum = 18
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(117, 18)
        Me.pbStatus.Step = 1
        Me.pbStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        '
        'lbStat
        '
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(39, 19)
        Me.lbStat.Text = "Status"
        '
        'frTelemetry
        '
        Me.frTelemetry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frTelemetry.Controls.Add(Me.pbStart)
        Me.frTelemetry.Controls.Add(Me.tblData)
        Me.frTelemetry.Editable = False
        Me.frTelemetry.FitToGrid = False
        Me.frTelemetry.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTelemetry.FixLanguage = False
        Me.frTelemetry.Glass = False
        Me.frTelemetry.Location = New System.Drawing.Point(7, 3)
        Me.frTelemetry.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTelemetry.Mark = False
        Me.frTelemetry.Name = "frTelemetry"
        Me.frTelemetry.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTelemetry.ReducedEditable = False
        Me.frTelemetry.Root = False
        Me.frTelemetry.Size = New System.Drawing.Size(712, 477)
        Me.frTelemetry.TabIndex = 4
        Me.frTelemetry.TabStop = False
        Me.frTelemetry.TextOnlyEditable = False
        Me.frTelemetry.TranslateDeleteQuestion = ""
        '
        'pbStart
        '
        Me.pbStart.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbStart.AutoEllipsis = True
        Me.pbStart.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbStart.Code = Nothing
        Me.pbStart.Editable = False
        Me.pbStart.File = Nothing
        Me.pbStart.FileFilter = Nothing
        Me.pbStart.FitToGrid = False
        Me.pbStart.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbStart.FixLanguage = False
        Me.pbStart.HelpKeyword = Nothing
        Me.pbStart.HelpNamespace = ""
        Me.pbStart.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbStart.HelpString = ""
        Me.pbStart.Location = New System.Drawing.Point(7, 442)
        Me.pbStart.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbStart.Mark = False
        Me.pbStart.Name = "pbStart"
        Me.pbStart.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbStart.ReducedEditable = False
        Me.pbStart.Report = Nothing
        Me.pbStart.ShowHelp = False
        Me.pbStart.Size = New System.Drawing.Size(698, 28)
        Me.pbStart.TabIndex = 8
        Me.pbStart.Text = "Daten kopieren"
        Me.pbStart.TextOnlyEditable = False
        Me.pbStart.ToolTipText = ""
        Me.pbStart.TransparentColor = "#D4D0C8"
        Me.pbStart.UserdefindPicture = Nothing
        Me.pbStart.UseVisualStyleBackColor = True
        Me.pbStart.Valence = 0
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.tblData.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Location = New System.Drawing.Point(7, 22)
        Me.tblData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData.MultiSelect = False
        Me.tblData.Name = "tblData"
        Me.tblData.ReadOnly = True
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.ShowCellToolTips = False
        Me.tblData.Size = New System.Drawing.Size(698, 408)
        Me.tblData.TabIndex = 1
        '
        'bgwCopy
        '
        '
        'CopyDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(728, 509)
        Me.Controls.Add(Me.frTelemetry)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(371, 271)
        Me.Name = "CopyDatabase"
        Me.Text = "Datenbankdaten kopieren"
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.frTelemetry.ResumeLayout(False)
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents pbStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents frTelemetry As Controls1.Frame
    Friend WithEvents pbStart As Controls1.PushButton
    Friend WithEvents tblData As System.Windows.Forms.DataGridView
    Friend WithEvents bgwCopy As System.ComponentModel.BackgroundWorker
    Friend WithEvents lbStat As System.Windows.Forms.ToolStripStatusLabel
End Class
