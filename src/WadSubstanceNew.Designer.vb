<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadSubstanceNew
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadSubstanceNew))
        Me.dfInci = New Controls1.DataField()
        Me.lbInci = New Controls1.Label()
        Me.dfSearch = New Controls1.DataField()
        Me.lbSelect = New Controls1.Label()
        Me.pbSave = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'dfInci
        '
        Me.dfInci.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfInci.AutoTime = False
        Me.dfInci.BackColor = System.Drawing.SystemColors.Window
        Me.dfInci.Code = Nothing
        Me.dfInci.DataFieldType = Controls1.DataField.eFieldType.administrator
        Me.dfInci.Editable = False
        Me.dfInci.ErrorProvider = True
        Me.dfInci.FieldType = Controls1.DataField.eFieldType2.Number
        Me.dfInci.FitToGrid = False
        Me.dfInci.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfInci.FixLanguage = False
        Me.dfInci.Format = ""
        Me.dfInci.HelpKeyword = Nothing
        Me.dfInci.HelpNamespace = Nothing
        Me.dfInci.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfInci.HelpString = Nothing
        Me.dfInci.Location = New System.Drawing.Point(139, 44)
        Me.dfInci.Mark = False
        Me.dfInci.Mask = ""
        Me.dfInci.MaxLength = 50
        Me.dfInci.MaxValue = 0.0R
        Me.dfInci.MinValue = 0.0R
        Me.dfInci.Name = "dfInci"
        Me.dfInci.OldName = ""
        Me.dfInci.PrimaryKey = False
        Me.dfInci.PrimaryKeyIndex = 0
        Me.dfInci.ReadOnlyField = False
        Me.dfInci.ShowHelp = False
        Me.dfInci.Size = New System.Drawing.Size(287, 20)
        Me.dfInci.SubMask = ""
        Me.dfInci.TabIndex = 3
        Me.dfInci.ToolTipText = ""
        Me.dfInci.Valence = 0
        Me.dfInci.Value = ""
        '
        'lbInci
        '
        Me.lbInci.AutoEllipsis = True
        Me.lbInci.AutoSize = True
        Me.lbInci.Editable = False
        Me.lbInci.FitToGrid = False
        Me.lbInci.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInci.FixLanguage = False
        Me.lbInci.Glass = False
        Me.lbInci.Heading = False
        Me.lbInci.HelpKeyword = Nothing
        Me.lbInci.HelpNamespace = Nothing
        Me.lbInci.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInci.HelpString = Nothing
        Me.lbInci.Location = New System.Drawing.Point(12, 48)
        Me.lbInci.Mark = False
        Me.lbInci.Name = "lbInci"
        Me.lbInci.ShowHelp = False
        Me.lbInci.Size = New System.Drawing.Size(107, 13)
        Me.lbInci.TabIndex = 2
        Me.lbInci.Text = "INCI Name (Optional)"
        '
        'dfSearch
        '
        Me.dfSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSearch.AutoTime = False
        Me.dfSearch.BackColor = System.Drawing.SystemColors.Window
        Me.dfSearch.Code = Nothing
        Me.dfSearch.DataFieldType = Controls1.DataField.eFieldType.administrator
        Me.dfSearch.Editable = False
        Me.dfSearch.ErrorProvider = True
        Me.dfSearch.FieldType = Controls1.DataField.eFieldType2.Number
        Me.dfSearch.FitToGrid = False
        Me.dfSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSearch.FixLanguage = False
        Me.dfSearch.Format = ""
        Me.dfSearch.HelpKeyword = Nothing
        Me.dfSearch.HelpNamespace = Nothing
        Me.dfSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSearch.HelpString = Nothing
        Me.dfSearch.Location = New System.Drawing.Point(139, 14)
        Me.dfSearch.Mark = False
        Me.dfSearch.Mask = ""
        Me.dfSearch.MaxLength = 80
        Me.dfSearch.MaxValue = 0.0R
        Me.dfSearch.MinValue = 0.0R
        Me.dfSearch.Name = "dfSearch"
        Me.dfSearch.OldName = ""
        Me.dfSearch.PrimaryKey = False
        Me.dfSearch.PrimaryKeyIndex = 0
        Me.dfSearch.ReadOnlyField = False
        Me.dfSearch.ShowHelp = False
        Me.dfSearch.Size = New System.Drawing.Size(287, 20)
        Me.dfSearch.SubMask = ""
        Me.dfSearch.TabIndex = 1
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
        Me.lbSelect.Location = New System.Drawing.Point(12, 18)
        Me.lbSelect.Mark = False
        Me.lbSelect.Name = "lbSelect"
        Me.lbSelect.ShowHelp = False
        Me.lbSelect.Size = New System.Drawing.Size(107, 13)
        Me.lbSelect.TabIndex = 0
        Me.lbSelect.Text = "(Test) Substanzname"
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.none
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
        Me.pbSave.Location = New System.Drawing.Point(12, 81)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(83, 24)
        Me.pbSave.TabIndex = 4
        Me.pbSave.Text = "&Ok"
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = 0
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.none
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
        Me.pbCancel.Location = New System.Drawing.Point(343, 81)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(83, 24)
        Me.pbCancel.TabIndex = 5
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadSubstanceNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 118)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.dfInci)
        Me.Controls.Add(Me.lbInci)
        Me.Controls.Add(Me.dfSearch)
        Me.Controls.Add(Me.lbSelect)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 156)
        Me.Name = "WadSubstanceNew"
        Me.Text = "Neue Substanz"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dfInci As Controls1.DataField
    Friend WithEvents lbInci As Controls1.Label
    Friend WithEvents dfSearch As Controls1.DataField
    Friend WithEvents lbSelect As Controls1.Label
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
