<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadAnamnese2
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
        Me.frAnamnese2 = New Controls1.Frame()
        Me.dfK2 = New Controls1.DataField()
        Me.dfK1 = New Controls1.DataField()
        Me.lbK2 = New Controls1.Label()
        Me.lbK1 = New Controls1.Label()
        Me.lbI1 = New Controls1.Label()
        Me.lbI2 = New Controls1.Label()
        Me.lbI3 = New Controls1.Label()
        Me.paI1 = New System.Windows.Forms.Panel()
        Me.rbI1Unkown = New Controls1.RadioButton()
        Me.rbI1No = New Controls1.RadioButton()
        Me.rbI1Yes = New Controls1.RadioButton()
        Me.paI3 = New System.Windows.Forms.Panel()
        Me.rbI3Unkown = New Controls1.RadioButton()
        Me.rbI3No = New Controls1.RadioButton()
        Me.rbI3Yes = New Controls1.RadioButton()
        Me.coI2 = New Controls1.ComboBox()
        Me.Label1 = New Controls1.Label()
        Me.Frame1 = New Controls1.Frame()
        Me.df2A = New Controls1.DataField()
        Me.frAnamnese2.SuspendLayout()
        Me.paI1.SuspendLayout()
        Me.paI3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'frAnamnese2
        '
        Me.frAnamnese2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAnamnese2.Controls.Add(Me.dfK2)
        Me.frAnamnese2.Controls.Add(Me.dfK1)
        Me.frAnamnese2.Controls.Add(Me.lbK2)
        Me.frAnamnese2.Controls.Add(Me.lbK1)
        Me.frAnamnese2.Editable = False
        Me.frAnamnese2.FitToGrid = False
        Me.frAnamnese2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAnamnese2.FixLanguage = False
        Me.frAnamnese2.Glass = False
        Me.frAnamnese2.Location = New System.Drawing.Point(4, 3)
        Me.frAnamnese2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnamnese2.Mark = False
        Me.frAnamnese2.Name = "frAnamnese2"
        Me.frAnamnese2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frAnamnese2.ReducedEditable = False
        Me.frAnamnese2.Root = False
        Me.frAnamnese2.Size = New System.Drawing.Size(868, 78)
        Me.frAnamnese2.TabIndex = 0
        Me.frAnamnese2.TabStop = False
        Me.frAnamnese2.TextOnlyEditable = False
        Me.frAnamnese2.TranslateDeleteQuestion = ""
        '
        'dfK2
        '
        Me.dfK2.AutoTime = False
        Me.dfK2.BackColor = System.Drawing.SystemColors.Window
        Me.dfK2.Code = Nothing
        Me.dfK2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfK2.DataFieldType = Controls1.DataField.eFieldType.Number
        Me.dfK2.Editable = False
        Me.dfK2.ErrorProvider = True
        Me.dfK2.FieldType = Controls1.DataField.eFieldType2.Number
        Me.dfK2.FitToGrid = False
        Me.dfK2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfK2.FixLanguage = False
        Me.dfK2.Format = ""
        Me.dfK2.HelpKeyword = Nothing
        Me.dfK2.HelpNamespace = Nothing
        Me.dfK2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfK2.HelpString = Nothing
        Me.dfK2.Location = New System.Drawing.Point(476, 29)
        Me.dfK2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfK2.Mark = False
        Me.dfK2.Mask = ""
        Me.dfK2.MaxLength = 3
        Me.dfK2.MaxValue = 401R
        Me.dfK2.MinValue = 0R
        Me.dfK2.Name = "dfK2"
        Me.dfK2.OldName = ""
        Me.dfK2.PrimaryKey = False
        Me.dfK2.PrimaryKeyIndex = 0
        Me.dfK2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfK2.ReadOnlyField = False
        Me.dfK2.ReducedEditable = False
        Me.dfK2.ShowHelp = False
        Me.dfK2.Size = New System.Drawing.Size(68, 23)
        Me.dfK2.SubMask = ""
        Me.dfK2.TabIndex = 3
        Me.dfK2.Text = "0"
        Me.dfK2.TextOnlyEditable = False
        Me.dfK2.ToolTipText = ""
        Me.dfK2.Valence = 0
        Me.dfK2.Value = "0"
        '
        'dfK1
        '
        Me.dfK1.AutoTime = False
        Me.dfK1.BackColor = System.Drawing.SystemColors.Window
        Me.dfK1.Code = Nothing
        Me.dfK1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfK1.DataFieldType = Controls1.DataField.eFieldType.Number
        Me.dfK1.Editable = False
        Me.dfK1.ErrorProvider = True
        Me.dfK1.FieldType = Controls1.DataField.eFieldType2.Number
        Me.dfK1.FitToGrid = False
        Me.dfK1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfK1.FixLanguage = False
        Me.dfK1.Format = ""
        Me.dfK1.HelpKeyword = Nothing
        Me.dfK1.HelpNamespace = Nothing
        Me.dfK1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfK1.HelpString = Nothing
        Me.dfK1.Location = New System.Drawing.Point(183, 29)
        Me.dfK1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfK1.Mark = False
        Me.dfK1.Mask = ""
        Me.dfK1.MaxLength = 3
        Me.dfK1.MaxValue = 251R
        Me.dfK1.MinValue = 0R
        Me.dfK1.Name = "dfK1"
        Me.dfK1.OldName = ""
        Me.dfK1.PrimaryKey = False
        Me.dfK1.PrimaryKeyIndex = 0
        Me.dfK1.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfK1.ReadOnlyField = False
        Me.dfK1.ReducedEditable = False
        Me.dfK1.ShowHelp = False
        Me.dfK1.Size = New System.Drawing.Size(68, 23)
        Me.dfK1.SubMask = ""
        Me.dfK1.TabIndex = 1
        Me.dfK1.Text = "0"
        Me.dfK1.TextOnlyEditable = False
        Me.dfK1.ToolTipText = ""
        Me.dfK1.Valence = 0
        Me.dfK1.Value = "0"
        '
        'lbK2
        '
        Me.lbK2.AutoEllipsis = True
        Me.lbK2.Editable = False
        Me.lbK2.FitToGrid = False
        Me.lbK2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbK2.FixLanguage = False
        Me.lbK2.Glass = False
        Me.lbK2.Heading = False
        Me.lbK2.HelpKeyword = Nothing
        Me.lbK2.HelpNamespace = Nothing
        Me.lbK2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbK2.HelpString = Nothing
        Me.lbK2.Location = New System.Drawing.Point(313, 31)
        Me.lbK2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbK2.Mark = False
        Me.lbK2.Name = "lbK2"
        Me.lbK2.ReducedEditable = False
        Me.lbK2.ShowHelp = False
        Me.lbK2.Size = New System.Drawing.Size(145, 18)
        Me.lbK2.TabIndex = 2
        Me.lbK2.Text = "K2. Körpergewicht (kg)"
        Me.lbK2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbK2.TextOnlyEditable = False
        '
        'lbK1
        '
        Me.lbK1.AutoEllipsis = True
        Me.lbK1.Editable = False
        Me.lbK1.FitToGrid = False
        Me.lbK1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbK1.FixLanguage = False
        Me.lbK1.Glass = False
        Me.lbK1.Heading = False
        Me.lbK1.HelpKeyword = Nothing
        Me.lbK1.HelpNamespace = Nothing
        Me.lbK1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbK1.HelpString = Nothing
        Me.lbK1.Location = New System.Drawing.Point(20, 31)
        Me.lbK1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbK1.Mark = False
        Me.lbK1.Name = "lbK1"
        Me.lbK1.ReducedEditable = False
        Me.lbK1.ShowHelp = False
        Me.lbK1.Size = New System.Drawing.Size(145, 18)
        Me.lbK1.TabIndex = 0
        Me.lbK1.Text = "K1. Körpergröße (cm)"
        Me.lbK1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbK1.TextOnlyEditable = False
        '
        'lbI1
        '
        Me.lbI1.AutoEllipsis = True
        Me.lbI1.Editable = False
        Me.lbI1.FitToGrid = False
        Me.lbI1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbI1.FixLanguage = False
        Me.lbI1.Glass = False
        Me.lbI1.Heading = False
        Me.lbI1.HelpKeyword = Nothing
        Me.lbI1.HelpNamespace = Nothing
        Me.lbI1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbI1.HelpString = Nothing
        Me.lbI1.Location = New System.Drawing.Point(40, 32)
        Me.lbI1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbI1.Mark = False
        Me.lbI1.Name = "lbI1"
        Me.lbI1.ReducedEditable = False
        Me.lbI1.ShowHelp = False
        Me.lbI1.Size = New System.Drawing.Size(489, 18)
        Me.lbI1.TabIndex = 0
        Me.lbI1.Text = "I1. Epikutantestung unter systemischer Immunmodulation seit mindestens 7 Tagen?"
        Me.lbI1.TextOnlyEditable = False
        '
        'lbI2
        '
        Me.lbI2.AutoEllipsis = True
        Me.lbI2.Editable = False
        Me.lbI2.FitToGrid = False
        Me.lbI2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbI2.FixLanguage = False
        Me.lbI2.Glass = False
        Me.lbI2.Heading = False
        Me.lbI2.HelpKeyword = Nothing
        Me.lbI2.HelpNamespace = Nothing
        Me.lbI2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbI2.HelpString = Nothing
        Me.lbI2.Location = New System.Drawing.Point(285, 72)
        Me.lbI2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbI2.Mark = False
        Me.lbI2.Name = "lbI2"
        Me.lbI2.ReducedEditable = False
        Me.lbI2.ShowHelp = False
        Me.lbI2.Size = New System.Drawing.Size(244, 18)
        Me.lbI2.TabIndex = 2
        Me.lbI2.Text = "I2. Wenn ja, womit? (nur aktuell!) "
        Me.lbI2.TextOnlyEditable = False
        '
        'lbI3
        '
        Me.lbI3.AutoEllipsis = True
        Me.lbI3.Editable = False
        Me.lbI3.FitToGrid = False
        Me.lbI3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbI3.FixLanguage = False
        Me.lbI3.Glass = False
        Me.lbI3.Heading = False
        Me.lbI3.HelpKeyword = Nothing
        Me.lbI3.HelpNamespace = Nothing
        Me.lbI3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbI3.HelpString = Nothing
        Me.lbI3.Location = New System.Drawing.Point(285, 135)
        Me.lbI3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbI3.Mark = False
        Me.lbI3.Name = "lbI3"
        Me.lbI3.ReducedEditable = False
        Me.lbI3.ShowHelp = False
        Me.lbI3.Size = New System.Drawing.Size(252, 18)
        Me.lbI3.TabIndex = 6
        Me.lbI3.Text = "I3. Wenn ja, wegen atopischer Dermatitis? "
        Me.lbI3.TextOnlyEditable = False
        '
        'paI1
        '
        Me.paI1.Controls.Add(Me.rbI1Unkown)
        Me.paI1.Controls.Add(Me.rbI1No)
        Me.paI1.Controls.Add(Me.rbI1Yes)
        Me.paI1.Location = New System.Drawing.Point(536, 27)
        Me.paI1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.paI1.Name = "paI1"
        Me.paI1.Size = New System.Drawing.Size(254, 39)
        Me.paI1.TabIndex = 1
        '
        'rbI1Unkown
        '
        Me.rbI1Unkown.AutoSize = True
        Me.rbI1Unkown.Checked = True
        Me.rbI1Unkown.Code = Nothing
        Me.rbI1Unkown.Editable = False
        Me.rbI1Unkown.FitToGrid = False
        Me.rbI1Unkown.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbI1Unkown.FixLanguage = False
        Me.rbI1Unkown.Glass = False
        Me.rbI1Unkown.GroupName = Nothing
        Me.rbI1Unkown.HelpKeyword = Nothing
        Me.rbI1Unkown.HelpNamespace = Nothing
        Me.rbI1Unkown.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbI1Unkown.HelpString = Nothing
        Me.rbI1Unkown.Location = New System.Drawing.Point(155, 3)
        Me.rbI1Unkown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbI1Unkown.Mark = False
        Me.rbI1Unkown.Name = "rbI1Unkown"
        Me.rbI1Unkown.OldName = ""
        Me.rbI1Unkown.ReducedEditable = False
        Me.rbI1Unkown.ShowHelp = False
        Me.rbI1Unkown.Size = New System.Drawing.Size(83, 19)
        Me.rbI1Unkown.TabIndex = 2
        Me.rbI1Unkown.TabStop = True
        Me.rbI1Unkown.Text = "Unbekannt"
        Me.rbI1Unkown.TextOnlyEditable = False
        Me.rbI1Unkown.ToolTipText = ""
        Me.rbI1Unkown.UseVisualStyleBackColor = True
        Me.rbI1Unkown.Valence = 0
        '
        'rbI1No
        '
        Me.rbI1No.AutoSize = True
        Me.rbI1No.Code = Nothing
        Me.rbI1No.Editable = False
        Me.rbI1No.FitToGrid = False
        Me.rbI1No.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbI1No.FixLanguage = False
        Me.rbI1No.Glass = False
        Me.rbI1No.GroupName = Nothing
        Me.rbI1No.HelpKeyword = Nothing
        Me.rbI1No.HelpNamespace = Nothing
        Me.rbI1No.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbI1No.HelpString = Nothing
        Me.rbI1No.Location = New System.Drawing.Point(80, 3)
        Me.rbI1No.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbI1No.Mark = False
        Me.rbI1No.Name = "rbI1No"
        Me.rbI1No.OldName = ""
        Me.rbI1No.ReducedEditable = False
        Me.rbI1No.ShowHelp = False
        Me.rbI1No.Size = New System.Drawing.Size(50, 19)
        Me.rbI1No.TabIndex = 1
        Me.rbI1No.Text = "Nein"
        Me.rbI1No.TextOnlyEditable = False
        Me.rbI1No.ToolTipText = ""
        Me.rbI1No.UseVisualStyleBackColor = True
        Me.rbI1No.Valence = 0
        '
        'rbI1Yes
        '
        Me.rbI1Yes.AutoSize = True
        Me.rbI1Yes.Code = Nothing
        Me.rbI1Yes.Editable = False
        Me.rbI1Yes.FitToGrid = False
        Me.rbI1Yes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbI1Yes.FixLanguage = False
        Me.rbI1Yes.Glass = False
        Me.rbI1Yes.GroupName = Nothing
        Me.rbI1Yes.HelpKeyword = Nothing
        Me.rbI1Yes.HelpNamespace = Nothing
        Me.rbI1Yes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbI1Yes.HelpString = Nothing
        Me.rbI1Yes.Location = New System.Drawing.Point(8, 3)
        Me.rbI1Yes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbI1Yes.Mark = False
        Me.rbI1Yes.Name = "rbI1Yes"
        Me.rbI1Yes.OldName = ""
        Me.rbI1Yes.ReducedEditable = False
        Me.rbI1Yes.ShowHelp = False
        Me.rbI1Yes.Size = New System.Drawing.Size(35, 19)
        Me.rbI1Yes.TabIndex = 0
        Me.rbI1Yes.Text = "Ja"
        Me.rbI1Yes.TextOnlyEditable = False
        Me.rbI1Yes.ToolTipText = ""
        Me.rbI1Yes.UseVisualStyleBackColor = True
        Me.rbI1Yes.Valence = 0
        '
        'paI3
        '
        Me.paI3.Controls.Add(Me.rbI3Unkown)
        Me.paI3.Controls.Add(Me.rbI3No)
        Me.paI3.Controls.Add(Me.rbI3Yes)
        Me.paI3.Location = New System.Drawing.Point(536, 129)
        Me.paI3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.paI3.Name = "paI3"
        Me.paI3.Size = New System.Drawing.Size(254, 39)
        Me.paI3.TabIndex = 7
        '
        'rbI3Unkown
        '
        Me.rbI3Unkown.AutoSize = True
        Me.rbI3Unkown.Checked = True
        Me.rbI3Unkown.Code = Nothing
        Me.rbI3Unkown.Editable = False
        Me.rbI3Unkown.FitToGrid = False
        Me.rbI3Unkown.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbI3Unkown.FixLanguage = False
        Me.rbI3Unkown.Glass = False
        Me.rbI3Unkown.GroupName = Nothing
        Me.rbI3Unkown.HelpKeyword = Nothing
        Me.rbI3Unkown.HelpNamespace = Nothing
        Me.rbI3Unkown.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbI3Unkown.HelpString = Nothing
        Me.rbI3Unkown.Location = New System.Drawing.Point(155, 3)
        Me.rbI3Unkown.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbI3Unkown.Mark = False
        Me.rbI3Unkown.Name = "rbI3Unkown"
        Me.rbI3Unkown.OldName = ""
        Me.rbI3Unkown.ReducedEditable = False
        Me.rbI3Unkown.ShowHelp = False
        Me.rbI3Unkown.Size = New System.Drawing.Size(59, 19)
        Me.rbI3Unkown.TabIndex = 2
        Me.rbI3Unkown.TabStop = True
        Me.rbI3Unkown.Text = "Unklar"
        Me.rbI3Unkown.TextOnlyEditable = False
        Me.rbI3Unkown.ToolTipText = ""
        Me.rbI3Unkown.UseVisualStyleBackColor = True
        Me.rbI3Unkown.Valence = 0
        '
        'rbI3No
        '
        Me.rbI3No.AutoSize = True
        Me.rbI3No.Code = Nothing
        Me.rbI3No.Editable = False
        Me.rbI3No.FitToGrid = False
        Me.rbI3No.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbI3No.FixLanguage = False
        Me.rbI3No.Glass = False
        Me.rbI3No.GroupName = Nothing
        Me.rbI3No.HelpKeyword = Nothing
        Me.rbI3No.HelpNamespace = Nothing
        Me.rbI3No.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbI3No.HelpString = Nothing
        Me.rbI3No.Location = New System.Drawing.Point(80, 3)
        Me.rbI3No.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbI3No.Mark = False
        Me.rbI3No.Name = "rbI3No"
        Me.rbI3No.OldName = ""
        Me.rbI3No.ReducedEditable = False
        Me.rbI3No.ShowHelp = False
        Me.rbI3No.Size = New System.Drawing.Size(50, 19)
        Me.rbI3No.TabIndex = 1
        Me.rbI3No.Text = "Nein"
        Me.rbI3No.TextOnlyEditable = False
        Me.rbI3No.ToolTipText = ""
        Me.rbI3No.UseVisualStyleBackColor = True
        Me.rbI3No.Valence = 0
        '
        'rbI3Yes
        '
        Me.rbI3Yes.AutoSize = True
        Me.rbI3Yes.Code = Nothing
        Me.rbI3Yes.Editable = False
        Me.rbI3Yes.FitToGrid = False
        Me.rbI3Yes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbI3Yes.FixLanguage = False
        Me.rbI3Yes.Glass = False
        Me.rbI3Yes.GroupName = Nothing
        Me.rbI3Yes.HelpKeyword = Nothing
        Me.rbI3Yes.HelpNamespace = Nothing
        Me.rbI3Yes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbI3Yes.HelpString = Nothing
        Me.rbI3Yes.Location = New System.Drawing.Point(8, 3)
        Me.rbI3Yes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbI3Yes.Mark = False
        Me.rbI3Yes.Name = "rbI3Yes"
        Me.rbI3Yes.OldName = ""
        Me.rbI3Yes.ReducedEditable = False
        Me.rbI3Yes.ShowHelp = False
        Me.rbI3Yes.Size = New System.Drawing.Size(35, 19)
        Me.rbI3Yes.TabIndex = 0
        Me.rbI3Yes.Text = "Ja"
        Me.rbI3Yes.TextOnlyEditable = False
        Me.rbI3Yes.ToolTipText = ""
        Me.rbI3Yes.UseVisualStyleBackColor = True
        Me.rbI3Yes.Valence = 0
        '
        'coI2
        '
        Me.coI2.AutoCompleteInList = False
        Me.coI2.BackColor = System.Drawing.SystemColors.Window
        Me.coI2.Code = Nothing
        Me.coI2.DropDownListAlternativeDrawMode = False
        Me.coI2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coI2.Editable = False
        Me.coI2.FitToGrid = False
        Me.coI2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coI2.FixLanguage = False
        Me.coI2.FormattingEnabled = True
        Me.coI2.HelpKeyword = Nothing
        Me.coI2.HelpNamespace = Nothing
        Me.coI2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coI2.HelpString = Nothing
        Me.coI2.Items.AddRange(New Object() {"", "(1) Dupilumab (Dupixent®)", "(2) Tralokinumab (Adtralza®)", "(3) Baricitinib (Olumiant®)", "(4) Abrocitinib (Cibinqo®)", "(5) Upadacitinib (Rinvoq®)", "(6) Andere (Cyclosporin, Azathioprin, ...)", "(7) Unbekannte Therapie"})
        Me.coI2.LanguageBox = False
        Me.coI2.Location = New System.Drawing.Point(536, 68)
        Me.coI2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coI2.Mark = False
        Me.coI2.Name = "coI2"
        Me.coI2.NoTextSearchPatch = False
        Me.coI2.OldName = ""
        Me.coI2.PrimaryKey = False
        Me.coI2.PrimaryKeyIndex = 0
        Me.coI2.PrimayKeyList = False
        Me.coI2.PrimayKeyListEmptyEntry = False
        Me.coI2.ReadOnly = False
        Me.coI2.ReducedEditable = False
        Me.coI2.ShowHelp = False
        Me.coI2.Size = New System.Drawing.Size(254, 23)
        Me.coI2.SqlStatement = Nothing
        Me.coI2.TabIndex = 3
        Me.coI2.TextOnlyEditable = False
        Me.coI2.ToolTipText = ""
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.Editable = False
        Me.Label1.FitToGrid = False
        Me.Label1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Label1.FixLanguage = False
        Me.Label1.Glass = False
        Me.Label1.Heading = False
        Me.Label1.HelpKeyword = Nothing
        Me.Label1.HelpNamespace = Nothing
        Me.Label1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.Label1.HelpString = Nothing
        Me.Label1.Location = New System.Drawing.Point(323, 103)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Mark = False
        Me.Label1.Name = "Label1"
        Me.Label1.ReducedEditable = False
        Me.Label1.ShowHelp = False
        Me.Label1.Size = New System.Drawing.Size(205, 18)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "I2.6 Andere (Bitte eingeben!)"
        Me.Label1.TextOnlyEditable = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.Controls.Add(Me.df2A)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.coI2)
        Me.Frame1.Controls.Add(Me.paI3)
        Me.Frame1.Controls.Add(Me.paI1)
        Me.Frame1.Controls.Add(Me.lbI3)
        Me.Frame1.Controls.Add(Me.lbI2)
        Me.Frame1.Controls.Add(Me.lbI1)
        Me.Frame1.Editable = False
        Me.Frame1.FitToGrid = False
        Me.Frame1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Frame1.FixLanguage = False
        Me.Frame1.Glass = False
        Me.Frame1.Location = New System.Drawing.Point(4, 89)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.Mark = False
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.ReducedEditable = False
        Me.Frame1.Root = False
        Me.Frame1.Size = New System.Drawing.Size(868, 369)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.TextOnlyEditable = False
        Me.Frame1.TranslateDeleteQuestion = ""
        '
        'df2A
        '
        Me.df2A.AutoTime = False
        Me.df2A.BackColor = System.Drawing.SystemColors.Window
        Me.df2A.Code = Nothing
        Me.df2A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.df2A.DataFieldType = Controls1.DataField.eFieldType.AlphaNumeric
        Me.df2A.Editable = False
        Me.df2A.ErrorProvider = True
        Me.df2A.FieldType = Controls1.DataField.eFieldType2.AlphaNumeric
        Me.df2A.FitToGrid = False
        Me.df2A.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.df2A.FixLanguage = False
        Me.df2A.Format = ""
        Me.df2A.HelpKeyword = Nothing
        Me.df2A.HelpNamespace = Nothing
        Me.df2A.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.df2A.HelpString = Nothing
        Me.df2A.Location = New System.Drawing.Point(536, 98)
        Me.df2A.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.df2A.Mark = False
        Me.df2A.Mask = ""
        Me.df2A.MaxLength = 64
        Me.df2A.MaxValue = 0R
        Me.df2A.MinValue = 0R
        Me.df2A.Name = "df2A"
        Me.df2A.OldName = ""
        Me.df2A.PrimaryKey = False
        Me.df2A.PrimaryKeyIndex = 0
        Me.df2A.ReadOnlyColor = System.Drawing.Color.Empty
        Me.df2A.ReadOnlyField = False
        Me.df2A.ReducedEditable = False
        Me.df2A.ShowHelp = False
        Me.df2A.Size = New System.Drawing.Size(254, 23)
        Me.df2A.SubMask = ""
        Me.df2A.TabIndex = 5
        Me.df2A.TextOnlyEditable = False
        Me.df2A.ToolTipText = ""
        Me.df2A.Valence = 0
        Me.df2A.Value = ""
        '
        'WadAnamnese2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frAnamnese2)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadAnamnese2"
        Me.Size = New System.Drawing.Size(875, 462)
        Me.frAnamnese2.ResumeLayout(False)
        Me.frAnamnese2.PerformLayout()
        Me.paI1.ResumeLayout(False)
        Me.paI1.PerformLayout()
        Me.paI3.ResumeLayout(False)
        Me.paI3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents frAnamnese2 As Controls1.Frame
    Friend WithEvents lbK1 As Controls1.Label
    Friend WithEvents lbK2 As Controls1.Label
    Friend WithEvents dfK2 As Controls1.DataField
    Friend WithEvents dfK1 As Controls1.DataField
    Friend WithEvents lbI1 As Controls1.Label
    Friend WithEvents lbI2 As Controls1.Label
    Friend WithEvents lbI3 As Controls1.Label
    Friend WithEvents paI1 As System.Windows.Forms.Panel
    Friend WithEvents rbI1Unkown As Controls1.RadioButton
    Friend WithEvents rbI1No As Controls1.RadioButton
    Friend WithEvents rbI1Yes As Controls1.RadioButton
    Friend WithEvents paI3 As System.Windows.Forms.Panel
    Friend WithEvents rbI3Unkown As Controls1.RadioButton
    Friend WithEvents rbI3No As Controls1.RadioButton
    Friend WithEvents rbI3Yes As Controls1.RadioButton
    Friend WithEvents coI2 As Controls1.ComboBox
    Friend WithEvents Label1 As Controls1.Label
    Friend WithEvents Frame1 As Controls1.Frame
    Friend WithEvents df2A As Controls1.DataField

End Class
