<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadDublicatePatients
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadDublicatePatients))
        Me.scMain = New System.Windows.Forms.SplitContainer()
        Me.tblDublicate = New System.Windows.Forms.DataGridView()
        Me.tblData = New System.Windows.Forms.DataGridView()
        Me.pbClose = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.pbPrintExport = New Controls1.PushButton()
        Me.pbPrintDocument = New Controls1.PushButton()
        Me.pbPrintExcel = New Controls1.PushButton()
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        CType(Me.tblDublicate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'scMain
        '
        Me.scMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scMain.Location = New System.Drawing.Point(2, 3)
        Me.scMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.scMain.Name = "scMain"
        Me.scMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.tblDublicate)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.tblData)
        Me.scMain.Size = New System.Drawing.Size(747, 549)
        Me.scMain.SplitterDistance = 259
        Me.scMain.SplitterWidth = 5
        Me.scMain.TabIndex = 0
        '
        'tblDublicate
        '
        Me.tblDublicate.AllowUserToAddRows = False
        Me.tblDublicate.AllowUserToDeleteRows = False
        Me.tblDublicate.AllowUserToResizeColumns = False
        Me.tblDublicate.AllowUserToResizeRows = False
        Me.tblDublicate.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblDublicate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblDublicate.Location = New System.Drawing.Point(0, 0)
        Me.tblDublicate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblDublicate.MultiSelect = False
        Me.tblDublicate.Name = "tblDublicate"
        Me.tblDublicate.ReadOnly = True
        Me.tblDublicate.RowHeadersVisible = False
        Me.tblDublicate.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblDublicate.ShowCellToolTips = False
        Me.tblDublicate.Size = New System.Drawing.Size(747, 259)
        Me.tblDublicate.TabIndex = 6
        '
        'tblData
        '
        Me.tblData.AllowUserToAddRows = False
        Me.tblData.AllowUserToDeleteRows = False
        Me.tblData.AllowUserToResizeRows = False
        Me.tblData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.tblData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tblData.Location = New System.Drawing.Point(0, 0)
        Me.tblData.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblData.MultiSelect = False
        Me.tblData.Name = "tblData"
        Me.tblData.RowHeadersVisible = False
        Me.tblData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblData.ShowCellToolTips = False
        Me.tblData.Size = New System.Drawing.Size(747, 285)
        Me.tblData.TabIndex = 7
        '
        'pbClose
        '
        Me.pbClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbClose.AutoEllipsis = True
        Me.pbClose.ButtonType = Controls1.PushButton.eButtonType.CommandButton
        Me.pbClose.Code = Nothing
        Me.pbClose.Editable = False
        Me.pbClose.File = Nothing
        Me.pbClose.FileFilter = Nothing
        Me.pbClose.FitToGrid = False
        Me.pbClose.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbClose.FixLanguage = False
        Me.pbClose.HelpKeyword = Nothing
        Me.pbClose.HelpNamespace = ""
        Me.pbClose.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbClose.HelpString = ""
        Me.pbClose.Location = New System.Drawing.Point(652, 560)
        Me.pbClose.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbClose.Mark = False
        Me.pbClose.Name = "pbClose"
        Me.pbClose.Picture = Controls1.PushButton.ePicture.Null
        Me.pbClose.ReducedEditable = False
        Me.pbClose.Report = Nothing
        Me.pbClose.ShowHelp = False
        Me.pbClose.Size = New System.Drawing.Size(97, 28)
        Me.pbClose.TabIndex = 8
        Me.pbClose.Text = "&Schließen"
        Me.pbClose.TextOnlyEditable = False
        Me.pbClose.ToolTipText = ""
        Me.pbClose.TransparentColor = "#D4D0C8"
        Me.pbClose.UserdefindPicture = Nothing
        Me.pbClose.UseVisualStyleBackColor = True
        Me.pbClose.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.CommandButton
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
        Me.pbSave.Location = New System.Drawing.Point(2, 560)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Null
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(239, 28)
        Me.pbSave.TabIndex = 9
        Me.pbSave.Text = "&Patienten zusammenführen"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = Controls1.PushButton.eValence.Normal
        '
        'ofdSave
        '
        Me.ofdSave.AddExtension = False
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'pbPrintExport
        '
        Me.pbPrintExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrintExport.AutoEllipsis = True
        Me.pbPrintExport.ButtonType = Controls1.PushButton.eButtonType.CommandButton
        Me.pbPrintExport.Code = Nothing
        Me.pbPrintExport.Editable = False
        Me.pbPrintExport.File = Nothing
        Me.pbPrintExport.FileFilter = Nothing
        Me.pbPrintExport.FitToGrid = False
        Me.pbPrintExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintExport.FixLanguage = False
        Me.pbPrintExport.HelpKeyword = Nothing
        Me.pbPrintExport.HelpNamespace = ""
        Me.pbPrintExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintExport.HelpString = ""
        Me.pbPrintExport.Location = New System.Drawing.Point(380, 560)
        Me.pbPrintExport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbPrintExport.Mark = False
        Me.pbPrintExport.Name = "pbPrintExport"
        Me.pbPrintExport.Picture = Controls1.PushButton.ePicture.Null
        Me.pbPrintExport.ReducedEditable = False
        Me.pbPrintExport.Report = Nothing
        Me.pbPrintExport.ShowHelp = False
        Me.pbPrintExport.Size = New System.Drawing.Size(125, 28)
        Me.pbPrintExport.TabIndex = 49
        Me.pbPrintExport.Text = "Dateie&xport"
        Me.pbPrintExport.TextOnlyEditable = False
        Me.pbPrintExport.ToolTipText = ""
        Me.pbPrintExport.TransparentColor = "#D4D0C8"
        Me.pbPrintExport.UserdefindPicture = Nothing
        Me.pbPrintExport.UseVisualStyleBackColor = True
        Me.pbPrintExport.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbPrintDocument
        '
        Me.pbPrintDocument.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrintDocument.AutoEllipsis = True
        Me.pbPrintDocument.ButtonType = Controls1.PushButton.eButtonType.CommandButton
        Me.pbPrintDocument.Code = Nothing
        Me.pbPrintDocument.Editable = False
        Me.pbPrintDocument.File = Nothing
        Me.pbPrintDocument.FileFilter = Nothing
        Me.pbPrintDocument.FitToGrid = False
        Me.pbPrintDocument.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintDocument.FixLanguage = False
        Me.pbPrintDocument.HelpKeyword = Nothing
        Me.pbPrintDocument.HelpNamespace = ""
        Me.pbPrintDocument.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintDocument.HelpString = ""
        Me.pbPrintDocument.Location = New System.Drawing.Point(248, 560)
        Me.pbPrintDocument.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbPrintDocument.Mark = False
        Me.pbPrintDocument.Name = "pbPrintDocument"
        Me.pbPrintDocument.Picture = Controls1.PushButton.ePicture.Null
        Me.pbPrintDocument.ReducedEditable = False
        Me.pbPrintDocument.Report = Nothing
        Me.pbPrintDocument.ShowHelp = False
        Me.pbPrintDocument.Size = New System.Drawing.Size(125, 28)
        Me.pbPrintDocument.TabIndex = 48
        Me.pbPrintDocument.Text = "Dr&uckausgabe"
        Me.pbPrintDocument.TextOnlyEditable = False
        Me.pbPrintDocument.ToolTipText = ""
        Me.pbPrintDocument.TransparentColor = "#D4D0C8"
        Me.pbPrintDocument.UserdefindPicture = Nothing
        Me.pbPrintDocument.UseVisualStyleBackColor = True
        Me.pbPrintDocument.Valence = Controls1.PushButton.eValence.Normal
        '
        'pbPrintExcel
        '
        Me.pbPrintExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrintExcel.AutoEllipsis = True
        Me.pbPrintExcel.ButtonType = Controls1.PushButton.eButtonType.CommandButton
        Me.pbPrintExcel.Code = Nothing
        Me.pbPrintExcel.Editable = False
        Me.pbPrintExcel.File = Nothing
        Me.pbPrintExcel.FileFilter = Nothing
        Me.pbPrintExcel.FitToGrid = False
        Me.pbPrintExcel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintExcel.FixLanguage = False
        Me.pbPrintExcel.HelpKeyword = Nothing
        Me.pbPrintExcel.HelpNamespace = ""
        Me.pbPrintExcel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintExcel.HelpString = ""
        Me.pbPrintExcel.Location = New System.Drawing.Point(512, 560)
        Me.pbPrintExcel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbPrintExcel.Mark = False
        Me.pbPrintExcel.Name = "pbPrintExcel"
        Me.pbPrintExcel.Picture = Controls1.PushButton.ePicture.Null
        Me.pbPrintExcel.ReducedEditable = False
        Me.pbPrintExcel.Report = Nothing
        Me.pbPrintExcel.ShowHelp = False
        Me.pbPrintExcel.Size = New System.Drawing.Size(125, 28)
        Me.pbPrintExcel.TabIndex = 50
        Me.pbPrintExcel.Text = "&Excel"
        Me.pbPrintExcel.TextOnlyEditable = False
        Me.pbPrintExcel.ToolTipText = ""
        Me.pbPrintExcel.TransparentColor = "#D4D0C8"
        Me.pbPrintExcel.UserdefindPicture = Nothing
        Me.pbPrintExcel.UseVisualStyleBackColor = True
        Me.pbPrintExcel.Valence = Controls1.PushButton.eValence.Normal
        '
        'WadDublicatePatients
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(750, 597)
        Me.Controls.Add(Me.pbPrintExcel)
        Me.Controls.Add(Me.pbPrintExport)
        Me.Controls.Add(Me.pbPrintDocument)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.pbClose)
        Me.Controls.Add(Me.scMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadDublicatePatients"
        Me.Text = "Patienten Dublettenkorrektur "
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.ResumeLayout(False)
        CType(Me.tblDublicate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tblDublicate As System.Windows.Forms.DataGridView
    Friend WithEvents tblData As System.Windows.Forms.DataGridView
    Friend WithEvents pbClose As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents pbPrintExport As Controls1.PushButton
    Friend WithEvents pbPrintDocument As Controls1.PushButton
    Friend WithEvents pbPrintExcel As Controls1.PushButton
End Class
