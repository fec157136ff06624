<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTextViewer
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTextViewer))
        Me.mnuMenu = New System.Windows.Forms.MenuStrip
        Me.mnuMain1 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMain4 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomIn = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomOut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuZoomOriginal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMain = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.frTextViewer = New Controls1.Frame
        Me.dfEditor = New Controls1.RichTextBoxPrintCtrl
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSelectAll2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuPrint2 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuStatus = New System.Windows.Forms.StatusStrip
        Me.lbLine = New System.Windows.Forms.ToolStripStatusLabel
        Me.lbPos = New System.Windows.Forms.ToolStripStatusLabel
        Me.pbCancel = New Controls1.PushButton
        Me.oPrintDocument = New System.Drawing.Printing.PrintDocument
        Me.oPrintPreview = New System.Windows.Forms.PrintPreviewDialog
        Me.oPrintDialog = New System.Windows.Forms.PrintDialog
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.mnuMenu.SuspendLayout()
        Me.frTextViewer.SuspendLayout()
        Me.mnuContext.SuspendLayout()
        Me.mnuStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMenu
        '
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMain1, Me.BearbeitenToolStripMenuItem, Me.mnuMain4, Me.mnuMain})
        Me.mnuMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.mnuMenu.Size = New System.Drawing.Size(798, 24)
        Me.mnuMenu.TabIndex = 8
        Me.mnuMenu.Text = "MenuStrip1"
        '
        'mnuMain1
        '
        Me.mnuMain1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.mnuSeparator3, Me.mnuClose})
        Me.mnuMain1.Name = "mnuMain1"
        Me.mnuMain1.Size = New System.Drawing.Size(46, 20)
        Me.mnuMain1.Text = "&Datei"
        '
        'mnuSave
        '
        Me.mnuSave.Image = CType(resources.GetObject("mnuSave.Image"), System.Drawing.Image)
        Me.mnuSave.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSave.Size = New System.Drawing.Size(166, 22)
        Me.mnuSave.Text = "&Speichern"
        '
        'mnuSeparator3
        '
        Me.mnuSeparator3.Name = "mnuSeparator3"
        Me.mnuSeparator3.Size = New System.Drawing.Size(163, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        Me.mnuClose.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(166, 22)
        Me.mnuClose.Text = "&Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll, Me.mnuCopy, Me.mnuSeparator, Me.mnuPrint})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Image = CType(resources.GetObject("mnuSelectAll.Image"), System.Drawing.Image)
        Me.mnuSelectAll.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(200, 22)
        Me.mnuSelectAll.Text = "Alles markieren "
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(200, 22)
        Me.mnuCopy.Text = "Kopieren"
        '
        'mnuSeparator
        '
        Me.mnuSeparator.Name = "mnuSeparator"
        Me.mnuSeparator.Size = New System.Drawing.Size(197, 6)
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint.Size = New System.Drawing.Size(200, 22)
        Me.mnuPrint.Text = "&Drucken"
        '
        'mnuMain4
        '
        Me.mnuMain4.CheckOnClick = True
        Me.mnuMain4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuZoomIn, Me.mnuZoomOut, Me.mnuZoomOriginal})
        Me.mnuMain4.Name = "mnuMain4"
        Me.mnuMain4.Size = New System.Drawing.Size(59, 20)
        Me.mnuMain4.Text = "&Ansicht"
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Image = CType(resources.GetObject("mnuZoomIn.Image"), System.Drawing.Image)
        Me.mnuZoomIn.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuZoomIn.Name = "mnuZoomIn"
        Me.mnuZoomIn.ShortcutKeyDisplayString = "Strg++"
        Me.mnuZoomIn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemplus), System.Windows.Forms.Keys)
        Me.mnuZoomIn.Size = New System.Drawing.Size(188, 22)
        Me.mnuZoomIn.Text = "Vergrößern"
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Image = CType(resources.GetObject("mnuZoomOut.Image"), System.Drawing.Image)
        Me.mnuZoomOut.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuZoomOut.Name = "mnuZoomOut"
        Me.mnuZoomOut.ShortcutKeyDisplayString = "Strg+-"
        Me.mnuZoomOut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemMinus), System.Windows.Forms.Keys)
        Me.mnuZoomOut.Size = New System.Drawing.Size(188, 22)
        Me.mnuZoomOut.Text = "Verkleinern"
        '
        'mnuZoomOriginal
        '
        Me.mnuZoomOriginal.Image = CType(resources.GetObject("mnuZoomOriginal.Image"), System.Drawing.Image)
        Me.mnuZoomOriginal.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuZoomOriginal.Name = "mnuZoomOriginal"
        Me.mnuZoomOriginal.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuZoomOriginal.Size = New System.Drawing.Size(188, 22)
        Me.mnuZoomOriginal.Text = "Originalgröße"
        '
        'mnuMain
        '
        Me.mnuMain.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAbout})
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(44, 20)
        Me.mnuMain.Text = "&Hilfe"
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = CType(resources.GetObject("mnuAbout.Image"), System.Drawing.Image)
        Me.mnuAbout.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(99, 22)
        Me.mnuAbout.Text = "Über"
        '
        'frTextViewer
        '
        Me.frTextViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTextViewer.Controls.Add(Me.dfEditor)
        Me.frTextViewer.Editable = False
        Me.frTextViewer.FitToGrid = False
        Me.frTextViewer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTextViewer.FixLanguage = False
        Me.frTextViewer.Glass = False
        Me.frTextViewer.Location = New System.Drawing.Point(12, 31)
        Me.frTextViewer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTextViewer.Mark = False
        Me.frTextViewer.Name = "frTextViewer"
        Me.frTextViewer.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTextViewer.ReducedEditable = False
        Me.frTextViewer.Root = False
        Me.frTextViewer.Size = New System.Drawing.Size(776, 427)
        Me.frTextViewer.TabIndex = 9
        Me.frTextViewer.TabStop = False
        Me.frTextViewer.TextOnlyEditable = False
        Me.frTextViewer.TranslateDeleteQuestion = ""
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.Code = Nothing
        Me.dfEditor.ContextMenuStrip = Me.mnuContext
        Me.dfEditor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEditor.Editable = False
        Me.dfEditor.FitToGrid = False
        Me.dfEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor.HelpKeyword = Nothing
        Me.dfEditor.HelpNamespace = Nothing
        Me.dfEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor.HelpString = Nothing
        Me.dfEditor.Location = New System.Drawing.Point(7, 17)
        Me.dfEditor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfEditor.Mark = False
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.OldName = ""
        Me.dfEditor.ReadOnly = True
        Me.dfEditor.ReducedEditable = False
        Me.dfEditor.ShowHelp = False
        Me.dfEditor.Size = New System.Drawing.Size(761, 402)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        Me.dfEditor.WordWrap = False
        '
        'mnuContext
        '
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSelectAll2, Me.mnuCopy2, Me.mnuSeparator2, Me.mnuPrint2})
        Me.mnuContext.Name = "ContextMenuStrip1"
        Me.mnuContext.Size = New System.Drawing.Size(201, 76)
        '
        'mnuSelectAll2
        '
        Me.mnuSelectAll2.Image = CType(resources.GetObject("mnuSelectAll2.Image"), System.Drawing.Image)
        Me.mnuSelectAll2.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSelectAll2.Name = "mnuSelectAll2"
        Me.mnuSelectAll2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll2.Size = New System.Drawing.Size(200, 22)
        Me.mnuSelectAll2.Text = "Alles markieren "
        '
        'mnuCopy2
        '
        Me.mnuCopy2.Image = CType(resources.GetObject("mnuCopy2.Image"), System.Drawing.Image)
        Me.mnuCopy2.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy2.Name = "mnuCopy2"
        Me.mnuCopy2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy2.Size = New System.Drawing.Size(200, 22)
        Me.mnuCopy2.Text = "Kopieren"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(197, 6)
        '
        'mnuPrint2
        '
        Me.mnuPrint2.Image = CType(resources.GetObject("mnuPrint2.Image"), System.Drawing.Image)
        Me.mnuPrint2.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuPrint2.Name = "mnuPrint2"
        Me.mnuPrint2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrint2.Size = New System.Drawing.Size(200, 22)
        Me.mnuPrint2.Text = "&Drucken"
        '
        'mnuStatus
        '
        Me.mnuStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbLine, Me.lbPos})
        Me.mnuStatus.Location = New System.Drawing.Point(0, 510)
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Padding = New System.Windows.Forms.Padding(1, 0, 16, 0)
        Me.mnuStatus.Size = New System.Drawing.Size(798, 22)
        Me.mnuStatus.TabIndex = 12
        Me.mnuStatus.Text = "StatusStrip1"
        '
        'lbLine
        '
        Me.lbLine.Name = "lbLine"
        Me.lbLine.Size = New System.Drawing.Size(44, 17)
        Me.lbLine.Text = "Zeile: 0"
        '
        'lbPos
        '
        Me.lbPos.Name = "lbPos"
        Me.lbPos.Size = New System.Drawing.Size(61, 17)
        Me.lbPos.Text = "Zeichen: 0"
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
        Me.pbCancel.Location = New System.Drawing.Point(687, 465)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.NoPicture
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 11
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'oPrintDocument
        '
        Me.oPrintDocument.OriginAtMargins = True
        '
        'oPrintPreview
        '
        Me.oPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.oPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.oPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.oPrintPreview.Document = Me.oPrintDocument
        Me.oPrintPreview.Enabled = True
        Me.oPrintPreview.Icon = CType(resources.GetObject("oPrintPreview.Icon"), System.Drawing.Icon)
        Me.oPrintPreview.Name = "oPrintPreview"
        Me.oPrintPreview.ShowIcon = False
        Me.oPrintPreview.UseAntiAlias = True
        Me.oPrintPreview.Visible = False
        '
        'oPrintDialog
        '
        Me.oPrintDialog.AllowCurrentPage = True
        Me.oPrintDialog.AllowSelection = True
        Me.oPrintDialog.AllowSomePages = True
        Me.oPrintDialog.UseEXDialog = True
        '
        'WadTextViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(798, 532)
        Me.Controls.Add(Me.mnuStatus)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frTextViewer)
        Me.Controls.Add(Me.mnuMenu)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(744, 548)
        Me.Name = "WadTextViewer"
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenu.PerformLayout()
        Me.frTextViewer.ResumeLayout(False)
        Me.mnuContext.ResumeLayout(False)
        Me.mnuStatus.ResumeLayout(False)
        Me.mnuStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuMain1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents frTextViewer As Controls1.Frame
    Friend WithEvents dfEditor As Controls1.RichTextBoxPrintCtrl
    Friend WithEvents mnuStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lbLine As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbPos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSelectAll2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuPrint2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents oPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents oPrintPreview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents oPrintDialog As System.Windows.Forms.PrintDialog
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuMain4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZoomIn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZoomOut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuZoomOriginal As System.Windows.Forms.ToolStripMenuItem
End Class
