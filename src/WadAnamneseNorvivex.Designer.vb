<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadAnamneseNorvivex
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadAnamneseNorvivex))
        Me.dfEditor = New Controls1.RichTextBoxPrintCtrl()
        Me.dtpConsultation = New Controls1.DateTimePicker()
        Me.coAllerAstma = New Controls1.ComboBox()
        Me.lbAllerAstma = New Controls1.Label()
        Me.lbRhinAllergica = New Controls1.Label()
        Me.lbAtopDermatitis = New Controls1.Label()
        Me.coAtopDermatitis = New Controls1.ComboBox()
        Me.coRhinAllergica = New Controls1.ComboBox()
        Me.lbConsultation = New Controls1.Label()
        Me.frJob = New Controls1.Frame()
        Me.coJob4a = New Controls1.ComboBox()
        Me.coJob3a = New Controls1.ComboBox()
        Me.coJob2a = New Controls1.ComboBox()
        Me.coJob1a = New Controls1.ComboBox()
        Me.coJob4 = New Controls1.ComboBox()
        Me.coJob4Text = New Controls1.ComboBox()
        Me.pbJob4 = New Controls1.PushButton()
        Me.lbM4 = New Controls1.Label()
        Me.lbY4 = New Controls1.Label()
        Me.lbDuration4 = New Controls1.Label()
        Me.lbJob4 = New Controls1.Label()
        Me.nuY4 = New Controls1.NumericUpDown()
        Me.nuM4 = New Controls1.NumericUpDown()
        Me.coJob3 = New Controls1.ComboBox()
        Me.coJob3Text = New Controls1.ComboBox()
        Me.pbJob3 = New Controls1.PushButton()
        Me.lbM3 = New Controls1.Label()
        Me.lbY3 = New Controls1.Label()
        Me.lbDuration3 = New Controls1.Label()
        Me.lbJob3 = New Controls1.Label()
        Me.nuY3 = New Controls1.NumericUpDown()
        Me.nuM3 = New Controls1.NumericUpDown()
        Me.coJob2 = New Controls1.ComboBox()
        Me.coJob2Text = New Controls1.ComboBox()
        Me.pbJob2 = New Controls1.PushButton()
        Me.lbM2 = New Controls1.Label()
        Me.lbY2 = New Controls1.Label()
        Me.lbDuration2 = New Controls1.Label()
        Me.lbJob2 = New Controls1.Label()
        Me.nuY2 = New Controls1.NumericUpDown()
        Me.nuM2 = New Controls1.NumericUpDown()
        Me.coJob1 = New Controls1.ComboBox()
        Me.coJob1Text = New Controls1.ComboBox()
        Me.pbJob1 = New Controls1.PushButton()
        Me.lbM1 = New Controls1.Label()
        Me.lbY1 = New Controls1.Label()
        Me.lbDuration1 = New Controls1.Label()
        Me.lbJob1 = New Controls1.Label()
        Me.nuY1 = New Controls1.NumericUpDown()
        Me.nuM1 = New Controls1.NumericUpDown()
        Me.frContact = New Controls1.Frame()
        Me.frJob.SuspendLayout()
        CType(Me.nuY4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuY3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuY2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nuM1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frContact.SuspendLayout()
        Me.SuspendLayout()
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.Code = Nothing
        Me.dfEditor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEditor.Editable = False
        Me.dfEditor.FitToGrid = False
        Me.dfEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor.HelpKeyword = Nothing
        Me.dfEditor.HelpNamespace = Nothing
        Me.dfEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor.HelpString = Nothing
        Me.dfEditor.Location = New System.Drawing.Point(9, 19)
        Me.dfEditor.Mark = False
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.OldName = ""
        Me.dfEditor.ReducedEditable = False
        Me.dfEditor.ShowHelp = False
        Me.dfEditor.Size = New System.Drawing.Size(717, 66)
        Me.dfEditor.TabIndex = 0
        Me.dfEditor.Text = ""
        Me.dfEditor.WordWrap = False
        '
        'dtpConsultation
        '
        Me.dtpConsultation.Code = Nothing
        Me.dtpConsultation.Cursor = System.Windows.Forms.Cursors.Default
        Me.dtpConsultation.CustomFormat = ""
        Me.dtpConsultation.Editable = False
        Me.dtpConsultation.FitToGrid = False
        Me.dtpConsultation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dtpConsultation.FixLanguage = False
        Me.dtpConsultation.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpConsultation.HelpKeyword = Nothing
        Me.dtpConsultation.HelpNamespace = Nothing
        Me.dtpConsultation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dtpConsultation.HelpString = Nothing
        Me.dtpConsultation.Location = New System.Drawing.Point(149, 7)
        Me.dtpConsultation.Mark = False
        Me.dtpConsultation.Name = "dtpConsultation"
        Me.dtpConsultation.OldName = ""
        Me.dtpConsultation.PrimaryKey = False
        Me.dtpConsultation.PrimaryKeyIndex = 0
        Me.dtpConsultation.ReducedEditable = False
        Me.dtpConsultation.ShowHelp = False
        Me.dtpConsultation.Size = New System.Drawing.Size(96, 20)
        Me.dtpConsultation.TabIndex = 1
        Me.dtpConsultation.TextOnlyEditable = False
        Me.dtpConsultation.ToolTipText = ""
        Me.dtpConsultation.UserPaint = False
        '
        'coAllerAstma
        '
        Me.coAllerAstma.AutoCompleteInList = True
        Me.coAllerAstma.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coAllerAstma.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coAllerAstma.Code = Nothing
        Me.coAllerAstma.DropDownListAlternativeDrawMode = False
        Me.coAllerAstma.Editable = False
        Me.coAllerAstma.FitToGrid = False
        Me.coAllerAstma.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coAllerAstma.FixLanguage = False
        Me.coAllerAstma.FormattingEnabled = True
        Me.coAllerAstma.HelpKeyword = Nothing
        Me.coAllerAstma.HelpNamespace = Nothing
        Me.coAllerAstma.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coAllerAstma.HelpString = Nothing
        Me.coAllerAstma.LanguageBox = False
        Me.coAllerAstma.Location = New System.Drawing.Point(641, 35)
        Me.coAllerAstma.Mark = False
        Me.coAllerAstma.Name = "coAllerAstma"
        Me.coAllerAstma.NoTextSearchPatch = False
        Me.coAllerAstma.OldName = ""
        Me.coAllerAstma.PrimaryKey = False
        Me.coAllerAstma.PrimaryKeyIndex = 0
        Me.coAllerAstma.PrimayKeyList = False
        Me.coAllerAstma.PrimayKeyListEmptyEntry = False
        Me.coAllerAstma.ReadOnly = False
        Me.coAllerAstma.ReducedEditable = False
        Me.coAllerAstma.ShowHelp = False
        Me.coAllerAstma.Size = New System.Drawing.Size(88, 21)
        Me.coAllerAstma.SqlStatement = Nothing
        Me.coAllerAstma.TabIndex = 7
        Me.coAllerAstma.TextOnlyEditable = False
        Me.coAllerAstma.ToolTipText = ""
        '
        'lbAllerAstma
        '
        Me.lbAllerAstma.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAllerAstma.Editable = False
        Me.lbAllerAstma.FitToGrid = False
        Me.lbAllerAstma.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAllerAstma.FixLanguage = False
        Me.lbAllerAstma.Glass = False
        Me.lbAllerAstma.Heading = False
        Me.lbAllerAstma.HelpKeyword = Nothing
        Me.lbAllerAstma.HelpNamespace = Nothing
        Me.lbAllerAstma.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAllerAstma.HelpString = Nothing
        Me.lbAllerAstma.Location = New System.Drawing.Point(462, 38)
        Me.lbAllerAstma.Mark = False
        Me.lbAllerAstma.Name = "lbAllerAstma"
        Me.lbAllerAstma.ReducedEditable = False
        Me.lbAllerAstma.ShowHelp = False
        Me.lbAllerAstma.Size = New System.Drawing.Size(173, 16)
        Me.lbAllerAstma.TabIndex = 6
        Me.lbAllerAstma.Text = "2.3. Allergisches Asthma bronchale"
        Me.lbAllerAstma.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbAllerAstma.TextOnlyEditable = False
        '
        'lbRhinAllergica
        '
        Me.lbRhinAllergica.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbRhinAllergica.Editable = False
        Me.lbRhinAllergica.FitToGrid = False
        Me.lbRhinAllergica.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRhinAllergica.FixLanguage = False
        Me.lbRhinAllergica.Glass = False
        Me.lbRhinAllergica.Heading = False
        Me.lbRhinAllergica.HelpKeyword = Nothing
        Me.lbRhinAllergica.HelpNamespace = Nothing
        Me.lbRhinAllergica.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRhinAllergica.HelpString = Nothing
        Me.lbRhinAllergica.Location = New System.Drawing.Point(251, 38)
        Me.lbRhinAllergica.Mark = False
        Me.lbRhinAllergica.Name = "lbRhinAllergica"
        Me.lbRhinAllergica.ReducedEditable = False
        Me.lbRhinAllergica.ShowHelp = False
        Me.lbRhinAllergica.Size = New System.Drawing.Size(108, 16)
        Me.lbRhinAllergica.TabIndex = 4
        Me.lbRhinAllergica.Text = "2.2. Rhinitis allergica"
        Me.lbRhinAllergica.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbRhinAllergica.TextOnlyEditable = False
        '
        'lbAtopDermatitis
        '
        Me.lbAtopDermatitis.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAtopDermatitis.Editable = False
        Me.lbAtopDermatitis.FitToGrid = False
        Me.lbAtopDermatitis.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAtopDermatitis.FixLanguage = False
        Me.lbAtopDermatitis.Glass = False
        Me.lbAtopDermatitis.Heading = False
        Me.lbAtopDermatitis.HelpKeyword = Nothing
        Me.lbAtopDermatitis.HelpNamespace = Nothing
        Me.lbAtopDermatitis.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAtopDermatitis.HelpString = Nothing
        Me.lbAtopDermatitis.Location = New System.Drawing.Point(15, 38)
        Me.lbAtopDermatitis.Mark = False
        Me.lbAtopDermatitis.Name = "lbAtopDermatitis"
        Me.lbAtopDermatitis.ReducedEditable = False
        Me.lbAtopDermatitis.ShowHelp = False
        Me.lbAtopDermatitis.Size = New System.Drawing.Size(131, 16)
        Me.lbAtopDermatitis.TabIndex = 2
        Me.lbAtopDermatitis.Text = "2.1. Atopische Dermatitis"
        Me.lbAtopDermatitis.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbAtopDermatitis.TextOnlyEditable = False
        '
        'coAtopDermatitis
        '
        Me.coAtopDermatitis.AutoCompleteInList = True
        Me.coAtopDermatitis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coAtopDermatitis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coAtopDermatitis.Code = Nothing
        Me.coAtopDermatitis.DropDownListAlternativeDrawMode = False
        Me.coAtopDermatitis.Editable = False
        Me.coAtopDermatitis.FitToGrid = False
        Me.coAtopDermatitis.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coAtopDermatitis.FixLanguage = False
        Me.coAtopDermatitis.FormattingEnabled = True
        Me.coAtopDermatitis.HelpKeyword = Nothing
        Me.coAtopDermatitis.HelpNamespace = Nothing
        Me.coAtopDermatitis.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coAtopDermatitis.HelpString = Nothing
        Me.coAtopDermatitis.LanguageBox = False
        Me.coAtopDermatitis.Location = New System.Drawing.Point(149, 35)
        Me.coAtopDermatitis.Mark = False
        Me.coAtopDermatitis.Name = "coAtopDermatitis"
        Me.coAtopDermatitis.NoTextSearchPatch = False
        Me.coAtopDermatitis.OldName = ""
        Me.coAtopDermatitis.PrimaryKey = False
        Me.coAtopDermatitis.PrimaryKeyIndex = 0
        Me.coAtopDermatitis.PrimayKeyList = False
        Me.coAtopDermatitis.PrimayKeyListEmptyEntry = False
        Me.coAtopDermatitis.ReadOnly = False
        Me.coAtopDermatitis.ReducedEditable = False
        Me.coAtopDermatitis.ShowHelp = False
        Me.coAtopDermatitis.Size = New System.Drawing.Size(96, 21)
        Me.coAtopDermatitis.SqlStatement = Nothing
        Me.coAtopDermatitis.TabIndex = 3
        Me.coAtopDermatitis.TextOnlyEditable = False
        Me.coAtopDermatitis.ToolTipText = ""
        '
        'coRhinAllergica
        '
        Me.coRhinAllergica.AutoCompleteInList = True
        Me.coRhinAllergica.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coRhinAllergica.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coRhinAllergica.Code = Nothing
        Me.coRhinAllergica.DropDownListAlternativeDrawMode = False
        Me.coRhinAllergica.Editable = False
        Me.coRhinAllergica.FitToGrid = False
        Me.coRhinAllergica.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coRhinAllergica.FixLanguage = False
        Me.coRhinAllergica.FormattingEnabled = True
        Me.coRhinAllergica.HelpKeyword = Nothing
        Me.coRhinAllergica.HelpNamespace = Nothing
        Me.coRhinAllergica.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coRhinAllergica.HelpString = Nothing
        Me.coRhinAllergica.LanguageBox = False
        Me.coRhinAllergica.Location = New System.Drawing.Point(365, 35)
        Me.coRhinAllergica.Mark = False
        Me.coRhinAllergica.Name = "coRhinAllergica"
        Me.coRhinAllergica.NoTextSearchPatch = False
        Me.coRhinAllergica.OldName = ""
        Me.coRhinAllergica.PrimaryKey = False
        Me.coRhinAllergica.PrimaryKeyIndex = 0
        Me.coRhinAllergica.PrimayKeyList = False
        Me.coRhinAllergica.PrimayKeyListEmptyEntry = False
        Me.coRhinAllergica.ReadOnly = False
        Me.coRhinAllergica.ReducedEditable = False
        Me.coRhinAllergica.ShowHelp = False
        Me.coRhinAllergica.Size = New System.Drawing.Size(88, 21)
        Me.coRhinAllergica.SqlStatement = Nothing
        Me.coRhinAllergica.TabIndex = 5
        Me.coRhinAllergica.TextOnlyEditable = False
        Me.coRhinAllergica.ToolTipText = ""
        '
        'lbConsultation
        '
        Me.lbConsultation.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbConsultation.Editable = False
        Me.lbConsultation.FitToGrid = False
        Me.lbConsultation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbConsultation.FixLanguage = False
        Me.lbConsultation.Glass = False
        Me.lbConsultation.Heading = False
        Me.lbConsultation.HelpKeyword = Nothing
        Me.lbConsultation.HelpNamespace = Nothing
        Me.lbConsultation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbConsultation.HelpString = Nothing
        Me.lbConsultation.Location = New System.Drawing.Point(3, 11)
        Me.lbConsultation.Mark = False
        Me.lbConsultation.Name = "lbConsultation"
        Me.lbConsultation.ReducedEditable = False
        Me.lbConsultation.ShowHelp = False
        Me.lbConsultation.Size = New System.Drawing.Size(143, 16)
        Me.lbConsultation.TabIndex = 0
        Me.lbConsultation.Text = "1. Untersuchungsdatum"
        Me.lbConsultation.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbConsultation.TextOnlyEditable = False
        '
        'frJob
        '
        Me.frJob.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frJob.Controls.Add(Me.coJob4a)
        Me.frJob.Controls.Add(Me.coJob3a)
        Me.frJob.Controls.Add(Me.coJob2a)
        Me.frJob.Controls.Add(Me.coJob1a)
        Me.frJob.Controls.Add(Me.coJob4)
        Me.frJob.Controls.Add(Me.coJob4Text)
        Me.frJob.Controls.Add(Me.pbJob4)
        Me.frJob.Controls.Add(Me.lbM4)
        Me.frJob.Controls.Add(Me.lbY4)
        Me.frJob.Controls.Add(Me.lbDuration4)
        Me.frJob.Controls.Add(Me.lbJob4)
        Me.frJob.Controls.Add(Me.nuY4)
        Me.frJob.Controls.Add(Me.nuM4)
        Me.frJob.Controls.Add(Me.coJob3)
        Me.frJob.Controls.Add(Me.coJob3Text)
        Me.frJob.Controls.Add(Me.pbJob3)
        Me.frJob.Controls.Add(Me.lbM3)
        Me.frJob.Controls.Add(Me.lbY3)
        Me.frJob.Controls.Add(Me.lbDuration3)
        Me.frJob.Controls.Add(Me.lbJob3)
        Me.frJob.Controls.Add(Me.nuY3)
        Me.frJob.Controls.Add(Me.nuM3)
        Me.frJob.Controls.Add(Me.coJob2)
        Me.frJob.Controls.Add(Me.coJob2Text)
        Me.frJob.Controls.Add(Me.pbJob2)
        Me.frJob.Controls.Add(Me.lbM2)
        Me.frJob.Controls.Add(Me.lbY2)
        Me.frJob.Controls.Add(Me.lbDuration2)
        Me.frJob.Controls.Add(Me.lbJob2)
        Me.frJob.Controls.Add(Me.nuY2)
        Me.frJob.Controls.Add(Me.nuM2)
        Me.frJob.Controls.Add(Me.coJob1)
        Me.frJob.Controls.Add(Me.coJob1Text)
        Me.frJob.Controls.Add(Me.pbJob1)
        Me.frJob.Controls.Add(Me.lbM1)
        Me.frJob.Controls.Add(Me.lbY1)
        Me.frJob.Controls.Add(Me.lbDuration1)
        Me.frJob.Controls.Add(Me.lbJob1)
        Me.frJob.Controls.Add(Me.nuY1)
        Me.frJob.Controls.Add(Me.nuM1)
        Me.frJob.Cursor = System.Windows.Forms.Cursors.Default
        Me.frJob.Editable = False
        Me.frJob.FitToGrid = False
        Me.frJob.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frJob.FixLanguage = False
        Me.frJob.Glass = False
        Me.frJob.Location = New System.Drawing.Point(3, 62)
        Me.frJob.Mark = False
        Me.frJob.Name = "frJob"
        Me.frJob.ReducedEditable = False
        Me.frJob.Root = False
        Me.frJob.Size = New System.Drawing.Size(744, 238)
        Me.frJob.TabIndex = 8
        Me.frJob.TabStop = False
        Me.frJob.Text = "3. Berufe"
        Me.frJob.TextOnlyEditable = False
        Me.frJob.TranslateDeleteQuestion = ""
        '
        'coJob4a
        '
        Me.coJob4a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob4a.AutoCompleteInList = True
        Me.coJob4a.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob4a.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob4a.Code = Nothing
        Me.coJob4a.DropDownListAlternativeDrawMode = False
        Me.coJob4a.Editable = False
        Me.coJob4a.FitToGrid = False
        Me.coJob4a.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob4a.FixLanguage = False
        Me.coJob4a.FormattingEnabled = True
        Me.coJob4a.HelpKeyword = Nothing
        Me.coJob4a.HelpNamespace = Nothing
        Me.coJob4a.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob4a.HelpString = Nothing
        Me.coJob4a.LanguageBox = False
        Me.coJob4a.Location = New System.Drawing.Point(509, 182)
        Me.coJob4a.Mark = False
        Me.coJob4a.Name = "coJob4a"
        Me.coJob4a.NoTextSearchPatch = False
        Me.coJob4a.OldName = ""
        Me.coJob4a.PrimaryKey = False
        Me.coJob4a.PrimaryKeyIndex = 0
        Me.coJob4a.PrimayKeyList = False
        Me.coJob4a.PrimayKeyListEmptyEntry = False
        Me.coJob4a.ReadOnly = False
        Me.coJob4a.ReducedEditable = False
        Me.coJob4a.ShowHelp = False
        Me.coJob4a.Size = New System.Drawing.Size(78, 21)
        Me.coJob4a.SqlStatement = Nothing
        Me.coJob4a.TabIndex = 33
        Me.coJob4a.TextOnlyEditable = False
        Me.coJob4a.ToolTipText = ""
        '
        'coJob3a
        '
        Me.coJob3a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob3a.AutoCompleteInList = True
        Me.coJob3a.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob3a.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob3a.Code = Nothing
        Me.coJob3a.DropDownListAlternativeDrawMode = False
        Me.coJob3a.Editable = False
        Me.coJob3a.FitToGrid = False
        Me.coJob3a.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob3a.FixLanguage = False
        Me.coJob3a.FormattingEnabled = True
        Me.coJob3a.HelpKeyword = Nothing
        Me.coJob3a.HelpNamespace = Nothing
        Me.coJob3a.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob3a.HelpString = Nothing
        Me.coJob3a.LanguageBox = False
        Me.coJob3a.Location = New System.Drawing.Point(509, 129)
        Me.coJob3a.Mark = False
        Me.coJob3a.Name = "coJob3a"
        Me.coJob3a.NoTextSearchPatch = False
        Me.coJob3a.OldName = ""
        Me.coJob3a.PrimaryKey = False
        Me.coJob3a.PrimaryKeyIndex = 0
        Me.coJob3a.PrimayKeyList = False
        Me.coJob3a.PrimayKeyListEmptyEntry = False
        Me.coJob3a.ReadOnly = False
        Me.coJob3a.ReducedEditable = False
        Me.coJob3a.ShowHelp = False
        Me.coJob3a.Size = New System.Drawing.Size(78, 21)
        Me.coJob3a.SqlStatement = Nothing
        Me.coJob3a.TabIndex = 23
        Me.coJob3a.TextOnlyEditable = False
        Me.coJob3a.ToolTipText = ""
        '
        'coJob2a
        '
        Me.coJob2a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob2a.AutoCompleteInList = True
        Me.coJob2a.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob2a.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob2a.Code = Nothing
        Me.coJob2a.DropDownListAlternativeDrawMode = False
        Me.coJob2a.Editable = False
        Me.coJob2a.FitToGrid = False
        Me.coJob2a.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob2a.FixLanguage = False
        Me.coJob2a.FormattingEnabled = True
        Me.coJob2a.HelpKeyword = Nothing
        Me.coJob2a.HelpNamespace = Nothing
        Me.coJob2a.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob2a.HelpString = Nothing
        Me.coJob2a.LanguageBox = False
        Me.coJob2a.Location = New System.Drawing.Point(509, 76)
        Me.coJob2a.Mark = False
        Me.coJob2a.Name = "coJob2a"
        Me.coJob2a.NoTextSearchPatch = False
        Me.coJob2a.OldName = ""
        Me.coJob2a.PrimaryKey = False
        Me.coJob2a.PrimaryKeyIndex = 0
        Me.coJob2a.PrimayKeyList = False
        Me.coJob2a.PrimayKeyListEmptyEntry = False
        Me.coJob2a.ReadOnly = False
        Me.coJob2a.ReducedEditable = False
        Me.coJob2a.ShowHelp = False
        Me.coJob2a.Size = New System.Drawing.Size(78, 21)
        Me.coJob2a.SqlStatement = Nothing
        Me.coJob2a.TabIndex = 13
        Me.coJob2a.TextOnlyEditable = False
        Me.coJob2a.ToolTipText = ""
        '
        'coJob1a
        '
        Me.coJob1a.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob1a.AutoCompleteInList = True
        Me.coJob1a.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob1a.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob1a.Code = Nothing
        Me.coJob1a.DropDownListAlternativeDrawMode = False
        Me.coJob1a.Editable = False
        Me.coJob1a.FitToGrid = False
        Me.coJob1a.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob1a.FixLanguage = False
        Me.coJob1a.FormattingEnabled = True
        Me.coJob1a.HelpKeyword = Nothing
        Me.coJob1a.HelpNamespace = Nothing
        Me.coJob1a.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob1a.HelpString = Nothing
        Me.coJob1a.LanguageBox = False
        Me.coJob1a.Location = New System.Drawing.Point(509, 23)
        Me.coJob1a.Mark = False
        Me.coJob1a.Name = "coJob1a"
        Me.coJob1a.NoTextSearchPatch = False
        Me.coJob1a.OldName = ""
        Me.coJob1a.PrimaryKey = False
        Me.coJob1a.PrimaryKeyIndex = 0
        Me.coJob1a.PrimayKeyList = False
        Me.coJob1a.PrimayKeyListEmptyEntry = False
        Me.coJob1a.ReadOnly = False
        Me.coJob1a.ReducedEditable = False
        Me.coJob1a.ShowHelp = False
        Me.coJob1a.Size = New System.Drawing.Size(78, 21)
        Me.coJob1a.SqlStatement = Nothing
        Me.coJob1a.TabIndex = 3
        Me.coJob1a.TextOnlyEditable = False
        Me.coJob1a.ToolTipText = ""
        '
        'coJob4
        '
        Me.coJob4.AutoCompleteInList = True
        Me.coJob4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob4.Code = Nothing
        Me.coJob4.DropDownListAlternativeDrawMode = False
        Me.coJob4.Editable = False
        Me.coJob4.FitToGrid = False
        Me.coJob4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob4.FixLanguage = False
        Me.coJob4.FormattingEnabled = True
        Me.coJob4.HelpKeyword = Nothing
        Me.coJob4.HelpNamespace = Nothing
        Me.coJob4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob4.HelpString = Nothing
        Me.coJob4.LanguageBox = False
        Me.coJob4.Location = New System.Drawing.Point(146, 182)
        Me.coJob4.Mark = False
        Me.coJob4.Name = "coJob4"
        Me.coJob4.NoTextSearchPatch = False
        Me.coJob4.OldName = ""
        Me.coJob4.PrimaryKey = False
        Me.coJob4.PrimaryKeyIndex = 0
        Me.coJob4.PrimayKeyList = False
        Me.coJob4.PrimayKeyListEmptyEntry = False
        Me.coJob4.ReadOnly = False
        Me.coJob4.ReducedEditable = False
        Me.coJob4.ShowHelp = False
        Me.coJob4.Size = New System.Drawing.Size(78, 21)
        Me.coJob4.SqlStatement = Nothing
        Me.coJob4.TabIndex = 31
        Me.coJob4.TextOnlyEditable = False
        Me.coJob4.ToolTipText = ""
        '
        'coJob4Text
        '
        Me.coJob4Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob4Text.AutoCompleteInList = True
        Me.coJob4Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob4Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob4Text.Code = Nothing
        Me.coJob4Text.DropDownListAlternativeDrawMode = False
        Me.coJob4Text.Editable = False
        Me.coJob4Text.FitToGrid = False
        Me.coJob4Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob4Text.FixLanguage = False
        Me.coJob4Text.FormattingEnabled = True
        Me.coJob4Text.HelpKeyword = Nothing
        Me.coJob4Text.HelpNamespace = Nothing
        Me.coJob4Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob4Text.HelpString = Nothing
        Me.coJob4Text.LanguageBox = False
        Me.coJob4Text.Location = New System.Drawing.Point(230, 182)
        Me.coJob4Text.Mark = False
        Me.coJob4Text.Name = "coJob4Text"
        Me.coJob4Text.NoTextSearchPatch = False
        Me.coJob4Text.OldName = ""
        Me.coJob4Text.PrimaryKey = False
        Me.coJob4Text.PrimaryKeyIndex = 0
        Me.coJob4Text.PrimayKeyList = False
        Me.coJob4Text.PrimayKeyListEmptyEntry = False
        Me.coJob4Text.ReadOnly = False
        Me.coJob4Text.ReducedEditable = False
        Me.coJob4Text.ShowHelp = False
        Me.coJob4Text.Size = New System.Drawing.Size(273, 21)
        Me.coJob4Text.SqlStatement = Nothing
        Me.coJob4Text.TabIndex = 32
        Me.coJob4Text.TextOnlyEditable = False
        Me.coJob4Text.ToolTipText = ""
        '
        'pbJob4
        '
        Me.pbJob4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbJob4.AutoEllipsis = True
        Me.pbJob4.ButtonType = Controls1.PushButton.eButtonType.Text
        Me.pbJob4.Code = Nothing
        Me.pbJob4.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbJob4.Editable = False
        Me.pbJob4.File = Nothing
        Me.pbJob4.FileFilter = Nothing
        Me.pbJob4.FitToGrid = False
        Me.pbJob4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbJob4.FixLanguage = False
        Me.pbJob4.HelpKeyword = Nothing
        Me.pbJob4.HelpNamespace = ""
        Me.pbJob4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbJob4.HelpString = ""
        Me.pbJob4.Location = New System.Drawing.Point(593, 179)
        Me.pbJob4.Mark = False
        Me.pbJob4.Name = "pbJob4"
        Me.pbJob4.Picture = Controls1.PushButton.ePicture.None
        Me.pbJob4.ReducedEditable = False
        Me.pbJob4.Report = Nothing
        Me.pbJob4.ShowHelp = False
        Me.pbJob4.Size = New System.Drawing.Size(133, 24)
        Me.pbJob4.TabIndex = 34
        Me.pbJob4.Text = "Filter Berufssuche"
        Me.pbJob4.TextOnlyEditable = False
        Me.pbJob4.ToolTipText = ""
        Me.pbJob4.TransparentColor = "#D4D0C8"
        Me.pbJob4.UserdefindPicture = Nothing
        Me.pbJob4.UseVisualStyleBackColor = True
        Me.pbJob4.Valence = 0
        '
        'lbM4
        '
        Me.lbM4.AutoSize = True
        Me.lbM4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbM4.Editable = False
        Me.lbM4.FitToGrid = False
        Me.lbM4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbM4.FixLanguage = False
        Me.lbM4.Glass = False
        Me.lbM4.Heading = False
        Me.lbM4.HelpKeyword = Nothing
        Me.lbM4.HelpNamespace = Nothing
        Me.lbM4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbM4.HelpString = Nothing
        Me.lbM4.Location = New System.Drawing.Point(322, 211)
        Me.lbM4.Mark = False
        Me.lbM4.Name = "lbM4"
        Me.lbM4.ReducedEditable = False
        Me.lbM4.ShowHelp = False
        Me.lbM4.Size = New System.Drawing.Size(43, 13)
        Me.lbM4.TabIndex = 38
        Me.lbM4.Text = "Monate"
        Me.lbM4.TextOnlyEditable = False
        '
        'lbY4
        '
        Me.lbY4.AutoSize = True
        Me.lbY4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbY4.Editable = False
        Me.lbY4.FitToGrid = False
        Me.lbY4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbY4.FixLanguage = False
        Me.lbY4.Glass = False
        Me.lbY4.Heading = False
        Me.lbY4.HelpKeyword = Nothing
        Me.lbY4.HelpNamespace = Nothing
        Me.lbY4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbY4.HelpString = Nothing
        Me.lbY4.Location = New System.Drawing.Point(170, 211)
        Me.lbY4.Mark = False
        Me.lbY4.Name = "lbY4"
        Me.lbY4.ReducedEditable = False
        Me.lbY4.ShowHelp = False
        Me.lbY4.Size = New System.Drawing.Size(33, 13)
        Me.lbY4.TabIndex = 36
        Me.lbY4.Text = "Jahre"
        Me.lbY4.TextOnlyEditable = False
        '
        'lbDuration4
        '
        Me.lbDuration4.AutoSize = True
        Me.lbDuration4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDuration4.Editable = False
        Me.lbDuration4.FitToGrid = False
        Me.lbDuration4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDuration4.FixLanguage = False
        Me.lbDuration4.Glass = False
        Me.lbDuration4.Heading = False
        Me.lbDuration4.HelpKeyword = Nothing
        Me.lbDuration4.HelpNamespace = Nothing
        Me.lbDuration4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDuration4.HelpString = Nothing
        Me.lbDuration4.Location = New System.Drawing.Point(31, 211)
        Me.lbDuration4.Mark = False
        Me.lbDuration4.Name = "lbDuration4"
        Me.lbDuration4.ReducedEditable = False
        Me.lbDuration4.ShowHelp = False
        Me.lbDuration4.Size = New System.Drawing.Size(36, 13)
        Me.lbDuration4.TabIndex = 35
        Me.lbDuration4.Text = "Dauer"
        Me.lbDuration4.TextOnlyEditable = False
        '
        'lbJob4
        '
        Me.lbJob4.AutoSize = True
        Me.lbJob4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbJob4.Editable = False
        Me.lbJob4.FitToGrid = False
        Me.lbJob4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJob4.FixLanguage = False
        Me.lbJob4.Glass = False
        Me.lbJob4.Heading = False
        Me.lbJob4.HelpKeyword = Nothing
        Me.lbJob4.HelpNamespace = Nothing
        Me.lbJob4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJob4.HelpString = Nothing
        Me.lbJob4.Location = New System.Drawing.Point(31, 185)
        Me.lbJob4.Mark = False
        Me.lbJob4.Name = "lbJob4"
        Me.lbJob4.ReducedEditable = False
        Me.lbJob4.ShowHelp = False
        Me.lbJob4.Size = New System.Drawing.Size(95, 13)
        Me.lbJob4.TabIndex = 30
        Me.lbJob4.Text = "Vorheriger 2. Beruf"
        Me.lbJob4.TextOnlyEditable = False
        '
        'nuY4
        '
        Me.nuY4.Code = Nothing
        Me.nuY4.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuY4.Editable = False
        Me.nuY4.FitToGrid = False
        Me.nuY4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuY4.FixLanguage = False
        Me.nuY4.HelpKeyword = Nothing
        Me.nuY4.HelpNamespace = Nothing
        Me.nuY4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuY4.HelpString = Nothing
        Me.nuY4.LanguageBox = False
        Me.nuY4.Location = New System.Drawing.Point(230, 209)
        Me.nuY4.Mark = False
        Me.nuY4.Name = "nuY4"
        Me.nuY4.OldName = ""
        Me.nuY4.ReducedEditable = False
        Me.nuY4.ShowHelp = False
        Me.nuY4.Size = New System.Drawing.Size(65, 20)
        Me.nuY4.TabIndex = 37
        Me.nuY4.TextOnlyEditable = False
        Me.nuY4.ToolTipText = ""
        '
        'nuM4
        '
        Me.nuM4.Code = Nothing
        Me.nuM4.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuM4.Editable = False
        Me.nuM4.FitToGrid = False
        Me.nuM4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuM4.FixLanguage = False
        Me.nuM4.HelpKeyword = Nothing
        Me.nuM4.HelpNamespace = Nothing
        Me.nuM4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuM4.HelpString = Nothing
        Me.nuM4.LanguageBox = False
        Me.nuM4.Location = New System.Drawing.Point(389, 209)
        Me.nuM4.Mark = False
        Me.nuM4.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nuM4.Name = "nuM4"
        Me.nuM4.OldName = ""
        Me.nuM4.ReducedEditable = False
        Me.nuM4.ShowHelp = False
        Me.nuM4.Size = New System.Drawing.Size(65, 20)
        Me.nuM4.TabIndex = 39
        Me.nuM4.TextOnlyEditable = False
        Me.nuM4.ToolTipText = ""
        '
        'coJob3
        '
        Me.coJob3.AutoCompleteInList = True
        Me.coJob3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob3.Code = Nothing
        Me.coJob3.DropDownListAlternativeDrawMode = False
        Me.coJob3.Editable = False
        Me.coJob3.FitToGrid = False
        Me.coJob3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob3.FixLanguage = False
        Me.coJob3.FormattingEnabled = True
        Me.coJob3.HelpKeyword = Nothing
        Me.coJob3.HelpNamespace = Nothing
        Me.coJob3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob3.HelpString = Nothing
        Me.coJob3.LanguageBox = False
        Me.coJob3.Location = New System.Drawing.Point(146, 129)
        Me.coJob3.Mark = False
        Me.coJob3.Name = "coJob3"
        Me.coJob3.NoTextSearchPatch = False
        Me.coJob3.OldName = ""
        Me.coJob3.PrimaryKey = False
        Me.coJob3.PrimaryKeyIndex = 0
        Me.coJob3.PrimayKeyList = False
        Me.coJob3.PrimayKeyListEmptyEntry = False
        Me.coJob3.ReadOnly = False
        Me.coJob3.ReducedEditable = False
        Me.coJob3.ShowHelp = False
        Me.coJob3.Size = New System.Drawing.Size(78, 21)
        Me.coJob3.SqlStatement = Nothing
        Me.coJob3.TabIndex = 21
        Me.coJob3.TextOnlyEditable = False
        Me.coJob3.ToolTipText = ""
        '
        'coJob3Text
        '
        Me.coJob3Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob3Text.AutoCompleteInList = True
        Me.coJob3Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob3Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob3Text.Code = Nothing
        Me.coJob3Text.DropDownListAlternativeDrawMode = False
        Me.coJob3Text.Editable = False
        Me.coJob3Text.FitToGrid = False
        Me.coJob3Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob3Text.FixLanguage = False
        Me.coJob3Text.FormattingEnabled = True
        Me.coJob3Text.HelpKeyword = Nothing
        Me.coJob3Text.HelpNamespace = Nothing
        Me.coJob3Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob3Text.HelpString = Nothing
        Me.coJob3Text.LanguageBox = False
        Me.coJob3Text.Location = New System.Drawing.Point(230, 129)
        Me.coJob3Text.Mark = False
        Me.coJob3Text.Name = "coJob3Text"
        Me.coJob3Text.NoTextSearchPatch = False
        Me.coJob3Text.OldName = ""
        Me.coJob3Text.PrimaryKey = False
        Me.coJob3Text.PrimaryKeyIndex = 0
        Me.coJob3Text.PrimayKeyList = False
        Me.coJob3Text.PrimayKeyListEmptyEntry = False
        Me.coJob3Text.ReadOnly = False
        Me.coJob3Text.ReducedEditable = False
        Me.coJob3Text.ShowHelp = False
        Me.coJob3Text.Size = New System.Drawing.Size(273, 21)
        Me.coJob3Text.SqlStatement = Nothing
        Me.coJob3Text.TabIndex = 22
        Me.coJob3Text.TextOnlyEditable = False
        Me.coJob3Text.ToolTipText = ""
        '
        'pbJob3
        '
        Me.pbJob3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbJob3.AutoEllipsis = True
        Me.pbJob3.ButtonType = Controls1.PushButton.eButtonType.Text
        Me.pbJob3.Code = Nothing
        Me.pbJob3.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbJob3.Editable = False
        Me.pbJob3.File = Nothing
        Me.pbJob3.FileFilter = Nothing
        Me.pbJob3.FitToGrid = False
        Me.pbJob3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbJob3.FixLanguage = False
        Me.pbJob3.HelpKeyword = Nothing
        Me.pbJob3.HelpNamespace = ""
        Me.pbJob3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbJob3.HelpString = ""
        Me.pbJob3.Location = New System.Drawing.Point(593, 126)
        Me.pbJob3.Mark = False
        Me.pbJob3.Name = "pbJob3"
        Me.pbJob3.Picture = Controls1.PushButton.ePicture.None
        Me.pbJob3.ReducedEditable = False
        Me.pbJob3.Report = Nothing
        Me.pbJob3.ShowHelp = False
        Me.pbJob3.Size = New System.Drawing.Size(133, 24)
        Me.pbJob3.TabIndex = 24
        Me.pbJob3.Text = "Filter Berufssuche"
        Me.pbJob3.TextOnlyEditable = False
        Me.pbJob3.ToolTipText = ""
        Me.pbJob3.TransparentColor = "#D4D0C8"
        Me.pbJob3.UserdefindPicture = Nothing
        Me.pbJob3.UseVisualStyleBackColor = True
        Me.pbJob3.Valence = 0
        '
        'lbM3
        '
        Me.lbM3.AutoSize = True
        Me.lbM3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbM3.Editable = False
        Me.lbM3.FitToGrid = False
        Me.lbM3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbM3.FixLanguage = False
        Me.lbM3.Glass = False
        Me.lbM3.Heading = False
        Me.lbM3.HelpKeyword = Nothing
        Me.lbM3.HelpNamespace = Nothing
        Me.lbM3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbM3.HelpString = Nothing
        Me.lbM3.Location = New System.Drawing.Point(322, 158)
        Me.lbM3.Mark = False
        Me.lbM3.Name = "lbM3"
        Me.lbM3.ReducedEditable = False
        Me.lbM3.ShowHelp = False
        Me.lbM3.Size = New System.Drawing.Size(43, 13)
        Me.lbM3.TabIndex = 28
        Me.lbM3.Text = "Monate"
        Me.lbM3.TextOnlyEditable = False
        '
        'lbY3
        '
        Me.lbY3.AutoSize = True
        Me.lbY3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbY3.Editable = False
        Me.lbY3.FitToGrid = False
        Me.lbY3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbY3.FixLanguage = False
        Me.lbY3.Glass = False
        Me.lbY3.Heading = False
        Me.lbY3.HelpKeyword = Nothing
        Me.lbY3.HelpNamespace = Nothing
        Me.lbY3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbY3.HelpString = Nothing
        Me.lbY3.Location = New System.Drawing.Point(170, 158)
        Me.lbY3.Mark = False
        Me.lbY3.Name = "lbY3"
        Me.lbY3.ReducedEditable = False
        Me.lbY3.ShowHelp = False
        Me.lbY3.Size = New System.Drawing.Size(33, 13)
        Me.lbY3.TabIndex = 26
        Me.lbY3.Text = "Jahre"
        Me.lbY3.TextOnlyEditable = False
        '
        'lbDuration3
        '
        Me.lbDuration3.AutoSize = True
        Me.lbDuration3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDuration3.Editable = False
        Me.lbDuration3.FitToGrid = False
        Me.lbDuration3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDuration3.FixLanguage = False
        Me.lbDuration3.Glass = False
        Me.lbDuration3.Heading = False
        Me.lbDuration3.HelpKeyword = Nothing
        Me.lbDuration3.HelpNamespace = Nothing
        Me.lbDuration3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDuration3.HelpString = Nothing
        Me.lbDuration3.Location = New System.Drawing.Point(31, 158)
        Me.lbDuration3.Mark = False
        Me.lbDuration3.Name = "lbDuration3"
        Me.lbDuration3.ReducedEditable = False
        Me.lbDuration3.ShowHelp = False
        Me.lbDuration3.Size = New System.Drawing.Size(36, 13)
        Me.lbDuration3.TabIndex = 25
        Me.lbDuration3.Text = "Dauer"
        Me.lbDuration3.TextOnlyEditable = False
        '
        'lbJob3
        '
        Me.lbJob3.AutoSize = True
        Me.lbJob3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbJob3.Editable = False
        Me.lbJob3.FitToGrid = False
        Me.lbJob3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJob3.FixLanguage = False
        Me.lbJob3.Glass = False
        Me.lbJob3.Heading = False
        Me.lbJob3.HelpKeyword = Nothing
        Me.lbJob3.HelpNamespace = Nothing
        Me.lbJob3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJob3.HelpString = Nothing
        Me.lbJob3.Location = New System.Drawing.Point(31, 132)
        Me.lbJob3.Mark = False
        Me.lbJob3.Name = "lbJob3"
        Me.lbJob3.ReducedEditable = False
        Me.lbJob3.ShowHelp = False
        Me.lbJob3.Size = New System.Drawing.Size(95, 13)
        Me.lbJob3.TabIndex = 20
        Me.lbJob3.Text = "Vorheriger 1. Beruf"
        Me.lbJob3.TextOnlyEditable = False
        '
        'nuY3
        '
        Me.nuY3.Code = Nothing
        Me.nuY3.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuY3.Editable = False
        Me.nuY3.FitToGrid = False
        Me.nuY3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuY3.FixLanguage = False
        Me.nuY3.HelpKeyword = Nothing
        Me.nuY3.HelpNamespace = Nothing
        Me.nuY3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuY3.HelpString = Nothing
        Me.nuY3.LanguageBox = False
        Me.nuY3.Location = New System.Drawing.Point(230, 156)
        Me.nuY3.Mark = False
        Me.nuY3.Name = "nuY3"
        Me.nuY3.OldName = ""
        Me.nuY3.ReducedEditable = False
        Me.nuY3.ShowHelp = False
        Me.nuY3.Size = New System.Drawing.Size(65, 20)
        Me.nuY3.TabIndex = 27
        Me.nuY3.TextOnlyEditable = False
        Me.nuY3.ToolTipText = ""
        '
        'nuM3
        '
        Me.nuM3.Code = Nothing
        Me.nuM3.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuM3.Editable = False
        Me.nuM3.FitToGrid = False
        Me.nuM3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuM3.FixLanguage = False
        Me.nuM3.HelpKeyword = Nothing
        Me.nuM3.HelpNamespace = Nothing
        Me.nuM3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuM3.HelpString = Nothing
        Me.nuM3.LanguageBox = False
        Me.nuM3.Location = New System.Drawing.Point(389, 156)
        Me.nuM3.Mark = False
        Me.nuM3.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nuM3.Name = "nuM3"
        Me.nuM3.OldName = ""
        Me.nuM3.ReducedEditable = False
        Me.nuM3.ShowHelp = False
        Me.nuM3.Size = New System.Drawing.Size(65, 20)
        Me.nuM3.TabIndex = 29
        Me.nuM3.TextOnlyEditable = False
        Me.nuM3.ToolTipText = ""
        '
        'coJob2
        '
        Me.coJob2.AutoCompleteInList = True
        Me.coJob2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob2.Code = Nothing
        Me.coJob2.DropDownListAlternativeDrawMode = False
        Me.coJob2.Editable = False
        Me.coJob2.FitToGrid = False
        Me.coJob2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob2.FixLanguage = False
        Me.coJob2.FormattingEnabled = True
        Me.coJob2.HelpKeyword = Nothing
        Me.coJob2.HelpNamespace = Nothing
        Me.coJob2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob2.HelpString = Nothing
        Me.coJob2.LanguageBox = False
        Me.coJob2.Location = New System.Drawing.Point(146, 76)
        Me.coJob2.Mark = False
        Me.coJob2.Name = "coJob2"
        Me.coJob2.NoTextSearchPatch = False
        Me.coJob2.OldName = ""
        Me.coJob2.PrimaryKey = False
        Me.coJob2.PrimaryKeyIndex = 0
        Me.coJob2.PrimayKeyList = False
        Me.coJob2.PrimayKeyListEmptyEntry = False
        Me.coJob2.ReadOnly = False
        Me.coJob2.ReducedEditable = False
        Me.coJob2.ShowHelp = False
        Me.coJob2.Size = New System.Drawing.Size(78, 21)
        Me.coJob2.SqlStatement = Nothing
        Me.coJob2.TabIndex = 11
        Me.coJob2.TextOnlyEditable = False
        Me.coJob2.ToolTipText = ""
        '
        'coJob2Text
        '
        Me.coJob2Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob2Text.AutoCompleteInList = True
        Me.coJob2Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob2Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob2Text.Code = Nothing
        Me.coJob2Text.DropDownListAlternativeDrawMode = False
        Me.coJob2Text.Editable = False
        Me.coJob2Text.FitToGrid = False
        Me.coJob2Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob2Text.FixLanguage = False
        Me.coJob2Text.FormattingEnabled = True
        Me.coJob2Text.HelpKeyword = Nothing
        Me.coJob2Text.HelpNamespace = Nothing
        Me.coJob2Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob2Text.HelpString = Nothing
        Me.coJob2Text.LanguageBox = False
        Me.coJob2Text.Location = New System.Drawing.Point(230, 76)
        Me.coJob2Text.Mark = False
        Me.coJob2Text.Name = "coJob2Text"
        Me.coJob2Text.NoTextSearchPatch = False
        Me.coJob2Text.OldName = ""
        Me.coJob2Text.PrimaryKey = False
        Me.coJob2Text.PrimaryKeyIndex = 0
        Me.coJob2Text.PrimayKeyList = False
        Me.coJob2Text.PrimayKeyListEmptyEntry = False
        Me.coJob2Text.ReadOnly = False
        Me.coJob2Text.ReducedEditable = False
        Me.coJob2Text.ShowHelp = False
        Me.coJob2Text.Size = New System.Drawing.Size(273, 21)
        Me.coJob2Text.SqlStatement = Nothing
        Me.coJob2Text.TabIndex = 12
        Me.coJob2Text.TextOnlyEditable = False
        Me.coJob2Text.ToolTipText = ""
        '
        'pbJob2
        '
        Me.pbJob2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbJob2.AutoEllipsis = True
        Me.pbJob2.ButtonType = Controls1.PushButton.eButtonType.Text
        Me.pbJob2.Code = Nothing
        Me.pbJob2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbJob2.Editable = False
        Me.pbJob2.File = Nothing
        Me.pbJob2.FileFilter = Nothing
        Me.pbJob2.FitToGrid = False
        Me.pbJob2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbJob2.FixLanguage = False
        Me.pbJob2.HelpKeyword = Nothing
        Me.pbJob2.HelpNamespace = ""
        Me.pbJob2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbJob2.HelpString = ""
        Me.pbJob2.Location = New System.Drawing.Point(593, 73)
        Me.pbJob2.Mark = False
        Me.pbJob2.Name = "pbJob2"
        Me.pbJob2.Picture = Controls1.PushButton.ePicture.None
        Me.pbJob2.ReducedEditable = False
        Me.pbJob2.Report = Nothing
        Me.pbJob2.ShowHelp = False
        Me.pbJob2.Size = New System.Drawing.Size(133, 24)
        Me.pbJob2.TabIndex = 14
        Me.pbJob2.Text = "Filter Berufssuche"
        Me.pbJob2.TextOnlyEditable = False
        Me.pbJob2.ToolTipText = ""
        Me.pbJob2.TransparentColor = "#D4D0C8"
        Me.pbJob2.UserdefindPicture = Nothing
        Me.pbJob2.UseVisualStyleBackColor = True
        Me.pbJob2.Valence = 0
        '
        'lbM2
        '
        Me.lbM2.AutoSize = True
        Me.lbM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbM2.Editable = False
        Me.lbM2.FitToGrid = False
        Me.lbM2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbM2.FixLanguage = False
        Me.lbM2.Glass = False
        Me.lbM2.Heading = False
        Me.lbM2.HelpKeyword = Nothing
        Me.lbM2.HelpNamespace = Nothing
        Me.lbM2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbM2.HelpString = Nothing
        Me.lbM2.Location = New System.Drawing.Point(322, 105)
        Me.lbM2.Mark = False
        Me.lbM2.Name = "lbM2"
        Me.lbM2.ReducedEditable = False
        Me.lbM2.ShowHelp = False
        Me.lbM2.Size = New System.Drawing.Size(43, 13)
        Me.lbM2.TabIndex = 18
        Me.lbM2.Text = "Monate"
        Me.lbM2.TextOnlyEditable = False
        '
        'lbY2
        '
        Me.lbY2.AutoSize = True
        Me.lbY2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbY2.Editable = False
        Me.lbY2.FitToGrid = False
        Me.lbY2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbY2.FixLanguage = False
        Me.lbY2.Glass = False
        Me.lbY2.Heading = False
        Me.lbY2.HelpKeyword = Nothing
        Me.lbY2.HelpNamespace = Nothing
        Me.lbY2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbY2.HelpString = Nothing
        Me.lbY2.Location = New System.Drawing.Point(170, 105)
        Me.lbY2.Mark = False
        Me.lbY2.Name = "lbY2"
        Me.lbY2.ReducedEditable = False
        Me.lbY2.ShowHelp = False
        Me.lbY2.Size = New System.Drawing.Size(33, 13)
        Me.lbY2.TabIndex = 16
        Me.lbY2.Text = "Jahre"
        Me.lbY2.TextOnlyEditable = False
        '
        'lbDuration2
        '
        Me.lbDuration2.AutoSize = True
        Me.lbDuration2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDuration2.Editable = False
        Me.lbDuration2.FitToGrid = False
        Me.lbDuration2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDuration2.FixLanguage = False
        Me.lbDuration2.Glass = False
        Me.lbDuration2.Heading = False
        Me.lbDuration2.HelpKeyword = Nothing
        Me.lbDuration2.HelpNamespace = Nothing
        Me.lbDuration2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDuration2.HelpString = Nothing
        Me.lbDuration2.Location = New System.Drawing.Point(31, 105)
        Me.lbDuration2.Mark = False
        Me.lbDuration2.Name = "lbDuration2"
        Me.lbDuration2.ReducedEditable = False
        Me.lbDuration2.ShowHelp = False
        Me.lbDuration2.Size = New System.Drawing.Size(36, 13)
        Me.lbDuration2.TabIndex = 15
        Me.lbDuration2.Text = "Dauer"
        Me.lbDuration2.TextOnlyEditable = False
        '
        'lbJob2
        '
        Me.lbJob2.AutoSize = True
        Me.lbJob2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbJob2.Editable = False
        Me.lbJob2.FitToGrid = False
        Me.lbJob2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJob2.FixLanguage = False
        Me.lbJob2.Glass = False
        Me.lbJob2.Heading = False
        Me.lbJob2.HelpKeyword = Nothing
        Me.lbJob2.HelpNamespace = Nothing
        Me.lbJob2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJob2.HelpString = Nothing
        Me.lbJob2.Location = New System.Drawing.Point(31, 79)
        Me.lbJob2.Mark = False
        Me.lbJob2.Name = "lbJob2"
        Me.lbJob2.ReducedEditable = False
        Me.lbJob2.ShowHelp = False
        Me.lbJob2.Size = New System.Drawing.Size(87, 13)
        Me.lbJob2.TabIndex = 10
        Me.lbJob2.Text = "Weiterer 2. Beruf"
        Me.lbJob2.TextOnlyEditable = False
        '
        'nuY2
        '
        Me.nuY2.Code = Nothing
        Me.nuY2.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuY2.Editable = False
        Me.nuY2.FitToGrid = False
        Me.nuY2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuY2.FixLanguage = False
        Me.nuY2.HelpKeyword = Nothing
        Me.nuY2.HelpNamespace = Nothing
        Me.nuY2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuY2.HelpString = Nothing
        Me.nuY2.LanguageBox = False
        Me.nuY2.Location = New System.Drawing.Point(230, 103)
        Me.nuY2.Mark = False
        Me.nuY2.Name = "nuY2"
        Me.nuY2.OldName = ""
        Me.nuY2.ReducedEditable = False
        Me.nuY2.ShowHelp = False
        Me.nuY2.Size = New System.Drawing.Size(65, 20)
        Me.nuY2.TabIndex = 17
        Me.nuY2.TextOnlyEditable = False
        Me.nuY2.ToolTipText = ""
        '
        'nuM2
        '
        Me.nuM2.Code = Nothing
        Me.nuM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuM2.Editable = False
        Me.nuM2.FitToGrid = False
        Me.nuM2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuM2.FixLanguage = False
        Me.nuM2.HelpKeyword = Nothing
        Me.nuM2.HelpNamespace = Nothing
        Me.nuM2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuM2.HelpString = Nothing
        Me.nuM2.LanguageBox = False
        Me.nuM2.Location = New System.Drawing.Point(389, 103)
        Me.nuM2.Mark = False
        Me.nuM2.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nuM2.Name = "nuM2"
        Me.nuM2.OldName = ""
        Me.nuM2.ReducedEditable = False
        Me.nuM2.ShowHelp = False
        Me.nuM2.Size = New System.Drawing.Size(65, 20)
        Me.nuM2.TabIndex = 19
        Me.nuM2.TextOnlyEditable = False
        Me.nuM2.ToolTipText = ""
        '
        'coJob1
        '
        Me.coJob1.AutoCompleteInList = True
        Me.coJob1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob1.Code = Nothing
        Me.coJob1.DropDownListAlternativeDrawMode = False
        Me.coJob1.Editable = False
        Me.coJob1.FitToGrid = False
        Me.coJob1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob1.FixLanguage = False
        Me.coJob1.FormattingEnabled = True
        Me.coJob1.HelpKeyword = Nothing
        Me.coJob1.HelpNamespace = Nothing
        Me.coJob1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob1.HelpString = Nothing
        Me.coJob1.LanguageBox = False
        Me.coJob1.Location = New System.Drawing.Point(146, 23)
        Me.coJob1.Mark = False
        Me.coJob1.Name = "coJob1"
        Me.coJob1.NoTextSearchPatch = False
        Me.coJob1.OldName = ""
        Me.coJob1.PrimaryKey = False
        Me.coJob1.PrimaryKeyIndex = 0
        Me.coJob1.PrimayKeyList = False
        Me.coJob1.PrimayKeyListEmptyEntry = False
        Me.coJob1.ReadOnly = False
        Me.coJob1.ReducedEditable = False
        Me.coJob1.ShowHelp = False
        Me.coJob1.Size = New System.Drawing.Size(78, 21)
        Me.coJob1.SqlStatement = Nothing
        Me.coJob1.TabIndex = 1
        Me.coJob1.TextOnlyEditable = False
        Me.coJob1.ToolTipText = ""
        '
        'coJob1Text
        '
        Me.coJob1Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob1Text.AutoCompleteInList = True
        Me.coJob1Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob1Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob1Text.Code = Nothing
        Me.coJob1Text.DropDownListAlternativeDrawMode = False
        Me.coJob1Text.Editable = False
        Me.coJob1Text.FitToGrid = False
        Me.coJob1Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coJob1Text.FixLanguage = False
        Me.coJob1Text.FormattingEnabled = True
        Me.coJob1Text.HelpKeyword = Nothing
        Me.coJob1Text.HelpNamespace = Nothing
        Me.coJob1Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coJob1Text.HelpString = Nothing
        Me.coJob1Text.LanguageBox = False
        Me.coJob1Text.Location = New System.Drawing.Point(230, 23)
        Me.coJob1Text.Mark = False
        Me.coJob1Text.Name = "coJob1Text"
        Me.coJob1Text.NoTextSearchPatch = False
        Me.coJob1Text.OldName = ""
        Me.coJob1Text.PrimaryKey = False
        Me.coJob1Text.PrimaryKeyIndex = 0
        Me.coJob1Text.PrimayKeyList = False
        Me.coJob1Text.PrimayKeyListEmptyEntry = False
        Me.coJob1Text.ReadOnly = False
        Me.coJob1Text.ReducedEditable = False
        Me.coJob1Text.ShowHelp = False
        Me.coJob1Text.Size = New System.Drawing.Size(273, 21)
        Me.coJob1Text.SqlStatement = Nothing
        Me.coJob1Text.TabIndex = 2
        Me.coJob1Text.TextOnlyEditable = False
        Me.coJob1Text.ToolTipText = ""
        '
        'pbJob1
        '
        Me.pbJob1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbJob1.AutoEllipsis = True
        Me.pbJob1.ButtonType = Controls1.PushButton.eButtonType.Text
        Me.pbJob1.Code = Nothing
        Me.pbJob1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbJob1.Editable = False
        Me.pbJob1.File = Nothing
        Me.pbJob1.FileFilter = Nothing
        Me.pbJob1.FitToGrid = False
        Me.pbJob1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbJob1.FixLanguage = False
        Me.pbJob1.HelpKeyword = Nothing
        Me.pbJob1.HelpNamespace = ""
        Me.pbJob1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbJob1.HelpString = ""
        Me.pbJob1.Location = New System.Drawing.Point(593, 20)
        Me.pbJob1.Mark = False
        Me.pbJob1.Name = "pbJob1"
        Me.pbJob1.Picture = Controls1.PushButton.ePicture.None
        Me.pbJob1.ReducedEditable = False
        Me.pbJob1.Report = Nothing
        Me.pbJob1.ShowHelp = False
        Me.pbJob1.Size = New System.Drawing.Size(133, 24)
        Me.pbJob1.TabIndex = 4
        Me.pbJob1.Text = "Filter Berufssuche"
        Me.pbJob1.TextOnlyEditable = False
        Me.pbJob1.ToolTipText = ""
        Me.pbJob1.TransparentColor = "#D4D0C8"
        Me.pbJob1.UserdefindPicture = Nothing
        Me.pbJob1.UseVisualStyleBackColor = True
        Me.pbJob1.Valence = 0
        '
        'lbM1
        '
        Me.lbM1.AutoSize = True
        Me.lbM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbM1.Editable = False
        Me.lbM1.FitToGrid = False
        Me.lbM1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbM1.FixLanguage = False
        Me.lbM1.Glass = False
        Me.lbM1.Heading = False
        Me.lbM1.HelpKeyword = Nothing
        Me.lbM1.HelpNamespace = Nothing
        Me.lbM1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbM1.HelpString = Nothing
        Me.lbM1.Location = New System.Drawing.Point(322, 52)
        Me.lbM1.Mark = False
        Me.lbM1.Name = "lbM1"
        Me.lbM1.ReducedEditable = False
        Me.lbM1.ShowHelp = False
        Me.lbM1.Size = New System.Drawing.Size(43, 13)
        Me.lbM1.TabIndex = 8
        Me.lbM1.Text = "Monate"
        Me.lbM1.TextOnlyEditable = False
        '
        'lbY1
        '
        Me.lbY1.AutoSize = True
        Me.lbY1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbY1.Editable = False
        Me.lbY1.FitToGrid = False
        Me.lbY1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbY1.FixLanguage = False
        Me.lbY1.Glass = False
        Me.lbY1.Heading = False
        Me.lbY1.HelpKeyword = Nothing
        Me.lbY1.HelpNamespace = Nothing
        Me.lbY1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbY1.HelpString = Nothing
        Me.lbY1.Location = New System.Drawing.Point(170, 52)
        Me.lbY1.Mark = False
        Me.lbY1.Name = "lbY1"
        Me.lbY1.ReducedEditable = False
        Me.lbY1.ShowHelp = False
        Me.lbY1.Size = New System.Drawing.Size(33, 13)
        Me.lbY1.TabIndex = 6
        Me.lbY1.Text = "Jahre"
        Me.lbY1.TextOnlyEditable = False
        '
        'lbDuration1
        '
        Me.lbDuration1.AutoSize = True
        Me.lbDuration1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDuration1.Editable = False
        Me.lbDuration1.FitToGrid = False
        Me.lbDuration1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDuration1.FixLanguage = False
        Me.lbDuration1.Glass = False
        Me.lbDuration1.Heading = False
        Me.lbDuration1.HelpKeyword = Nothing
        Me.lbDuration1.HelpNamespace = Nothing
        Me.lbDuration1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDuration1.HelpString = Nothing
        Me.lbDuration1.Location = New System.Drawing.Point(31, 52)
        Me.lbDuration1.Mark = False
        Me.lbDuration1.Name = "lbDuration1"
        Me.lbDuration1.ReducedEditable = False
        Me.lbDuration1.ShowHelp = False
        Me.lbDuration1.Size = New System.Drawing.Size(36, 13)
        Me.lbDuration1.TabIndex = 5
        Me.lbDuration1.Text = "Dauer"
        Me.lbDuration1.TextOnlyEditable = False
        '
        'lbJob1
        '
        Me.lbJob1.AutoSize = True
        Me.lbJob1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbJob1.Editable = False
        Me.lbJob1.FitToGrid = False
        Me.lbJob1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJob1.FixLanguage = False
        Me.lbJob1.Glass = False
        Me.lbJob1.Heading = False
        Me.lbJob1.HelpKeyword = Nothing
        Me.lbJob1.HelpNamespace = Nothing
        Me.lbJob1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJob1.HelpString = Nothing
        Me.lbJob1.Location = New System.Drawing.Point(31, 26)
        Me.lbJob1.Mark = False
        Me.lbJob1.Name = "lbJob1"
        Me.lbJob1.ReducedEditable = False
        Me.lbJob1.ShowHelp = False
        Me.lbJob1.Size = New System.Drawing.Size(88, 13)
        Me.lbJob1.TabIndex = 0
        Me.lbJob1.Text = "Aktueller 1. Beruf"
        Me.lbJob1.TextOnlyEditable = False
        '
        'nuY1
        '
        Me.nuY1.Code = Nothing
        Me.nuY1.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuY1.Editable = False
        Me.nuY1.FitToGrid = False
        Me.nuY1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuY1.FixLanguage = False
        Me.nuY1.HelpKeyword = Nothing
        Me.nuY1.HelpNamespace = Nothing
        Me.nuY1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuY1.HelpString = Nothing
        Me.nuY1.LanguageBox = False
        Me.nuY1.Location = New System.Drawing.Point(230, 50)
        Me.nuY1.Mark = False
        Me.nuY1.Name = "nuY1"
        Me.nuY1.OldName = ""
        Me.nuY1.ReducedEditable = False
        Me.nuY1.ShowHelp = False
        Me.nuY1.Size = New System.Drawing.Size(65, 20)
        Me.nuY1.TabIndex = 7
        Me.nuY1.TextOnlyEditable = False
        Me.nuY1.ToolTipText = ""
        '
        'nuM1
        '
        Me.nuM1.Code = Nothing
        Me.nuM1.Cursor = System.Windows.Forms.Cursors.Default
        Me.nuM1.Editable = False
        Me.nuM1.FitToGrid = False
        Me.nuM1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuM1.FixLanguage = False
        Me.nuM1.HelpKeyword = Nothing
        Me.nuM1.HelpNamespace = Nothing
        Me.nuM1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuM1.HelpString = Nothing
        Me.nuM1.LanguageBox = False
        Me.nuM1.Location = New System.Drawing.Point(389, 50)
        Me.nuM1.Mark = False
        Me.nuM1.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.nuM1.Name = "nuM1"
        Me.nuM1.OldName = ""
        Me.nuM1.ReducedEditable = False
        Me.nuM1.ShowHelp = False
        Me.nuM1.Size = New System.Drawing.Size(65, 20)
        Me.nuM1.TabIndex = 9
        Me.nuM1.TextOnlyEditable = False
        Me.nuM1.ToolTipText = ""
        '
        'frContact
        '
        Me.frContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frContact.Controls.Add(Me.dfEditor)
        Me.frContact.Cursor = System.Windows.Forms.Cursors.Default
        Me.frContact.Editable = False
        Me.frContact.FitToGrid = False
        Me.frContact.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frContact.FixLanguage = False
        Me.frContact.Glass = False
        Me.frContact.Location = New System.Drawing.Point(3, 306)
        Me.frContact.Mark = False
        Me.frContact.Name = "frContact"
        Me.frContact.ReducedEditable = False
        Me.frContact.Root = False
        Me.frContact.Size = New System.Drawing.Size(744, 91)
        Me.frContact.TabIndex = 9
        Me.frContact.TabStop = False
        Me.frContact.Text = "4. Anmerkungen und Kommentare"
        Me.frContact.TextOnlyEditable = False
        Me.frContact.TranslateDeleteQuestion = ""
        '
        'WadAnamneseNorvivex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dtpConsultation)
        Me.Controls.Add(Me.coAllerAstma)
        Me.Controls.Add(Me.lbAllerAstma)
        Me.Controls.Add(Me.lbRhinAllergica)
        Me.Controls.Add(Me.lbAtopDermatitis)
        Me.Controls.Add(Me.coAtopDermatitis)
        Me.Controls.Add(Me.coRhinAllergica)
        Me.Controls.Add(Me.lbConsultation)
        Me.Controls.Add(Me.frJob)
        Me.Controls.Add(Me.frContact)
        Me.DoubleBuffered = True
        Me.Name = "WadAnamneseNorvivex"
        Me.Size = New System.Drawing.Size(750, 400)
        Me.frJob.ResumeLayout(False)
        Me.frJob.PerformLayout()
        CType(Me.nuY4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuY3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuY2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nuM1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frContact.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dfEditor As Controls1.RichTextBoxPrintCtrl
    Friend WithEvents dtpConsultation As Controls1.DateTimePicker
    Friend WithEvents coAllerAstma As Controls1.ComboBox
    Friend WithEvents lbAllerAstma As Controls1.Label
    Friend WithEvents lbRhinAllergica As Controls1.Label
    Friend WithEvents lbAtopDermatitis As Controls1.Label
    Friend WithEvents coAtopDermatitis As Controls1.ComboBox
    Friend WithEvents coRhinAllergica As Controls1.ComboBox
    Friend WithEvents lbConsultation As Controls1.Label
    Friend WithEvents frJob As Controls1.Frame
    Friend WithEvents frContact As Controls1.Frame
    Friend WithEvents coJob1 As Controls1.ComboBox
    Friend WithEvents coJob1Text As Controls1.ComboBox
    Friend WithEvents pbJob1 As Controls1.PushButton
    Friend WithEvents lbM1 As Controls1.Label
    Friend WithEvents lbY1 As Controls1.Label
    Friend WithEvents lbDuration1 As Controls1.Label
    Friend WithEvents lbJob1 As Controls1.Label
    Friend WithEvents nuY1 As Controls1.NumericUpDown
    Friend WithEvents nuM1 As Controls1.NumericUpDown
    Friend WithEvents coJob2 As Controls1.ComboBox
    Friend WithEvents coJob2Text As Controls1.ComboBox
    Friend WithEvents pbJob2 As Controls1.PushButton
    Friend WithEvents lbM2 As Controls1.Label
    Friend WithEvents lbY2 As Controls1.Label
    Friend WithEvents lbDuration2 As Controls1.Label
    Friend WithEvents lbJob2 As Controls1.Label
    Friend WithEvents nuY2 As Controls1.NumericUpDown
    Friend WithEvents nuM2 As Controls1.NumericUpDown
    Friend WithEvents coJob3 As Controls1.ComboBox
    Friend WithEvents coJob3Text As Controls1.ComboBox
    Friend WithEvents pbJob3 As Controls1.PushButton
    Friend WithEvents lbM3 As Controls1.Label
    Friend WithEvents lbY3 As Controls1.Label
    Friend WithEvents lbDuration3 As Controls1.Label
    Friend WithEvents lbJob3 As Controls1.Label
    Friend WithEvents nuY3 As Controls1.NumericUpDown
    Friend WithEvents nuM3 As Controls1.NumericUpDown
    Friend WithEvents coJob4 As Controls1.ComboBox
    Friend WithEvents coJob4Text As Controls1.ComboBox
    Friend WithEvents pbJob4 As Controls1.PushButton
    Friend WithEvents lbM4 As Controls1.Label
    Friend WithEvents lbY4 As Controls1.Label
    Friend WithEvents lbDuration4 As Controls1.Label
    Friend WithEvents lbJob4 As Controls1.Label
    Friend WithEvents nuY4 As Controls1.NumericUpDown
    Friend WithEvents nuM4 As Controls1.NumericUpDown
    Friend WithEvents coJob4a As Controls1.ComboBox
    Friend WithEvents coJob3a As Controls1.ComboBox
    Friend WithEvents coJob2a As Controls1.ComboBox
    Friend WithEvents coJob1a As Controls1.ComboBox
End Class
