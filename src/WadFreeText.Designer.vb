<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadFreeText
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadFreeText))
        Me.frTextViewer = New Controls1.Frame()
        Me.dfEditor = New Controls1.RichTextBoxPrintCtrl()
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbSave = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.mnuStatus = New System.Windows.Forms.StatusStrip()
        Me.lbLine = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbPos = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cbAutoFeeder = New Controls1.CheckBox()
        Me.frTextViewer.SuspendLayout()
        Me.mnuContext.SuspendLayout()
        Me.mnuStatus.SuspendLayout()
        Me.SuspendLayout()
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
        Me.frTextViewer.Location = New System.Drawing.Point(7, 27)
        Me.frTextViewer.Mark = False
        Me.frTextViewer.Name = "frTextViewer"
        Me.frTextViewer.Root = False
        Me.frTextViewer.Size = New System.Drawing.Size(669, 275)
        Me.frTextViewer.TabIndex = 0
        Me.frTextViewer.TabStop = False
        Me.frTextViewer.TranslateContextMenuOptions = New System.Collections.Generic.Dictionary(Of Integer, String)
        Me.frTextViewer.TranslateDeleteQuestion = ""
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.BackColor = System.Drawing.SystemColors.Window
        Me.dfEditor.Code = Nothing
        Me.dfEditor.ContextMenuStrip = Me.mnuContext
        Me.dfEditor.Editable = False
        Me.dfEditor.FitToGrid = False
        Me.dfEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor.HelpKeyword = Nothing
        Me.dfEditor.HelpNamespace = Nothing
        Me.dfEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor.HelpString = Nothing
        Me.dfEditor.Location = New System.Drawing.Point(6, 15)
        Me.dfEditor.Mark = False
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.OldName = ""
        Me.dfEditor.ShowHelp = False
        Me.dfEditor.Size = New System.Drawing.Size(657, 254)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        Me.dfEditor.WordWrap = False
        '
        'mnuContext
        '
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.mnuRedo, Me.mnuSeparator3, Me.mnuCut, Me.mnuCopy, Me.mnuInsert, Me.mnuDelete, Me.mnuSeparator9, Me.mnuSelectAll})
        Me.mnuContext.Name = "ContextMenuStrip1"
        Me.mnuContext.Size = New System.Drawing.Size(201, 170)
        '
        'mnuUndo
        '
        Me.mnuUndo.Image = CType(resources.GetObject("mnuUndo.Image"), System.Drawing.Image)
        Me.mnuUndo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(200, 22)
        Me.mnuUndo.Text = "Rückgängig"
        '
        'mnuRedo
        '
        Me.mnuRedo.Image = CType(resources.GetObject("mnuRedo.Image"), System.Drawing.Image)
        Me.mnuRedo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuRedo.Size = New System.Drawing.Size(200, 22)
        Me.mnuRedo.Text = "Wiederholen"
        '
        'mnuSeparator3
        '
        Me.mnuSeparator3.Name = "mnuSeparator3"
        Me.mnuSeparator3.Size = New System.Drawing.Size(197, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut.Size = New System.Drawing.Size(200, 22)
        Me.mnuCut.Text = "Ausschneiden"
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
        'mnuInsert
        '
        Me.mnuInsert.Image = CType(resources.GetObject("mnuInsert.Image"), System.Drawing.Image)
        Me.mnuInsert.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuInsert.Size = New System.Drawing.Size(200, 22)
        Me.mnuInsert.Text = "Einfügen"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuDelete.Size = New System.Drawing.Size(200, 22)
        Me.mnuDelete.Text = "Löschen"
        '
        'mnuSeparator9
        '
        Me.mnuSeparator9.Name = "mnuSeparator9"
        Me.mnuSeparator9.Size = New System.Drawing.Size(197, 6)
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
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbSave.Code = Nothing
        Me.pbSave.Editable = False
        Me.pbSave.File = Nothing
        Me.pbSave.FitToGrid = False
        Me.pbSave.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSave.FixLanguage = False
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = ""
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = ""
        Me.pbSave.Location = New System.Drawing.Point(7, 308)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.[Nothing]
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 1
        Me.pbSave.Text = "&Ok"
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = Controls1.PushButton.eValence.Neutral
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Button
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Editable = False
        Me.pbCancel.File = Nothing
        Me.pbCancel.FitToGrid = False
        Me.pbCancel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(593, 308)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.[Nothing]
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.Neutral
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'mnuStatus
        '
        Me.mnuStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lbLine, Me.lbPos})
        Me.mnuStatus.Location = New System.Drawing.Point(0, 339)
        Me.mnuStatus.Name = "mnuStatus"
        Me.mnuStatus.Size = New System.Drawing.Size(684, 22)
        Me.mnuStatus.TabIndex = 4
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
        'cbAutoFeeder
        '
        Me.cbAutoFeeder.AutoSize = True
        Me.cbAutoFeeder.Code = Nothing
        Me.cbAutoFeeder.Editable = False
        Me.cbAutoFeeder.FitToGrid = False
        Me.cbAutoFeeder.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbAutoFeeder.FixLanguage = False
        Me.cbAutoFeeder.Glass = False
        Me.cbAutoFeeder.HelpKeyword = Nothing
        Me.cbAutoFeeder.HelpNamespace = Nothing
        Me.cbAutoFeeder.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbAutoFeeder.HelpString = Nothing
        Me.cbAutoFeeder.Location = New System.Drawing.Point(7, 8)
        Me.cbAutoFeeder.Mark = False
        Me.cbAutoFeeder.Name = "cbAutoFeeder"
        Me.cbAutoFeeder.OldName = ""
        Me.cbAutoFeeder.ShowHelp = False
        Me.cbAutoFeeder.Size = New System.Drawing.Size(134, 17)
        Me.cbAutoFeeder.TabIndex = 3
        Me.cbAutoFeeder.Text = "Automatisch &einrücken"
        Me.cbAutoFeeder.ToolTipText = ""
        Me.cbAutoFeeder.UseVisualStyleBackColor = True
        '
        'WadFreeText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 361)
        Me.Controls.Add(Me.cbAutoFeeder)
        Me.Controls.Add(Me.mnuStatus)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.frTextViewer)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 250)
        Me.Name = "WadFreeText"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Textfeld (Klartext, unformatiert)"
        Me.frTextViewer.ResumeLayout(False)
        Me.mnuContext.ResumeLayout(False)
        Me.mnuStatus.ResumeLayout(False)
        Me.mnuStatus.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frTextViewer As Controls1.Frame
    Friend WithEvents dfEditor As Controls1.RichTextBoxPrintCtrl
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lbLine As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbPos As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuUndo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRedo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cbAutoFeeder As Controls1.CheckBox
End Class
