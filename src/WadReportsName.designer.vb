<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadReportsName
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadReportsName))
        Me.frName = New Controls1.Frame
        Me.cbDate = New Controls1.CheckBox
        Me.dfName = New Controls1.DataField
        Me.lbName = New Controls1.Label
        Me.pbCancel = New Controls1.PushButton
        Me.pbSave = New Controls1.PushButton
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.frName.SuspendLayout()
        Me.SuspendLayout()
        '
        'frName
        '
        Me.frName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frName.Controls.Add(Me.cbDate)
        Me.frName.Controls.Add(Me.dfName)
        Me.frName.Controls.Add(Me.lbName)
        Me.frName.Editable = False
        Me.frName.FitToGrid = False
        Me.frName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frName.FixLanguage = False
        Me.frName.Glass = False
        Me.frName.Location = New System.Drawing.Point(14, 14)
        Me.frName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frName.Mark = False
        Me.frName.Name = "frName"
        Me.frName.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frName.ReducedEditable = False
        Me.frName.Root = False
        Me.frName.Size = New System.Drawing.Size(505, 103)
        Me.frName.TabIndex = 1
        Me.frName.TabStop = False
        Me.frName.TextOnlyEditable = False
        Me.frName.TranslateDeleteQuestion = ""
        '
        'cbDate
        '
        Me.cbDate.AutoSize = True
        Me.cbDate.Checked = True
        Me.cbDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbDate.Code = Nothing
        Me.cbDate.Editable = False
        Me.cbDate.FitToGrid = False
        Me.cbDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDate.FixLanguage = False
        Me.cbDate.Glass = False
        Me.cbDate.HelpKeyword = Nothing
        Me.cbDate.HelpNamespace = Nothing
        Me.cbDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDate.HelpString = Nothing
        Me.cbDate.Location = New System.Drawing.Point(19, 76)
        Me.cbDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDate.Mark = False
        Me.cbDate.Name = "cbDate"
        Me.cbDate.OldName = ""
        Me.cbDate.ReducedEditable = False
        Me.cbDate.ShowHelp = False
        Me.cbDate.Size = New System.Drawing.Size(145, 19)
        Me.cbDate.TabIndex = 6
        Me.cbDate.Text = "Zeitraum übernehmen"
        Me.cbDate.TextOnlyEditable = False
        Me.cbDate.ToolTipText = ""
        Me.cbDate.UseVisualStyleBackColor = True
        '
        'dfName
        '
        Me.dfName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfName.AutoTime = False
        Me.dfName.BackColor = System.Drawing.SystemColors.Window
        Me.dfName.Code = Nothing
        Me.dfName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfName.DataFieldType = Controls1.DataField.eFieldType.Null
        Me.dfName.Editable = False
        Me.dfName.ErrorProvider = True
        Me.dfName.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfName.FitToGrid = False
        Me.dfName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfName.FixLanguage = False
        Me.dfName.Format = ""
        Me.dfName.HelpKeyword = Nothing
        Me.dfName.HelpNamespace = Nothing
        Me.dfName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfName.HelpString = Nothing
        Me.dfName.Location = New System.Drawing.Point(19, 46)
        Me.dfName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfName.Mark = False
        Me.dfName.Mask = ""
        Me.dfName.MaxLength = 250
        Me.dfName.MaxValue = 0
        Me.dfName.MinValue = 0
        Me.dfName.Name = "dfName"
        Me.dfName.OldName = ""
        Me.dfName.PrimaryKey = False
        Me.dfName.PrimaryKeyIndex = 0
        Me.dfName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfName.ReadOnlyField = False
        Me.dfName.ReducedEditable = False
        Me.dfName.ShowHelp = False
        Me.dfName.Size = New System.Drawing.Size(479, 23)
        Me.dfName.SubMask = ""
        Me.dfName.TabIndex = 1
        Me.dfName.TextOnlyEditable = False
        Me.dfName.ToolTipText = ""
        Me.dfName.Valence = 0
        Me.dfName.Value = ""
        '
        'lbName
        '
        Me.lbName.Editable = False
        Me.lbName.FitToGrid = False
        Me.lbName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbName.FixLanguage = False
        Me.lbName.Glass = False
        Me.lbName.Heading = False
        Me.lbName.HelpKeyword = Nothing
        Me.lbName.HelpNamespace = Nothing
        Me.lbName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbName.HelpString = Nothing
        Me.lbName.Location = New System.Drawing.Point(15, 22)
        Me.lbName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbName.Mark = False
        Me.lbName.Name = "lbName"
        Me.lbName.ReducedEditable = False
        Me.lbName.ShowHelp = False
        Me.lbName.Size = New System.Drawing.Size(358, 21)
        Me.lbName.TabIndex = 0
        Me.lbName.Text = "Geben Sie einen Namen für den zu speichenden Bericht ein:"
        Me.lbName.TextOnlyEditable = False
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Undefined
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
        Me.pbCancel.Location = New System.Drawing.Point(422, 126)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Undefined
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 10
        Me.pbCancel.Text = "&Abbrechen"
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
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Undefined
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
        Me.pbSave.Location = New System.Drawing.Point(14, 126)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Undefined
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(97, 28)
        Me.pbSave.TabIndex = 9
        Me.pbSave.Text = "&Ok"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = 0
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadReportsName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 167)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.frName)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadReportsName"
        Me.Text = "Berichte"
        Me.frName.ResumeLayout(False)
        Me.frName.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frName As Controls1.Frame
    Friend WithEvents dfName As Controls1.DataField
    Friend WithEvents lbName As Controls1.Label
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents cbDate As Controls1.CheckBox
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
