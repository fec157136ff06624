<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadBlockList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadBlockList))
        Me.cbActual = New Controls1.CheckBox()
        Me.pbPrint = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.tblBlock = New System.Windows.Forms.DataGridView()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbActual
        '
        Me.cbActual.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbActual.AutoSize = True
        Me.cbActual.Checked = True
        Me.cbActual.CheckState = System.Windows.Forms.CheckState.Checked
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
        Me.cbActual.Location = New System.Drawing.Point(97, 538)
        Me.cbActual.Mark = False
        Me.cbActual.Name = "cbActual"
        Me.cbActual.OldName = ""
        Me.cbActual.ReducedEditable = False
        Me.cbActual.ShowHelp = False
        Me.cbActual.Size = New System.Drawing.Size(136, 17)
        Me.cbActual.TabIndex = 10
        Me.cbActual.Text = "Nur aktuelle &Testreihen"
        Me.cbActual.TextOnlyEditable = False
        Me.cbActual.ToolTipText = ""
        Me.cbActual.UseVisualStyleBackColor = True
        '
        'pbPrint
        '
        Me.pbPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbPrint.AutoEllipsis = True
        Me.pbPrint.ButtonType = Controls1.PushButton.eButtonType.Normal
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
        Me.pbPrint.Location = New System.Drawing.Point(2, 535)
        Me.pbPrint.Mark = False
        Me.pbPrint.Name = "pbPrint"
        Me.pbPrint.Picture = Controls1.PushButton.ePicture.Normal
        Me.pbPrint.ReducedEditable = False
        Me.pbPrint.Report = Nothing
        Me.pbPrint.ShowHelp = False
        Me.pbPrint.Size = New System.Drawing.Size(83, 24)
        Me.pbPrint.TabIndex = 11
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
        Me.pbCancel.Location = New System.Drawing.Point(546, 535)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Normal
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 12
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
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Normal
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
        Me.pbSave.Location = New System.Drawing.Point(457, 535)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Normal
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 9
        Me.pbSave.Text = "Ok"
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
        Me.tblBlock.Location = New System.Drawing.Point(2, 3)
        Me.tblBlock.MultiSelect = False
        Me.tblBlock.Name = "tblBlock"
        Me.tblBlock.ReadOnly = True
        Me.tblBlock.RowHeadersVisible = False
        Me.tblBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlock.ShowCellToolTips = False
        Me.tblBlock.Size = New System.Drawing.Size(627, 527)
        Me.tblBlock.TabIndex = 13
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadBlockList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 562)
        Me.Controls.Add(Me.tblBlock)
        Me.Controls.Add(Me.cbActual)
        Me.Controls.Add(Me.pbPrint)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "WadBlockList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Testreihenliste"
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbActual As Controls1.CheckBox
    Friend WithEvents pbPrint As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents tblBlock As System.Windows.Forms.DataGridView
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
