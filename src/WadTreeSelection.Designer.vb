<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTreeSelection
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTreeSelection))
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.mnuTreeView = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuExpandAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExpand = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCollapse = New System.Windows.Forms.ToolStripMenuItem()
        Me.tvSelection = New Controls1.TreeView()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.mnuTreeView.SuspendLayout()
        Me.SuspendLayout()
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Normal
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
        Me.pbCancel.Location = New System.Drawing.Point(400, 468)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 27
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = CType(0, Byte)
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbSave.Code = Nothing
        Me.pbSave.ContextMenuStrip = Me.mnuTreeView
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
        Me.pbSave.Location = New System.Drawing.Point(14, 468)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.None
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(97, 28)
        Me.pbSave.TabIndex = 26
        Me.pbSave.Text = "&Ok"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = CType(0, Byte)
        '
        'mnuTreeView
        '
        Me.mnuTreeView.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExpandAll, Me.mnuExpand, Me.mnuCollapse})
        Me.mnuTreeView.Name = "mnuTreeView"
        Me.mnuTreeView.Size = New System.Drawing.Size(152, 70)
        '
        'mnuExpandAll
        '
        Me.mnuExpandAll.Name = "mnuExpandAll"
        Me.mnuExpandAll.Size = New System.Drawing.Size(151, 22)
        Me.mnuExpandAll.Text = "Alles Erweitern"
        '
        'mnuExpand
        '
        Me.mnuExpand.Name = "mnuExpand"
        Me.mnuExpand.Size = New System.Drawing.Size(151, 22)
        Me.mnuExpand.Text = "Erweitern"
        '
        'mnuCollapse
        '
        Me.mnuCollapse.Name = "mnuCollapse"
        Me.mnuCollapse.Size = New System.Drawing.Size(151, 22)
        Me.mnuCollapse.Text = "Reduzieren"
        '
        'tvSelection
        '
        Me.tvSelection.AllowUserCopyPasteEndNode = False
        Me.tvSelection.AllowUserCopyPasteNode = False
        Me.tvSelection.AllowUserCutEndNode = False
        Me.tvSelection.AllowUserCutNode = False
        Me.tvSelection.AllowUserDeleteEndNode = False
        Me.tvSelection.AllowUserDeleteLastNode = False
        Me.tvSelection.AllowUserDeleteNode = False
        Me.tvSelection.AllowUserDeleteSubNodes = False
        Me.tvSelection.AllowUserMoveNode = False
        Me.tvSelection.AllowUserMoveUpDownNode = False
        Me.tvSelection.AllowUserNewEndSubNode = False
        Me.tvSelection.AllowUserNewNode = False
        Me.tvSelection.AllowUserNewSubNode = False
        Me.tvSelection.AllowUserPasteSubNode = False
        Me.tvSelection.AllowUserRenameEndNode = False
        Me.tvSelection.AllowUserRenameNode = False
        Me.tvSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tvSelection.BasePath = Nothing
        Me.tvSelection.ContextMenuStrip = Me.mnuTreeView
        Me.tvSelection.Editable = False
        Me.tvSelection.FitToGrid = False
        Me.tvSelection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.tvSelection.HelpKeyword = Nothing
        Me.tvSelection.HelpNamespace = Nothing
        Me.tvSelection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.tvSelection.HelpString = Nothing
        Me.tvSelection.KeyType = Controls1.TreeView.eKeyType.Normal
        Me.tvSelection.Location = New System.Drawing.Point(14, 14)
        Me.tvSelection.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tvSelection.Mark = False
        Me.tvSelection.Multiselect = False
        Me.tvSelection.Name = "tvSelection"
        Me.tvSelection.NewNodeName = "New"
        Me.tvSelection.ReducedEditable = False
        Me.tvSelection.SelectedNode = Nothing
        Me.tvSelection.ShowHelp = False
        Me.tvSelection.Size = New System.Drawing.Size(482, 447)
        Me.tvSelection.TabIndex = 28
        Me.tvSelection.TextOnlyEditable = False
        Me.tvSelection.ToolTipText = ""
        Me.tvSelection.TreeViewMode = Controls1.TreeView.eTreeMode.Normal
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadTreeSelection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 510)
        Me.Controls.Add(Me.tvSelection)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(347, 282)
        Me.Name = "WadTreeSelection"
        Me.Text = "Auswahl Lokalisation"
        Me.mnuTreeView.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents tvSelection As Controls1.TreeView
    Friend WithEvents hpHelp As HelpProvider
    Friend WithEvents mnuTreeView As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuExpandAll As ToolStripMenuItem
    Friend WithEvents mnuExpand As ToolStripMenuItem
    Friend WithEvents mnuCollapse As ToolStripMenuItem
End Class
