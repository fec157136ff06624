<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportCsvImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportCsvImport))
        Me.tssStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.pbStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pbExecute = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.frFields = New Controls1.Frame()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.lbMain = New Controls1.Frame()
        Me.pbInfo = New Controls1.PushButton()
        Me.coReport = New Controls1.ComboBox()
        Me.pbImport = New Controls1.PushButton()
        Me.dfImport = New Controls1.DataField()
        Me.lbImport = New Controls1.Label()
        Me.lbReport = New Controls1.Label()
        Me.bgwCopy = New System.ComponentModel.BackgroundWorker()
        Me.tssStatusStrip.SuspendLayout()
        Me.frFields.SuspendLayout()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lbMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tssStatusStrip
        '
        Me.tssStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.pbStatus, Me.lbStatus, Me.lbCount})
        Me.tssStatusStrip.Location = New System.Drawing.Point(0, 428)
        Me.tssStatusStrip.Name = "tssStatusStrip"
        Me.tssStatusStrip.Size = New System.Drawing.Size(662, 22)
        Me.tssStatusStrip.TabIndex = 4
        '
        'pbStatus
        '
        Me.pbStatus.Maximum = 18
        Me.pbStatus.Name = "pbStatus"
        Me.pbStatus.Size = New System.Drawing.Size(100, 16)
        Me.pbStatus.Step = 1
        Me.pbStatus.Style = System.Windows.Forms.ProgressBarStyle.Continuous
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
        'pbExecute
        '
        Me.pbExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbExecute.AutoEllipsis = True
        Me.pbExecute.ButtonType = Controls1.PushButton.eButtonType.BasicButton
        Me.pbExecute.Code = Nothing
        Me.pbExecute.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbExecute.Editable = False
        Me.pbExecute.File = Nothing
        Me.pbExecute.FileFilter = Nothing
        Me.pbExecute.FitToGrid = False
        Me.pbExecute.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbExecute.FixLanguage = False
        Me.pbExecute.HelpKeyword = Nothing
        Me.pbExecute.HelpNamespace = Nothing
        Me.pbExecute.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbExecute.HelpString = Nothing
        Me.pbExecute.Location = New System.Drawing.Point(494, 402)
        Me.pbExecute.Mark = False
        Me.pbExecute.Name = "pbExecute"
        Me.pbExecute.Picture = Controls1.PushButton.ePicture.No
        Me.pbExecute.ReducedEditable = False
        Me.pbExecute.Report = Nothing
        Me.pbExecute.ShowHelp = False
        Me.pbExecute.Size = New System.Drawing.Size(75, 23)
        Me.pbExecute.TabIndex = 5
        Me.pbExecute.Text = "&Importieren"
        Me.pbExecute.TextOnlyEditable = False
        Me.pbExecute.ToolTipText = ""
        Me.pbExecute.TransparentColor = "#D4D0C8"
        Me.pbExecute.UserdefindPicture = Nothing
        Me.pbExecute.UseVisualStyleBackColor = True
        Me.pbExecute.Valence = 0
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.BasicButton
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = Nothing
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = Nothing
        Me.pbCancel.Location = New System.Drawing.Point(575, 402)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.No
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(75, 23)
        Me.pbCancel.TabIndex = 6
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'frFields
        '
        Me.frFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frFields.Controls.Add(Me.tblData)
        Me.frFields.Cursor = System.Windows.Forms.Cursors.Default
        Me.frFields.Editable = False
        Me.frFields.FitToGrid = False
        Me.frFields.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frFields.FixLanguage = False
        Me.frFields.Glass = False
        Me.frFields.Location = New System.Drawing.Point(13, 99)
        Me.frFields.Mark = False
        Me.frFields.Name = "frFields"
        Me.frFields.ReducedEditable = False
        Me.frFields.Root = False
        Me.frFields.Size = New System.Drawing.Size(638, 297)
        Me.frFields.TabIndex = 7
        Me.frFields.TabStop = False
        Me.frFields.Text = "Zuordnung Eingabefelder"
        Me.frFields.TextOnlyEditable = False
        Me.frFields.TranslateDeleteQuestion = ""
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.AllowUserToOrderColumns = True
        Me.tblData.AllowUserToResizeRows = False
        Me.tblData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Location = New System.Drawing.Point(6, 19)
        Me.tblData.MultiSelect = False
        Me.tblData.Name = "tblData"
        Me.tblData.ReadOnly = True
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.Size = New System.Drawing.Size(626, 272)
        Me.tblData.TabIndex = 5
        Me.tblData.TabStop = False
        '
        'lbMain
        '
        Me.lbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbMain.Controls.Add(Me.pbInfo)
        Me.lbMain.Controls.Add(Me.coReport)
        Me.lbMain.Controls.Add(Me.pbImport)
        Me.lbMain.Controls.Add(Me.dfImport)
        Me.lbMain.Controls.Add(Me.lbImport)
        Me.lbMain.Controls.Add(Me.lbReport)
        Me.lbMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbMain.Editable = False
        Me.lbMain.FitToGrid = False
        Me.lbMain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMain.FixLanguage = False
        Me.lbMain.Glass = False
        Me.lbMain.Location = New System.Drawing.Point(19, 13)
        Me.lbMain.Mark = False
        Me.lbMain.Name = "lbMain"
        Me.lbMain.ReducedEditable = False
        Me.lbMain.Root = False
        Me.lbMain.Size = New System.Drawing.Size(632, 80)
        Me.lbMain.TabIndex = 8
        Me.lbMain.TabStop = False
        Me.lbMain.Text = "Einstellungen"
        Me.lbMain.TextOnlyEditable = False
        Me.lbMain.TranslateDeleteQuestion = ""
        '
        'pbInfo
        '
        Me.pbInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbInfo.ButtonType = Controls1.PushButton.eButtonType.BasicButton
        Me.pbInfo.Code = Nothing
        Me.pbInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbInfo.Editable = False
        Me.pbInfo.File = Nothing
        Me.pbInfo.FileFilter = Nothing
        Me.pbInfo.FitToGrid = False
        Me.pbInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbInfo.FixLanguage = False
        Me.pbInfo.HelpKeyword = Nothing
        Me.pbInfo.HelpNamespace = Nothing
        Me.pbInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbInfo.HelpString = Nothing
        Me.pbInfo.Image = CType(resources.GetObject("pbInfo.Image"), System.Drawing.Image)
        Me.pbInfo.Location = New System.Drawing.Point(596, 44)
        Me.pbInfo.Mark = False
        Me.pbInfo.Name = "pbInfo"
        Me.pbInfo.Picture = Controls1.PushButton.ePicture.Help
        Me.pbInfo.ReducedEditable = False
        Me.pbInfo.Report = Nothing
        Me.pbInfo.ShowHelp = False
        Me.pbInfo.Size = New System.Drawing.Size(24, 24)
        Me.pbInfo.TabIndex = 14
        Me.pbInfo.TextOnlyEditable = False
        Me.pbInfo.ToolTipText = ""
        Me.pbInfo.TransparentColor = "#D4D0C8"
        Me.pbInfo.UserdefindPicture = Nothing
        Me.pbInfo.UseVisualStyleBackColor = False
        Me.pbInfo.Valence = 0
        '
        'coReport
        '
        Me.coReport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coReport.AutoCompleteCustomSource.AddRange(New String() {"SQLite", "Access", "SQL Server", "MySql "})
        Me.coReport.AutoCompleteInList = False
        Me.coReport.BackColor = System.Drawing.SystemColors.Window
        Me.coReport.Code = Nothing
        Me.coReport.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.coReport.DropDownListAlternativeDrawMode = True
        Me.coReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coReport.Editable = False
        Me.coReport.FitToGrid = False
        Me.coReport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coReport.FixLanguage = False
        Me.coReport.FormattingEnabled = True
        Me.coReport.HelpKeyword = Nothing
        Me.coReport.HelpNamespace = Nothing
        Me.coReport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coReport.HelpString = Nothing
        Me.coReport.LanguageBox = False
        Me.coReport.Location = New System.Drawing.Point(129, 19)
        Me.coReport.Mark = False
        Me.coReport.Name = "coReport"
        Me.coReport.NoTextSearchPatch = False
        Me.coReport.OldName = ""
        Me.coReport.PrimaryKey = False
        Me.coReport.PrimaryKeyIndex = 0
        Me.coReport.PrimayKeyList = False
        Me.coReport.PrimayKeyListEmptyEntry = False
        Me.coReport.ReadOnly = False
        Me.coReport.ReducedEditable = False
        Me.coReport.ShowHelp = False
        Me.coReport.Size = New System.Drawing.Size(491, 21)
        Me.coReport.SqlStatement = Nothing
        Me.coReport.TabIndex = 13
        Me.coReport.TextOnlyEditable = False
        Me.coReport.ToolTipText = ""
        '
        'pbImport
        '
        Me.pbImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbImport.ButtonType = Controls1.PushButton.eButtonType.BasicButton
        Me.pbImport.Code = Nothing
        Me.pbImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbImport.Editable = False
        Me.pbImport.File = Nothing
        Me.pbImport.FileFilter = Nothing
        Me.pbImport.FitToGrid = False
        Me.pbImport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbImport.FixLanguage = False
        Me.pbImport.HelpKeyword = Nothing
        Me.pbImport.HelpNamespace = Nothing
        Me.pbImport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbImport.HelpString = Nothing
        Me.pbImport.Image = CType(resources.GetObject("pbImport.Image"), System.Drawing.Image)
        Me.pbImport.Location = New System.Drawing.Point(566, 44)
        Me.pbImport.Mark = False
        Me.pbImport.Name = "pbImport"
        Me.pbImport.Picture = Controls1.PushButton.ePicture.Open
        Me.pbImport.ReducedEditable = False
        Me.pbImport.Report = Nothing
        Me.pbImport.ShowHelp = False
        Me.pbImport.Size = New System.Drawing.Size(24, 24)
        Me.pbImport.TabIndex = 6
        Me.pbImport.TextOnlyEditable = False
        Me.pbImport.ToolTipText = ""
        Me.pbImport.TransparentColor = "#D4D0C8"
        Me.pbImport.UserdefindPicture = Nothing
        Me.pbImport.UseVisualStyleBackColor = False
        Me.pbImport.Valence = 0
        '
        'dfImport
        '
        Me.dfImport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfImport.AutoTime = False
        Me.dfImport.BackColor = System.Drawing.SystemColors.Control
        Me.dfImport.Code = Nothing
        Me.dfImport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfImport.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfImport.Editable = False
        Me.dfImport.ErrorProvider = True
        Me.dfImport.FieldType = Controls1.DataField.eFieldType2.All
        Me.dfImport.FitToGrid = False
        Me.dfImport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfImport.FixLanguage = False
        Me.dfImport.Format = ""
        Me.dfImport.HelpKeyword = Nothing
        Me.dfImport.HelpNamespace = Nothing
        Me.dfImport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfImport.HelpString = Nothing
        Me.dfImport.Location = New System.Drawing.Point(129, 46)
        Me.dfImport.Mark = False
        Me.dfImport.Mask = ""
        Me.dfImport.MaxValue = 0R
        Me.dfImport.MinValue = 0R
        Me.dfImport.Name = "dfImport"
        Me.dfImport.OldName = ""
        Me.dfImport.PrimaryKey = False
        Me.dfImport.PrimaryKeyIndex = 0
        Me.dfImport.ReadOnly = True
        Me.dfImport.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfImport.ReadOnlyField = True
        Me.dfImport.ReducedEditable = False
        Me.dfImport.ShowHelp = False
        Me.dfImport.Size = New System.Drawing.Size(431, 20)
        Me.dfImport.SubMask = ""
        Me.dfImport.TabIndex = 5
        Me.dfImport.TextOnlyEditable = False
        Me.dfImport.ToolTipText = ""
        Me.dfImport.Valence = 0
        Me.dfImport.Value = ""
        '
        'lbImport
        '
        Me.lbImport.AutoSize = True
        Me.lbImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbImport.Editable = False
        Me.lbImport.FitToGrid = False
        Me.lbImport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbImport.FixLanguage = False
        Me.lbImport.Glass = False
        Me.lbImport.Heading = False
        Me.lbImport.HelpKeyword = Nothing
        Me.lbImport.HelpNamespace = Nothing
        Me.lbImport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbImport.HelpString = Nothing
        Me.lbImport.Location = New System.Drawing.Point(6, 49)
        Me.lbImport.Mark = False
        Me.lbImport.Name = "lbImport"
        Me.lbImport.ReducedEditable = False
        Me.lbImport.ShowHelp = False
        Me.lbImport.Size = New System.Drawing.Size(64, 13)
        Me.lbImport.TabIndex = 4
        Me.lbImport.Text = "Import-&Datei"
        Me.lbImport.TextOnlyEditable = False
        '
        'lbReport
        '
        Me.lbReport.AutoSize = True
        Me.lbReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbReport.Editable = False
        Me.lbReport.FitToGrid = False
        Me.lbReport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReport.FixLanguage = False
        Me.lbReport.Glass = False
        Me.lbReport.Heading = False
        Me.lbReport.HelpKeyword = Nothing
        Me.lbReport.HelpNamespace = Nothing
        Me.lbReport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReport.HelpString = Nothing
        Me.lbReport.Location = New System.Drawing.Point(6, 23)
        Me.lbReport.Mark = False
        Me.lbReport.Name = "lbReport"
        Me.lbReport.ReducedEditable = False
        Me.lbReport.ShowHelp = False
        Me.lbReport.Size = New System.Drawing.Size(95, 13)
        Me.lbReport.TabIndex = 0
        Me.lbReport.Text = "&Name des Reports"
        Me.lbReport.TextOnlyEditable = False
        '
        'bgwCopy
        '
        '
        'ReportCsvImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(662, 450)
        Me.Controls.Add(Me.lbMain)
        Me.Controls.Add(Me.frFields)
        Me.Controls.Add(Me.pbExecute)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.tssStatusStrip)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ReportCsvImport"
        Me.Text = "CSV-Import"
        Me.tssStatusStrip.ResumeLayout(False)
        Me.tssStatusStrip.PerformLayout()
        Me.frFields.ResumeLayout(False)
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lbMain.ResumeLayout(False)
        Me.lbMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tssStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents pbStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbExecute As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents frFields As Controls1.Frame
    Friend WithEvents tblData As System.Windows.Forms.DataGridView
    Friend WithEvents lbMain As Controls1.Frame
    Friend WithEvents pbInfo As Controls1.PushButton
    Friend WithEvents coReport As Controls1.ComboBox
    Friend WithEvents pbImport As Controls1.PushButton
    Friend WithEvents dfImport As Controls1.DataField
    Friend WithEvents lbImport As Controls1.Label
    Friend WithEvents lbReport As Controls1.Label
    Friend WithEvents bgwCopy As System.ComponentModel.BackgroundWorker
End Class
