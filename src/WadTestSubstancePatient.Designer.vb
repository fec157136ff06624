<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTestSubstancePatient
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTestSubstancePatient))
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.pbDeleteSearch = New Controls1.PushButton()
        Me.pbSearch = New Controls1.PushButton()
        Me.dfSearch = New Controls1.DataField()
        Me.lbSelect = New Controls1.Label()
        Me.pbPrint = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.tblBlock = New System.Windows.Forms.DataGridView()
        Me.cbActual = New Controls1.CheckBox()
        Me.cbPeS = New Controls1.CheckBox()
        Me.tssStatus = New System.Windows.Forms.StatusStrip()
        Me.prbStat = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbStatus3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbStatus2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.bgwData = New System.ComponentModel.BackgroundWorker()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tssStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'pbDeleteSearch
        '
        Me.pbDeleteSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDeleteSearch.AutoEllipsis = True
        Me.pbDeleteSearch.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbDeleteSearch.Code = Nothing
        Me.pbDeleteSearch.Editable = False
        Me.pbDeleteSearch.File = Nothing
        Me.pbDeleteSearch.FileFilter = Nothing
        Me.pbDeleteSearch.FitToGrid = False
        Me.pbDeleteSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteSearch.FixLanguage = False
        Me.pbDeleteSearch.HelpKeyword = Nothing
        Me.pbDeleteSearch.HelpNamespace = ""
        Me.pbDeleteSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteSearch.HelpString = ""
        Me.pbDeleteSearch.Location = New System.Drawing.Point(616, 10)
        Me.pbDeleteSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDeleteSearch.Mark = False
        Me.pbDeleteSearch.Name = "pbDeleteSearch"
        Me.pbDeleteSearch.Picture = Controls1.PushButton.ePicture.none
        Me.pbDeleteSearch.ReducedEditable = False
        Me.pbDeleteSearch.Report = Nothing
        Me.pbDeleteSearch.ShowHelp = False
        Me.pbDeleteSearch.Size = New System.Drawing.Size(120, 28)
        Me.pbDeleteSearch.TabIndex = 12
        Me.pbDeleteSearch.Text = "Filter &entfernen"
        Me.pbDeleteSearch.TextOnlyEditable = False
        Me.pbDeleteSearch.ToolTipText = ""
        Me.pbDeleteSearch.TransparentColor = "#D4D0C8"
        Me.pbDeleteSearch.UserdefindPicture = Nothing
        Me.pbDeleteSearch.UseVisualStyleBackColor = True
        Me.pbDeleteSearch.Valence = 0
        '
        'pbSearch
        '
        Me.pbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSearch.AutoEllipsis = True
        Me.pbSearch.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbSearch.Code = Nothing
        Me.pbSearch.Editable = False
        Me.pbSearch.File = Nothing
        Me.pbSearch.FileFilter = Nothing
        Me.pbSearch.FitToGrid = False
        Me.pbSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSearch.FixLanguage = False
        Me.pbSearch.HelpKeyword = Nothing
        Me.pbSearch.HelpNamespace = ""
        Me.pbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSearch.HelpString = ""
        Me.pbSearch.Location = New System.Drawing.Point(489, 10)
        Me.pbSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSearch.Mark = False
        Me.pbSearch.Name = "pbSearch"
        Me.pbSearch.Picture = Controls1.PushButton.ePicture.none
        Me.pbSearch.ReducedEditable = False
        Me.pbSearch.Report = Nothing
        Me.pbSearch.ShowHelp = False
        Me.pbSearch.Size = New System.Drawing.Size(120, 28)
        Me.pbSearch.TabIndex = 11
        Me.pbSearch.Text = "&Filter"
        Me.pbSearch.TextOnlyEditable = False
        Me.pbSearch.ToolTipText = ""
        Me.pbSearch.TransparentColor = "#D4D0C8"
        Me.pbSearch.UserdefindPicture = Nothing
        Me.pbSearch.UseVisualStyleBackColor = True
        Me.pbSearch.Valence = 0
        '
        'dfSearch
        '
        Me.dfSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSearch.AutoTime = False
        Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
        Me.dfSearch.Code = Nothing
        Me.dfSearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfSearch.Editable = False
        Me.dfSearch.ErrorProvider = True
        Me.dfSearch.FieldType = Controls1.DataField.eFieldType2.Textbox
        Me.dfSearch.FitToGrid = False
        Me.dfSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSearch.FixLanguage = False
        Me.dfSearch.Format = ""
        Me.dfSearch.HelpKeyword = Nothing
        Me.dfSearch.HelpNamespace = Nothing
        Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSearch.HelpString = Nothing
        Me.dfSearch.Location = New System.Drawing.Point(114, 14)
        Me.dfSearch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSearch.Mark = False
        Me.dfSearch.Mask = ""
        Me.dfSearch.MaxValue = 0R
        Me.dfSearch.MinValue = 0R
        Me.dfSearch.Name = "dfSearch"
        Me.dfSearch.OldName = ""
        Me.dfSearch.PrimaryKey = False
        Me.dfSearch.PrimaryKeyIndex = 0
        Me.dfSearch.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSearch.ReadOnlyField = False
        Me.dfSearch.ReducedEditable = False
        Me.dfSearch.ShowHelp = False
        Me.dfSearch.Size = New System.Drawing.Size(355, 23)
        Me.dfSearch.SubMask = ""
        Me.dfSearch.TabIndex = 10
        Me.dfSearch.TextOnlyEditable = False
        Me.dfSearch.ToolTipText = ""
        Me.dfSearch.Valence = 0
        Me.dfSearch.Value = ""
        '
        'lbSelect
        '
        Me.lbSelect.AutoEllipsis = True
        Me.lbSelect.AutoSize = True
        Me.lbSelect.Editable = False
        Me.lbSelect.FitToGrid = False
        Me.lbSelect.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSelect.FixLanguage = False
        Me.lbSelect.Glass = False
        Me.lbSelect.Heading = False
        Me.lbSelect.HelpKeyword = Nothing
        Me.lbSelect.HelpNamespace = Nothing
        Me.lbSelect.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSelect.HelpString = Nothing
        Me.lbSelect.Location = New System.Drawing.Point(2, 17)
        Me.lbSelect.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSelect.Mark = False
        Me.lbSelect.Name = "lbSelect"
        Me.lbSelect.ReducedEditable = False
        Me.lbSelect.ShowHelp = False
        Me.lbSelect.Size = New System.Drawing.Size(74, 15)
        Me.lbSelect.TabIndex = 9
        Me.lbSelect.Text = "&Testsubstanz"
        Me.lbSelect.TextOnlyEditable = False
        '
        'pbPrint
        '
        Me.pbPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrint.AutoEllipsis = True
        Me.pbPrint.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbPrint.Code = Nothing
        Me.pbPrint.Editable = False
        Me.pbPrint.File = Nothing
        Me.pbPrint.FileFilter = Nothing
        Me.pbPrint.FitToGrid = False
        Me.pbPrint.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrint.FixLanguage = False
        Me.pbPrint.HelpKeyword = Nothing
        Me.pbPrint.HelpNamespace = ""
        Me.pbPrint.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrint.HelpString = ""
        Me.pbPrint.Location = New System.Drawing.Point(5, 592)
        Me.pbPrint.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbPrint.Mark = False
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.Picture = Controls1.PushButton.ePicture.none
        Me.pbPrint.ReducedEditable = False
        Me.pbPrint.Report = Nothing
        Me.pbPrint.ShowHelp = False
        Me.pbPrint.Size = New System.Drawing.Size(97, 28)
        Me.pbPrint.TabIndex = 16
        Me.pbPrint.Text = "&Drucken"
        Me.pbPrint.TextOnlyEditable = False
        Me.pbPrint.ToolTipText = ""
        Me.pbPrint.TransparentColor = "#D4D0C8"
        Me.pbPrint.UserdefindPicture = Nothing
        Me.pbPrint.UseVisualStyleBackColor = True
        Me.pbPrint.Valence = 0
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FileFilter = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(638, 592)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.none
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 17
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbSave.Code = Nothing
        Me.pbSave.Editable = False
        Me.pbSave.File = Nothing
        Me.pbSave.FileFilter = Nothing
        Me.pbSave.FitToGrid = False
        Me.pbSave.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSave.FixLanguage = False
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = ""
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = ""
        Me.pbSave.Location = New System.Drawing.Point(534, 592)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.none
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(97, 28)
        Me.pbSave.TabIndex = 14
        Me.pbSave.Text = "&Ok"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = 0
        Me.pbSave.Visible = False
        '
        'tblBlock
        '
        Me.tblBlock.AllowUserToAddRows = False
        Me.tblBlock.AllowUserToDeleteRows = False
        Me.tblBlock.AllowUserToResizeColumns = False
        Me.tblBlock.AllowUserToResizeRows = False
        Me.tblBlock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblBlock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblBlock.Location = New System.Drawing.Point(4, 54)
        Me.tblBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblBlock.MultiSelect = False
        Me.tblBlock.Name = "tblBlock"
        Me.tblBlock.ReadOnly = True
        Me.tblBlock.RowHeadersVisible = False
        Me.tblBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlock.ShowCellToolTips = False
        Me.tblBlock.Size = New System.Drawing.Size(732, 531)
        Me.tblBlock.TabIndex = 18
        '
        'cbActual
        '
        Me.cbActual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbActual.AutoSize = True
        Me.cbActual.Code = Nothing
        Me.cbActual.Editable = False
        Me.cbActual.FitToGrid = False
        Me.cbActual.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbActual.FixLanguage = False
        Me.cbActual.Glass = False
        Me.cbActual.HelpKeyword = Nothing
        Me.cbActual.HelpNamespace = Nothing
        Me.cbActual.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbActual.HelpString = Nothing
        Me.cbActual.Location = New System.Drawing.Point(113, 599)
        Me.cbActual.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbActual.Mark = False
        Me.cbActual.Name = "cbActual"
        Me.cbActual.OldName = ""
        Me.cbActual.ReducedEditable = False
        Me.cbActual.ShowHelp = False
        Me.cbActual.Size = New System.Drawing.Size(134, 19)
        Me.cbActual.TabIndex = 19
        Me.cbActual.Text = "Nur aktueller Patient"
        Me.cbActual.TextOnlyEditable = False
        Me.cbActual.ToolTipText = ""
        Me.cbActual.UseVisualStyleBackColor = True
        '
        'cbPeS
        '
        Me.cbPeS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbPeS.AutoSize = True
        Me.cbPeS.Code = Nothing
        Me.cbPeS.Editable = False
        Me.cbPeS.FitToGrid = False
        Me.cbPeS.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPeS.FixLanguage = False
        Me.cbPeS.Glass = False
        Me.cbPeS.HelpKeyword = Nothing
        Me.cbPeS.HelpNamespace = Nothing
        Me.cbPeS.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPeS.HelpString = Nothing
        Me.cbPeS.Location = New System.Drawing.Point(262, 599)
        Me.cbPeS.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbPeS.Mark = False
        Me.cbPeS.Name = "cbPeS"
        Me.cbPeS.OldName = ""
        Me.cbPeS.ReducedEditable = False
        Me.cbPeS.ShowHelp = False
        Me.cbPeS.Size = New System.Drawing.Size(95, 19)
        Me.cbPeS.TabIndex = 20
        Me.cbPeS.Text = "PeS anzeigen"
        Me.cbPeS.TextOnlyEditable = False
        Me.cbPeS.ToolTipText = "Patienteneigenen Substanzen anzeigen"
        Me.cbPeS.UseVisualStyleBackColor = True
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prbStat, Me.lbStatus, Me.lbStatus3, Me.lbStatus2})
        Me.tssStatus.Location = New System.Drawing.Point(0, 624)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.tssStatus.Size = New System.Drawing.Size(740, 24)
        Me.tssStatus.TabIndex = 51
        Me.tssStatus.Text = "StatusStrip1"
        '
        'prbStat
        '
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(117, 18)
        Me.prbStat.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'lbStatus
        '
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Size = New System.Drawing.Size(39, 19)
        Me.lbStatus.Text = "Status"
        '
        'lbStatus3
        '
        Me.lbStatus3.Name = "lbStatus3"
        Me.lbStatus3.Size = New System.Drawing.Size(39, 19)
        Me.lbStatus3.Text = "Status"
        '
        'lbStatus2
        '
        Me.lbStatus2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus2.ForeColor = System.Drawing.Color.Red
        Me.lbStatus2.Name = "lbStatus2"
        Me.lbStatus2.Size = New System.Drawing.Size(42, 19)
        Me.lbStatus2.Text = "Status"
        '
        'WadTestSubstancePatient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 648)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.cbPeS)
        Me.Controls.Add(Me.cbActual)
        Me.Controls.Add(Me.tblBlock)
        Me.Controls.Add(Me.pbDeleteSearch)
        Me.Controls.Add(Me.pbSearch)
        Me.Controls.Add(Me.dfSearch)
        Me.Controls.Add(Me.lbSelect)
        Me.Controls.Add(Me.pbPrint)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(581, 456)
        Me.Name = "WadTestSubstancePatient"
        Me.Text = "Testsubstanzliste mit Patienten"
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents pbDeleteSearch As Controls1.PushButton
    Friend WithEvents pbSearch As Controls1.PushButton
    Friend WithEvents dfSearch As Controls1.DataField
    Friend WithEvents lbSelect As Controls1.Label
    Friend WithEvents pbPrint As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents tblBlock As System.Windows.Forms.DataGridView
    Friend WithEvents cbActual As Controls1.CheckBox
    Friend WithEvents cbPeS As Controls1.CheckBox
    Friend WithEvents tssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents prbStat As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbStatus3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbStatus2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents bgwData As System.ComponentModel.BackgroundWorker
End Class
