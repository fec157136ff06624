<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadTattoo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.frTattoo = New Controls1.Frame()
        Me.rbTattooUnkown = New Controls1.RadioButton()
        Me.lbTCommentar = New Controls1.Label()
        Me.coTattooT2 = New Controls1.ComboBox()
        Me.lbT2 = New Controls1.Label()
        Me.lbT1 = New Controls1.Label()
        Me.rbTattooNo = New Controls1.RadioButton()
        Me.rbTattooYes = New Controls1.RadioButton()
        Me.frTattoo.SuspendLayout()
        Me.SuspendLayout()
        '
        'frTattoo
        '
        Me.frTattoo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frTattoo.Controls.Add(Me.rbTattooUnkown)
        Me.frTattoo.Controls.Add(Me.lbTCommentar)
        Me.frTattoo.Controls.Add(Me.coTattooT2)
        Me.frTattoo.Controls.Add(Me.lbT2)
        Me.frTattoo.Controls.Add(Me.lbT1)
        Me.frTattoo.Controls.Add(Me.rbTattooNo)
        Me.frTattoo.Controls.Add(Me.rbTattooYes)
        Me.frTattoo.Editable = False
        Me.frTattoo.FitToGrid = False
        Me.frTattoo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTattoo.FixLanguage = False
        Me.frTattoo.Glass = False
        Me.frTattoo.Location = New System.Drawing.Point(4, 6)
        Me.frTattoo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTattoo.Mark = False
        Me.frTattoo.Name = "frTattoo"
        Me.frTattoo.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTattoo.ReducedEditable = False
        Me.frTattoo.Root = False
        Me.frTattoo.Size = New System.Drawing.Size(868, 450)
        Me.frTattoo.TabIndex = 0
        Me.frTattoo.TabStop = False
        Me.frTattoo.Text = "Tattoo"
        Me.frTattoo.TextOnlyEditable = False
        Me.frTattoo.TranslateDeleteQuestion = ""
        '
        'rbTattooUnkown
        '
        Me.rbTattooUnkown.AutoSize = True
        Me.rbTattooUnkown.Checked = True
        Me.rbTattooUnkown.Code = Nothing
        Me.rbTattooUnkown.Editable = False
        Me.rbTattooUnkown.FitToGrid = False
        Me.rbTattooUnkown.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbTattooUnkown.FixLanguage = False
        Me.rbTattooUnkown.Glass = False
        Me.rbTattooUnkown.GroupName = Nothing
        Me.rbTattooUnkown.HelpKeyword = Nothing
        Me.rbTattooUnkown.HelpNamespace = Nothing
        Me.rbTattooUnkown.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbTattooUnkown.HelpString = Nothing
        Me.rbTattooUnkown.Location = New System.Drawing.Point(566, 36)
        Me.rbTattooUnkown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbTattooUnkown.Mark = False
        Me.rbTattooUnkown.Name = "rbTattooUnkown"
        Me.rbTattooUnkown.OldName = ""
        Me.rbTattooUnkown.ReducedEditable = False
        Me.rbTattooUnkown.ShowHelp = False
        Me.rbTattooUnkown.Size = New System.Drawing.Size(83, 19)
        Me.rbTattooUnkown.TabIndex = 1
        Me.rbTattooUnkown.TabStop = True
        Me.rbTattooUnkown.Text = "Unbekannt"
        Me.rbTattooUnkown.TextOnlyEditable = False
        Me.rbTattooUnkown.ToolTipText = ""
        Me.rbTattooUnkown.UseVisualStyleBackColor = True
        Me.rbTattooUnkown.Valence = 0
        '
        'lbTCommentar
        '
        Me.lbTCommentar.AutoEllipsis = True
        Me.lbTCommentar.Editable = False
        Me.lbTCommentar.FitToGrid = False
        Me.lbTCommentar.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTCommentar.FixLanguage = False
        Me.lbTCommentar.Glass = False
        Me.lbTCommentar.Heading = False
        Me.lbTCommentar.HelpKeyword = Nothing
        Me.lbTCommentar.HelpNamespace = Nothing
        Me.lbTCommentar.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTCommentar.HelpString = Nothing
        Me.lbTCommentar.Location = New System.Drawing.Point(20, 102)
        Me.lbTCommentar.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTCommentar.Mark = False
        Me.lbTCommentar.Name = "lbTCommentar"
        Me.lbTCommentar.ReducedEditable = False
        Me.lbTCommentar.ShowHelp = False
        Me.lbTCommentar.Size = New System.Drawing.Size(830, 18)
        Me.lbTCommentar.TabIndex = 6
        Me.lbTCommentar.Text = "* Anmerkung: Ekzem, lichenoide Reaktion, Granulom, Hyperkeratose; nicht gemeint: " & _
            "Infektion, Problem bei der primären Wundheilung"
        Me.lbTCommentar.TextOnlyEditable = False
        '
        'coTattooT2
        '
        Me.coTattooT2.AutoCompleteInList = True
        Me.coTattooT2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTattooT2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTattooT2.BackColor = System.Drawing.SystemColors.Window
        Me.coTattooT2.Code = Nothing
        Me.coTattooT2.DropDownListAlternativeDrawMode = False
        Me.coTattooT2.Editable = False
        Me.coTattooT2.FitToGrid = False
        Me.coTattooT2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTattooT2.FixLanguage = False
        Me.coTattooT2.FormattingEnabled = True
        Me.coTattooT2.HelpKeyword = Nothing
        Me.coTattooT2.HelpNamespace = Nothing
        Me.coTattooT2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTattooT2.HelpString = Nothing
        Me.coTattooT2.LanguageBox = False
        Me.coTattooT2.Location = New System.Drawing.Point(566, 67)
        Me.coTattooT2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTattooT2.Mark = False
        Me.coTattooT2.Name = "coTattooT2"
        Me.coTattooT2.NoTextSearchPatch = False
        Me.coTattooT2.OldName = ""
        Me.coTattooT2.PrimaryKey = False
        Me.coTattooT2.PrimaryKeyIndex = 0
        Me.coTattooT2.PrimayKeyList = False
        Me.coTattooT2.PrimayKeyListEmptyEntry = False
        Me.coTattooT2.ReadOnly = False
        Me.coTattooT2.ReducedEditable = False
        Me.coTattooT2.ShowHelp = False
        Me.coTattooT2.Size = New System.Drawing.Size(102, 23)
        Me.coTattooT2.SqlStatement = Nothing
        Me.coTattooT2.TabIndex = 5
        Me.coTattooT2.TextOnlyEditable = False
        Me.coTattooT2.ToolTipText = ""
        '
        'lbT2
        '
        Me.lbT2.AutoEllipsis = True
        Me.lbT2.Editable = False
        Me.lbT2.FitToGrid = False
        Me.lbT2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbT2.FixLanguage = False
        Me.lbT2.Glass = False
        Me.lbT2.Heading = False
        Me.lbT2.HelpKeyword = Nothing
        Me.lbT2.HelpNamespace = Nothing
        Me.lbT2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbT2.HelpString = Nothing
        Me.lbT2.Location = New System.Drawing.Point(20, 70)
        Me.lbT2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbT2.Mark = False
        Me.lbT2.Name = "lbT2"
        Me.lbT2.ReducedEditable = False
        Me.lbT2.ShowHelp = False
        Me.lbT2.Size = New System.Drawing.Size(523, 18)
        Me.lbT2.TabIndex = 4
        Me.lbT2.Text = "T2. Wenn ja, bemerkten Sie ungewöhnliche Hautreaktionen im Tattoo (auch verzögert" & _
            ")? *"
        Me.lbT2.TextOnlyEditable = False
        '
        'lbT1
        '
        Me.lbT1.AutoEllipsis = True
        Me.lbT1.Editable = False
        Me.lbT1.FitToGrid = False
        Me.lbT1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbT1.FixLanguage = False
        Me.lbT1.Glass = False
        Me.lbT1.Heading = False
        Me.lbT1.HelpKeyword = Nothing
        Me.lbT1.HelpNamespace = Nothing
        Me.lbT1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbT1.HelpString = Nothing
        Me.lbT1.Location = New System.Drawing.Point(20, 36)
        Me.lbT1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbT1.Mark = False
        Me.lbT1.Name = "lbT1"
        Me.lbT1.ReducedEditable = False
        Me.lbT1.ShowHelp = False
        Me.lbT1.Size = New System.Drawing.Size(523, 20)
        Me.lbT1.TabIndex = 0
        Me.lbT1.Text = "T1. Haben/hatten Sie eine Tätowierung bzw. Permanent Make-up (KEIN Henna Tattoo)" & _
            "?"
        Me.lbT1.TextOnlyEditable = False
        '
        'rbTattooNo
        '
        Me.rbTattooNo.AutoSize = True
        Me.rbTattooNo.Code = Nothing
        Me.rbTattooNo.Editable = False
        Me.rbTattooNo.FitToGrid = False
        Me.rbTattooNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbTattooNo.FixLanguage = False
        Me.rbTattooNo.Glass = False
        Me.rbTattooNo.GroupName = Nothing
        Me.rbTattooNo.HelpKeyword = Nothing
        Me.rbTattooNo.HelpNamespace = Nothing
        Me.rbTattooNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbTattooNo.HelpString = Nothing
        Me.rbTattooNo.Location = New System.Drawing.Point(687, 36)
        Me.rbTattooNo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbTattooNo.Mark = False
        Me.rbTattooNo.Name = "rbTattooNo"
        Me.rbTattooNo.OldName = ""
        Me.rbTattooNo.ReducedEditable = False
        Me.rbTattooNo.ShowHelp = False
        Me.rbTattooNo.Size = New System.Drawing.Size(50, 19)
        Me.rbTattooNo.TabIndex = 2
        Me.rbTattooNo.Text = "Nein"
        Me.rbTattooNo.TextOnlyEditable = False
        Me.rbTattooNo.ToolTipText = ""
        Me.rbTattooNo.UseVisualStyleBackColor = True
        Me.rbTattooNo.Valence = 0
        '
        'rbTattooYes
        '
        Me.rbTattooYes.AutoSize = True
        Me.rbTattooYes.Code = Nothing
        Me.rbTattooYes.Editable = False
        Me.rbTattooYes.FitToGrid = False
        Me.rbTattooYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbTattooYes.FixLanguage = False
        Me.rbTattooYes.Glass = False
        Me.rbTattooYes.GroupName = Nothing
        Me.rbTattooYes.HelpKeyword = Nothing
        Me.rbTattooYes.HelpNamespace = Nothing
        Me.rbTattooYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbTattooYes.HelpString = Nothing
        Me.rbTattooYes.Location = New System.Drawing.Point(775, 36)
        Me.rbTattooYes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbTattooYes.Mark = False
        Me.rbTattooYes.Name = "rbTattooYes"
        Me.rbTattooYes.OldName = ""
        Me.rbTattooYes.ReducedEditable = False
        Me.rbTattooYes.ShowHelp = False
        Me.rbTattooYes.Size = New System.Drawing.Size(35, 19)
        Me.rbTattooYes.TabIndex = 3
        Me.rbTattooYes.Text = "Ja"
        Me.rbTattooYes.TextOnlyEditable = False
        Me.rbTattooYes.ToolTipText = ""
        Me.rbTattooYes.UseVisualStyleBackColor = True
        Me.rbTattooYes.Valence = 0
        '
        'WadTattoo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.frTattoo)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadTattoo"
        Me.Size = New System.Drawing.Size(875, 462)
        Me.frTattoo.ResumeLayout(False)
        Me.frTattoo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frTattoo As Controls1.Frame
    Friend WithEvents lbTCommentar As Controls1.Label
    Friend WithEvents coTattooT2 As Controls1.ComboBox
    Friend WithEvents lbT2 As Controls1.Label
    Friend WithEvents lbT1 As Controls1.Label
    Friend WithEvents rbTattooNo As Controls1.RadioButton
    Friend WithEvents rbTattooYes As Controls1.RadioButton
    Friend WithEvents rbTattooUnkown As Controls1.RadioButton

End Class
