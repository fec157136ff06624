<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadErrorLog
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
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents frTextViewer As Controls1.Frame
    Friend WithEvents dfEditor As Controls1.RichTextBoxPrintCtrl
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadErrorLog))
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.frTextViewer = New Controls1.Frame()
        Me.pbSendErrorLog = New Controls1.PushButton()
        Me.pbDeleteErrorLog = New Controls1.PushButton()
        Me.dfEditor = New Controls1.RichTextBoxPrintCtrl()
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.frTextViewer.SuspendLayout()
        Me.mnuContext.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.FixLanguage = False
        Me.pbCancel.HelpKeyword = Nothing
        Me.pbCancel.HelpNamespace = ""
        Me.pbCancel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCancel.HelpString = ""
        Me.pbCancel.Location = New System.Drawing.Point(594, 331)
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 6
        Me.pbCancel.Text = "&Schließen"
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UseVisualStyleBackColor = True
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.FixLanguage = False
        Me.pbSave.HelpKeyword = Nothing
        Me.pbSave.HelpNamespace = ""
        Me.pbSave.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSave.HelpString = ""
        Me.pbSave.Location = New System.Drawing.Point(8, 331)
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.None
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 5
        Me.pbSave.Text = "&Ok"
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Visible = False
        '
        'frTextViewer
        '
        Me.frTextViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTextViewer.Controls.Add(Me.pbSendErrorLog)
        Me.frTextViewer.Controls.Add(Me.pbDeleteErrorLog)
        Me.frTextViewer.Controls.Add(Me.dfEditor)
        Me.frTextViewer.FixLanguage = False
        Me.frTextViewer.Glass = False
        Me.frTextViewer.Location = New System.Drawing.Point(8, 8)
        Me.frTextViewer.Name = "frTextViewer"
        Me.frTextViewer.Size = New System.Drawing.Size(669, 317)
        Me.frTextViewer.TabIndex = 4
        Me.frTextViewer.TabStop = False
        '
        'pbSendErrorLog
        '
        Me.pbSendErrorLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSendErrorLog.AutoEllipsis = True
        Me.pbSendErrorLog.FixLanguage = False
        Me.pbSendErrorLog.HelpKeyword = Nothing
        Me.pbSendErrorLog.HelpNamespace = ""
        Me.pbSendErrorLog.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSendErrorLog.HelpString = ""
        Me.pbSendErrorLog.Location = New System.Drawing.Point(341, 287)
        Me.pbSendErrorLog.Name = "pbSendErrorLog"
        Me.pbSendErrorLog.Picture = Controls1.PushButton.ePicture.None
        Me.pbSendErrorLog.ShowHelp = False
        Me.pbSendErrorLog.Size = New System.Drawing.Size(322, 24)
        Me.pbSendErrorLog.TabIndex = 8
        Me.pbSendErrorLog.Text = "Fehlerprotokoll an den ALDATRA &versenden (E-Mail)"
        Me.pbSendErrorLog.ToolTipText = ""
        Me.pbSendErrorLog.TransparentColor = "#D4D0C8"
        Me.pbSendErrorLog.UseVisualStyleBackColor = True
        '
        'pbDeleteErrorLog
        '
        Me.pbDeleteErrorLog.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDeleteErrorLog.AutoEllipsis = True
        Me.pbDeleteErrorLog.FixLanguage = False
        Me.pbDeleteErrorLog.HelpKeyword = Nothing
        Me.pbDeleteErrorLog.HelpNamespace = ""
        Me.pbDeleteErrorLog.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteErrorLog.HelpString = ""
        Me.pbDeleteErrorLog.Location = New System.Drawing.Point(6, 287)
        Me.pbDeleteErrorLog.Name = "pbDeleteErrorLog"
        Me.pbDeleteErrorLog.Picture = Controls1.PushButton.ePicture.None
        Me.pbDeleteErrorLog.ShowHelp = False
        Me.pbDeleteErrorLog.Size = New System.Drawing.Size(322, 24)
        Me.pbDeleteErrorLog.TabIndex = 7
        Me.pbDeleteErrorLog.Text = "Fehlerprotokoll &löschen"
        Me.pbDeleteErrorLog.ToolTipText = ""
        Me.pbDeleteErrorLog.TransparentColor = "#D4D0C8"
        Me.pbDeleteErrorLog.UseVisualStyleBackColor = True
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.BackColor = System.Drawing.SystemColors.Window
        Me.dfEditor.ContextMenuStrip = Me.mnuContext
        Me.dfEditor.HelpKeyword = Nothing
        Me.dfEditor.HelpNamespace = Nothing
        Me.dfEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor.HelpString = Nothing
        Me.dfEditor.Location = New System.Drawing.Point(6, 15)
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.ReadOnly = True
        Me.dfEditor.ShowHelp = False
        Me.dfEditor.Size = New System.Drawing.Size(657, 266)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        Me.dfEditor.WordWrap = False
        '
        'ContextMenuStrip1
        '
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopy, Me.mnuSeparator9, Me.mnuSelectAll})
        Me.mnuContext.Name = "ContextMenuStrip1"
        Me.mnuContext.Size = New System.Drawing.Size(201, 54)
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
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadErrorLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 362)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.frTextViewer)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(650, 400)
        Me.Name = "WadErrorLog"
        Me.Text = "Fehlerprotokoll"
        Me.frTextViewer.ResumeLayout(False)
        Me.mnuContext.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbSendErrorLog As Controls1.PushButton
    Friend WithEvents pbDeleteErrorLog As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
End Class
