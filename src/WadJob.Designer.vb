<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadJob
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadJob))
        Me.lbSearch = New Controls1.Label
        Me.pbSave = New Controls1.PushButton
        Me.pbCancel = New Controls1.PushButton
        Me.pbSearch = New Controls1.PushButton
        Me.dfSearch = New Controls1.DataField
        Me.scMain = New System.Windows.Forms.SplitContainer
        Me.tblJob1 = New System.Windows.Forms.DataGridView
        Me.tblJob2 = New System.Windows.Forms.DataGridView
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        CType(Me.tblJob1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblJob2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbSearch
        '
        Me.lbSearch.AutoEllipsis = True
        Me.lbSearch.AutoSize = True
        Me.lbSearch.Editable = False
        Me.lbSearch.FitToGrid = False
        Me.lbSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSearch.FixLanguage = False
        Me.lbSearch.Glass = False
        Me.lbSearch.Heading = False
        Me.lbSearch.HelpKeyword = Nothing
        Me.lbSearch.HelpNamespace = Nothing
        Me.lbSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSearch.HelpString = Nothing
        Me.lbSearch.Location = New System.Drawing.Point(4, 15)
        Me.lbSearch.Mark = False
        Me.lbSearch.Name = "lbSearch"
        Me.lbSearch.ReducedEditable = False
        Me.lbSearch.ShowHelp = False
        Me.lbSearch.Size = New System.Drawing.Size(108, 13)
        Me.lbSearch.TabIndex = 1
        Me.lbSearch.Text = "Suchbegriff eingeben"
        Me.lbSearch.TextOnlyEditable = False
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = CType(0, Controls1.PushButton.eButtonType)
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
        Me.pbSave.Location = New System.Drawing.Point(7, 533)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = CType(0, Controls1.PushButton.ePicture)
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 2
        Me.pbSave.Text = "&Ok"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = Controls1.PushButton.eValence.UP
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = CType(0, Controls1.PushButton.eButtonType)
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
        Me.pbCancel.Location = New System.Drawing.Point(392, 533)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = CType(0, Controls1.PushButton.ePicture)
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 3
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = Controls1.PushButton.eValence.UP
        '
        'pbSearch
        '
        Me.pbSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSearch.AutoEllipsis = True
        Me.pbSearch.ButtonType = CType(0, Controls1.PushButton.eButtonType)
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
        Me.pbSearch.Location = New System.Drawing.Point(392, 9)
        Me.pbSearch.Mark = False
        Me.pbSearch.Name = "pbSearch"
        Me.pbSearch.Picture = CType(0, Controls1.PushButton.ePicture)
        Me.pbSearch.ReducedEditable = False
        Me.pbSearch.Report = Nothing
        Me.pbSearch.ShowHelp = False
        Me.pbSearch.Size = New System.Drawing.Size(83, 24)
        Me.pbSearch.TabIndex = 4
        Me.pbSearch.Text = "&Filtern"
        Me.pbSearch.TextOnlyEditable = False
        Me.pbSearch.ToolTipText = ""
        Me.pbSearch.TransparentColor = "#D4D0C8"
        Me.pbSearch.UserdefindPicture = Nothing
        Me.pbSearch.UseVisualStyleBackColor = True
        Me.pbSearch.Valence = Controls1.PushButton.eValence.UP
        '
        'dfSearch
        '
        Me.dfSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSearch.AutoTime = False
        Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
        Me.dfSearch.Code = Nothing
        Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.STRING
        Me.dfSearch.Editable = False
        Me.dfSearch.ErrorProvider = True
        Me.dfSearch.FieldType = Controls1.DataField.eFieldType2.ALLESLOWER
        Me.dfSearch.FitToGrid = False
        Me.dfSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSearch.FixLanguage = False
        Me.dfSearch.Format = ""
        Me.dfSearch.HelpKeyword = Nothing
        Me.dfSearch.HelpNamespace = Nothing
        Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSearch.HelpString = Nothing
        Me.dfSearch.Location = New System.Drawing.Point(118, 12)
        Me.dfSearch.Mark = False
        Me.dfSearch.Mask = ""
        Me.dfSearch.MaxValue = CType(0, Double)
        Me.dfSearch.MinValue = CType(0, Double)
        Me.dfSearch.Name = "dfSearch"
        Me.dfSearch.OldName = ""
        Me.dfSearch.PrimaryKey = False
        Me.dfSearch.PrimaryKeyIndex = 0
        Me.dfSearch.ReadOnlyField = False
        Me.dfSearch.ReducedEditable = False
        Me.dfSearch.ShowHelp = False
        Me.dfSearch.Size = New System.Drawing.Size(268, 20)
        Me.dfSearch.SubMask = ""
        Me.dfSearch.TabIndex = 31
        Me.dfSearch.TextOnlyEditable = False
        Me.dfSearch.ToolTipText = ""
        Me.dfSearch.Valence = Controls1.DataField.eValence.NOCHANGE
        Me.dfSearch.Value = ""
        '
        'scMain
        '
        Me.scMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scMain.Location = New System.Drawing.Point(-2, 38)
        Me.scMain.Name = "scMain"
        Me.scMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.tblJob1)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.tblJob2)
        Me.scMain.Size = New System.Drawing.Size(483, 489)
        Me.scMain.SplitterDistance = 244
        Me.scMain.TabIndex = 32
        '
        'tblJob1
        '
        Me.tblJob1.AllowUserToAddRows = False
        Me.tblJob1.AllowUserToDeleteRows = False
        Me.tblJob1.AllowUserToResizeColumns = False
        Me.tblJob1.AllowUserToResizeRows = False
        Me.tblJob1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblJob1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblJob1.Location = New System.Drawing.Point(9, 0)
        Me.tblJob1.MultiSelect = False
        Me.tblJob1.Name = "tblJob1"
        Me.tblJob1.ReadOnly = True
        Me.tblJob1.RowHeadersVisible = False
        Me.tblJob1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblJob1.ShowCellToolTips = False
        Me.tblJob1.Size = New System.Drawing.Size(468, 244)
        Me.tblJob1.TabIndex = 5
        '
        'tblJob2
        '
        Me.tblJob2.AllowUserToAddRows = False
        Me.tblJob2.AllowUserToDeleteRows = False
        Me.tblJob2.AllowUserToResizeColumns = False
        Me.tblJob2.AllowUserToResizeRows = False
        Me.tblJob2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblJob2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblJob2.Location = New System.Drawing.Point(9, 0)
        Me.tblJob2.MultiSelect = False
        Me.tblJob2.Name = "tblJob2"
        Me.tblJob2.ReadOnly = True
        Me.tblJob2.RowHeadersVisible = False
        Me.tblJob2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblJob2.ShowCellToolTips = False
        Me.tblJob2.Size = New System.Drawing.Size(468, 241)
        Me.tblJob2.TabIndex = 6
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadJob
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 562)
        Me.Controls.Add(Me.scMain)
        Me.Controls.Add(Me.dfSearch)
        Me.Controls.Add(Me.pbSearch)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.lbSearch)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "WadJob"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Berufssuche"
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.ResumeLayout(False)
        CType(Me.tblJob1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblJob2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbSearch As Controls1.Label
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSearch As Controls1.PushButton
    Friend WithEvents dfSearch As Controls1.DataField
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tblJob1 As System.Windows.Forms.DataGridView
    Friend WithEvents tblJob2 As System.Windows.Forms.DataGridView
    Friend WithEvents hpHelp As HelpProvider
End Class
