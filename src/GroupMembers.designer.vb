<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GroupMembers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GroupMembers))
        Me.tblData = New Controls1.DataGridView
        Me.pbOk = New Controls1.PushButton
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbCount = New System.Windows.Forms.ToolStripStatusLabel
        Me.rbName = New Controls1.RadioButton
        Me.rbText = New Controls1.RadioButton
        Me.pbExport = New Controls1.PushButton
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.rbBoth = New Controls1.RadioButton
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tssStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Editable = False
        Me.tblData.FitToGrid = False
        Me.tblData.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.tblData.FixLanguage = False
        Me.tblData.GroupByGrid = False
        Me.tblData.HelpKeyword = Nothing
        Me.tblData.HelpNamespace = Nothing
        Me.tblData.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.tblData.HelpString = Nothing
        Me.tblData.Location = New System.Drawing.Point(14, 37)
        Me.tblData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData.Mark = False
        Me.tblData.Name = "tblData"
        Me.tblData.ReadOnly = True
        Me.tblData.ReducedEditable = False
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.ShowHelp = False
        Me.tblData.Size = New System.Drawing.Size(604, 383)
        Me.tblData.TabIndex = 4
        '
        'pbOk
        '
        Me.pbOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbOk.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbOk.Code = Nothing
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
        Me.pbOk.Location = New System.Drawing.Point(504, 427)
        Me.pbOk.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbOk.Mark = False
        Me.pbOk.Name = "pbOk"
        Me.pbOk.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbOk.ReducedEditable = False
        Me.pbOk.Report = Nothing
        Me.pbOk.ShowHelp = False
        Me.pbOk.Size = New System.Drawing.Size(114, 27)
        Me.pbOk.TabIndex = 0
        Me.pbOk.Text = "&Schließen"
        Me.pbOk.TextOnlyEditable = False
        Me.pbOk.ToolTipText = ""
        Me.pbOk.TransparentColor = "#D4D0C8"
        Me.pbOk.UserdefindPicture = Nothing
        Me.pbOk.UseVisualStyleBackColor = False
        Me.pbOk.Valence = Controls1.PushButton.eButtonValence.Standard
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbStatus, Me.lbCount})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 468)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatusStrip.Size = New System.Drawing.Size(632, 22)
        Me.tssStatusStrip.TabIndex = 6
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
        'rbName
        '
        Me.rbName.AutoSize = True
        Me.rbName.Code = Nothing
        Me.rbName.Editable = False
        Me.rbName.FitToGrid = False
        Me.rbName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbName.FixLanguage = False
        Me.rbName.Glass = False
        Me.rbName.GroupName = Nothing
        Me.rbName.HelpKeyword = Nothing
        Me.rbName.HelpNamespace = Nothing
        Me.rbName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbName.HelpString = Nothing
        Me.rbName.Location = New System.Drawing.Point(124, 10)
        Me.rbName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbName.Mark = False
        Me.rbName.Name = "rbName"
        Me.rbName.OldName = ""
        Me.rbName.ReducedEditable = False
        Me.rbName.ShowHelp = False
        Me.rbName.Size = New System.Drawing.Size(77, 19)
        Me.rbName.TabIndex = 2
        Me.rbName.Text = "Feldname"
        Me.rbName.TextOnlyEditable = False
        Me.rbName.ToolTipText = ""
        Me.rbName.UseVisualStyleBackColor = False
        Me.rbName.Valence = Controls1.RadioButton.eButtonValence.Standard
        '
        'rbText
        '
        Me.rbText.AutoSize = True
        Me.rbText.Checked = True
        Me.rbText.Code = Nothing
        Me.rbText.Editable = False
        Me.rbText.FitToGrid = False
        Me.rbText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbText.FixLanguage = False
        Me.rbText.Glass = False
        Me.rbText.GroupName = Nothing
        Me.rbText.HelpKeyword = Nothing
        Me.rbText.HelpNamespace = Nothing
        Me.rbText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbText.HelpString = Nothing
        Me.rbText.Location = New System.Drawing.Point(14, 10)
        Me.rbText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbText.Mark = False
        Me.rbText.Name = "rbText"
        Me.rbText.OldName = ""
        Me.rbText.ReducedEditable = False
        Me.rbText.ShowHelp = False
        Me.rbText.Size = New System.Drawing.Size(97, 19)
        Me.rbText.TabIndex = 1
        Me.rbText.TabStop = True
        Me.rbText.Text = "Anzeigename"
        Me.rbText.TextOnlyEditable = False
        Me.rbText.ToolTipText = ""
        Me.rbText.UseVisualStyleBackColor = False
        Me.rbText.Valence = Controls1.RadioButton.eButtonValence.Standard
        '
        'pbExport
        '
        Me.pbExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbExport.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbExport.Code = Nothing
        Me.pbExport.Editable = False
        Me.pbExport.File = Nothing
        Me.pbExport.FileFilter = Nothing
        Me.pbExport.FitToGrid = False
        Me.pbExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbExport.FixLanguage = False
        Me.pbExport.HelpKeyword = Nothing
        Me.pbExport.HelpNamespace = Nothing
        Me.pbExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExport.HelpString = Nothing
        Me.pbExport.Location = New System.Drawing.Point(14, 427)
        Me.pbExport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbExport.Mark = False
        Me.pbExport.Name = "pbExport"
        Me.pbExport.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbExport.ReducedEditable = False
        Me.pbExport.Report = Nothing
        Me.pbExport.ShowHelp = False
        Me.pbExport.Size = New System.Drawing.Size(88, 27)
        Me.pbExport.TabIndex = 5
        Me.pbExport.Text = "Datenexport"
        Me.pbExport.TextOnlyEditable = False
        Me.pbExport.ToolTipText = ""
        Me.pbExport.TransparentColor = "#D4D0C8"
        Me.pbExport.UserdefindPicture = Nothing
        Me.pbExport.UseVisualStyleBackColor = False
        Me.pbExport.Valence = Controls1.PushButton.eButtonValence.Standard
        '
        'ofdSave
        '
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'rbBoth
        '
        Me.rbBoth.AutoSize = True
        Me.rbBoth.Code = Nothing
        Me.rbBoth.Editable = False
        Me.rbBoth.FitToGrid = False
        Me.rbBoth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbBoth.FixLanguage = False
        Me.rbBoth.Glass = False
        Me.rbBoth.GroupName = Nothing
        Me.rbBoth.HelpKeyword = Nothing
        Me.rbBoth.HelpNamespace = Nothing
        Me.rbBoth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbBoth.HelpString = Nothing
        Me.rbBoth.Location = New System.Drawing.Point(214, 10)
        Me.rbBoth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbBoth.Mark = False
        Me.rbBoth.Name = "rbBoth"
        Me.rbBoth.OldName = ""
        Me.rbBoth.ReducedEditable = False
        Me.rbBoth.ShowHelp = False
        Me.rbBoth.Size = New System.Drawing.Size(151, 19)
        Me.rbBoth.TabIndex = 3
        Me.rbBoth.Text = "Anzeige- und Feldname"
        Me.rbBoth.TextOnlyEditable = False
        Me.rbBoth.ToolTipText = ""
        Me.rbBoth.UseVisualStyleBackColor = False
        Me.rbBoth.Valence = Controls1.RadioButton.eButtonValence.Standard
        '
        'GroupMembers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 490)
        Me.Controls.Add(Me.rbBoth)
        Me.Controls.Add(Me.pbExport)
        Me.Controls.Add(Me.rbName)
        Me.Controls.Add(Me.rbText)
        Me.Controls.Add(Me.tblData)
        Me.Controls.Add(Me.pbOk)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(464, 202)
        Me.Name = "GroupMembers"
        Me.Text = "Gruppen"
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tblData As Controls1.DataGridView
    Friend WithEvents pbOk As Controls1.PushButton
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents rbName As Controls1.RadioButton
    Friend WithEvents rbText As Controls1.RadioButton
    Friend WithEvents pbExport As Controls1.PushButton
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents rbBoth As Controls1.RadioButton
End Class
