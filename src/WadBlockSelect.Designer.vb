<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadBlockSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadBlockSelect))
        Me.tblBlock = New System.Windows.Forms.DataGridView()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tblBlock
        '
        Me.tblBlock.AllowUserToAddRows = False
        Me.tblBlock.AllowUserToDeleteRows = False
        Me.tblBlock.AllowUserToResizeColumns = False
        Me.tblBlock.AllowUserToResizeRows = False
        Me.tblBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tblBlock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblBlock.Location = New System.Drawing.Point(4, 3)
        Me.tblBlock.MultiSelect = False
        Me.tblBlock.Name = "tblBlock"
        Me.tblBlock.ReadOnly = True
        Me.tblBlock.RowHeadersVisible = False
        Me.tblBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlock.ShowCellToolTips = False
        Me.tblBlock.Size = New System.Drawing.Size(327, 527)
        Me.tblBlock.TabIndex = 16
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbCancel.Code = Nothing
        Me.pbCancel.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.pbCancel.Location = New System.Drawing.Point(248, 535)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.None
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 15
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValnce.Standard
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbSave.Code = Nothing
        Me.pbSave.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.pbSave.Location = New System.Drawing.Point(4, 535)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.None
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 14
        Me.pbSave.Text = "&Ok"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = Controls1.PushButton.eValnce.Standard
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadBlockSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 562)
        Me.Controls.Add(Me.tblBlock)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(300, 200)
        Me.Name = "WadBlockSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auswahl freie Testreihen"
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tblBlock As DataGridView
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents hpHelp As HelpProvider
End Class
