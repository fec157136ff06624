Partial Class WadAnamnese
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadAnamnese))
        Me.frIndication = New Controls1.Frame()
        Me.coIndicationText = New Controls1.ComboBox()
        Me.lbIndication = New Controls1.Label()
        Me.lbIndication2 = New Controls1.Label()
        Me.coIndication = New Controls1.ComboBox()
        Me.frContact = New Controls1.Frame()
        Me.tlpContact = New System.Windows.Forms.TableLayoutPanel()
        Me.coContact3Text = New Controls1.ComboBox()
        Me.coContact1 = New Controls1.ComboBox()
        Me.coContact3 = New Controls1.ComboBox()
        Me.coContact1Text = New Controls1.ComboBox()
        Me.coContact2 = New Controls1.ComboBox()
        Me.coContact2Text = New Controls1.ComboBox()
        Me.frJob = New Controls1.Frame()
        Me.dfJob2From = New Controls1.DataField()
        Me.dfJob1From = New Controls1.DataField()
        Me.dfJob2To = New Controls1.DataField()
        Me.dfJob1To = New Controls1.DataField()
        Me.pbJobNorvivex = New Controls1.PushButton()
        Me.pbJob1 = New Controls1.PushButton()
        Me.pbJob2 = New Controls1.PushButton()
        Me.coChangesSkin1 = New Controls1.ComboBox()
        Me.lbChangesSkin1 = New Controls1.Label()
        Me.lbJob1To = New Controls1.Label()
        Me.lbJob1From = New Controls1.Label()
        Me.lbJob1 = New Controls1.Label()
        Me.coJob1Text = New Controls1.ComboBox()
        Me.coJob1 = New Controls1.ComboBox()
        Me.coChangesSkin2 = New Controls1.ComboBox()
        Me.lbChangesSkin2 = New Controls1.Label()
        Me.lbJob2To = New Controls1.Label()
        Me.lbDtaeCurrent = New Controls1.Label()
        Me.lbJob2 = New Controls1.Label()
        Me.coJob2Text = New Controls1.ComboBox()
        Me.coJob2 = New Controls1.ComboBox()
        Me.lbConsultation = New Controls1.Label()
        Me.coRhinAllergica = New Controls1.ComboBox()
        Me.coAtopDermatitis = New Controls1.ComboBox()
        Me.lbAtopDermatitis = New Controls1.Label()
        Me.lbRhinAllergica = New Controls1.Label()
        Me.lbAllerAstma = New Controls1.Label()
        Me.lbAtropie = New Controls1.Label()
        Me.coAllerAstma = New Controls1.ComboBox()
        Me.dtpConsultation = New Controls1.DateTimePicker()
        Me.lbAtropie2 = New Controls1.Label()
        Me.lbEditor = New Controls1.Label()
        Me.nuAtropie = New Controls1.NumericUpDown()
        Me.dfEditor = New Controls1.RichTextBoxPrintCtrl()
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.pbEditor = New Controls1.PushButton()
        Me.frIndication.SuspendLayout()
        Me.frContact.SuspendLayout()
        Me.tlpContact.SuspendLayout()
        Me.frJob.SuspendLayout()
        CType(Me.nuAtropie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuContext.SuspendLayout()
        Me.SuspendLayout()
        '
        'frIndication
        '
        Me.frIndication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frIndication.Controls.Add(Me.coIndicationText)
        Me.frIndication.Controls.Add(Me.lbIndication)
        Me.frIndication.Controls.Add(Me.lbIndication2)
        Me.frIndication.Controls.Add(Me.coIndication)
        Me.frIndication.Editable = False
        Me.frIndication.FitToGrid = False
        Me.frIndication.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frIndication.FixLanguage = False
        Me.frIndication.Glass = False
        Me.frIndication.Location = New System.Drawing.Point(4, 400)
        Me.frIndication.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frIndication.Mark = False
        Me.frIndication.Name = "frIndication"
        Me.frIndication.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frIndication.ReducedEditable = False
        Me.frIndication.Root = False
        Me.frIndication.Size = New System.Drawing.Size(868, 58)
        Me.frIndication.TabIndex = 16
        Me.frIndication.TabStop = False
        Me.frIndication.Text = "Indikation"
        Me.frIndication.TextOnlyEditable = False
        Me.frIndication.TranslateDeleteQuestion = ""
        '
        'coIndicationText
        '
        Me.coIndicationText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coIndicationText.AutoCompleteInList = True
        Me.coIndicationText.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coIndicationText.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coIndicationText.BackColor = System.Drawing.SystemColors.Window
        Me.coIndicationText.Code = Nothing
        Me.coIndicationText.DropDownListAlternativeDrawMode = False
        Me.coIndicationText.Editable = False
        Me.coIndicationText.FitToGrid = False
        Me.coIndicationText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coIndicationText.FixLanguage = False
        Me.coIndicationText.FormattingEnabled = True
        Me.coIndicationText.HelpKeyword = Nothing
        Me.coIndicationText.HelpNamespace = Nothing
        Me.coIndicationText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coIndicationText.HelpString = Nothing
        Me.coIndicationText.LanguageBox = False
        Me.coIndicationText.Location = New System.Drawing.Point(246, 22)
        Me.coIndicationText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coIndicationText.Mark = False
        Me.coIndicationText.Name = "coIndicationText"
        Me.coIndicationText.NoTextSearchPatch = False
        Me.coIndicationText.OldName = ""
        Me.coIndicationText.PrimaryKey = False
        Me.coIndicationText.PrimaryKeyIndex = 0
        Me.coIndicationText.PrimayKeyList = False
        Me.coIndicationText.PrimayKeyListEmptyEntry = False
        Me.coIndicationText.ReadOnly = False
        Me.coIndicationText.ReducedEditable = False
        Me.coIndicationText.ShowHelp = False
        Me.coIndicationText.Size = New System.Drawing.Size(278, 23)
        Me.coIndicationText.SqlStatement = Nothing
        Me.coIndicationText.TabIndex = 2
        Me.coIndicationText.TextOnlyEditable = False
        Me.coIndicationText.ToolTipText = ""
        '
        'lbIndication
        '
        Me.lbIndication.AutoEllipsis = True
        Me.lbIndication.Editable = False
        Me.lbIndication.FitToGrid = False
        Me.lbIndication.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIndication.FixLanguage = False
        Me.lbIndication.Glass = False
        Me.lbIndication.Heading = False
        Me.lbIndication.HelpKeyword = Nothing
        Me.lbIndication.HelpNamespace = Nothing
        Me.lbIndication.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIndication.HelpString = Nothing
        Me.lbIndication.Location = New System.Drawing.Point(7, 25)
        Me.lbIndication.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbIndication.Mark = False
        Me.lbIndication.Name = "lbIndication"
        Me.lbIndication.ReducedEditable = False
        Me.lbIndication.ShowHelp = False
        Me.lbIndication.Size = New System.Drawing.Size(150, 18)
        Me.lbIndication.TabIndex = 0
        Me.lbIndication.Text = "5. Indikation zur Testung"
        Me.lbIndication.TextOnlyEditable = False
        '
        'lbIndication2
        '
        Me.lbIndication2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbIndication2.AutoEllipsis = True
        Me.lbIndication2.Editable = False
        Me.lbIndication2.FitToGrid = False
        Me.lbIndication2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIndication2.FixLanguage = False
        Me.lbIndication2.Glass = False
        Me.lbIndication2.Heading = False
        Me.lbIndication2.HelpKeyword = Nothing
        Me.lbIndication2.HelpNamespace = Nothing
        Me.lbIndication2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIndication2.HelpString = Nothing
        Me.lbIndication2.Location = New System.Drawing.Point(532, 18)
        Me.lbIndication2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbIndication2.Mark = False
        Me.lbIndication2.Name = "lbIndication2"
        Me.lbIndication2.ReducedEditable = False
        Me.lbIndication2.ShowHelp = False
        Me.lbIndication2.Size = New System.Drawing.Size(329, 36)
        Me.lbIndication2.TabIndex = 3
        Me.lbIndication2.Text = "Hinweis: Klinikspezifische Zusatzfragen befinden sich auf der Registerkarte ""Zusa" & _
    "tzfragen"""
        Me.lbIndication2.TextOnlyEditable = False
        '
        'coIndication
        '
        Me.coIndication.AutoCompleteInList = True
        Me.coIndication.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coIndication.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coIndication.BackColor = System.Drawing.SystemColors.Window
        Me.coIndication.Code = Nothing
        Me.coIndication.DropDownListAlternativeDrawMode = False
        Me.coIndication.Editable = False
        Me.coIndication.FitToGrid = False
        Me.coIndication.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coIndication.FixLanguage = False
        Me.coIndication.FormattingEnabled = True
        Me.coIndication.HelpKeyword = Nothing
        Me.coIndication.HelpNamespace = Nothing
        Me.coIndication.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coIndication.HelpString = Nothing
        Me.coIndication.LanguageBox = False
        Me.coIndication.Location = New System.Drawing.Point(164, 22)
        Me.coIndication.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coIndication.Mark = False
        Me.coIndication.Name = "coIndication"
        Me.coIndication.NoTextSearchPatch = False
        Me.coIndication.OldName = ""
        Me.coIndication.PrimaryKey = False
        Me.coIndication.PrimaryKeyIndex = 0
        Me.coIndication.PrimayKeyList = False
        Me.coIndication.PrimayKeyListEmptyEntry = False
        Me.coIndication.ReadOnly = False
        Me.coIndication.ReducedEditable = False
        Me.coIndication.ShowHelp = False
        Me.coIndication.Size = New System.Drawing.Size(74, 23)
        Me.coIndication.SqlStatement = Nothing
        Me.coIndication.TabIndex = 1
        Me.coIndication.TextOnlyEditable = False
        Me.coIndication.ToolTipText = ""
        '
        'frContact
        '
        Me.frContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frContact.Controls.Add(Me.tlpContact)
        Me.frContact.Editable = False
        Me.frContact.FitToGrid = False
        Me.frContact.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frContact.FixLanguage = False
        Me.frContact.Glass = False
        Me.frContact.Location = New System.Drawing.Point(4, 336)
        Me.frContact.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frContact.Mark = False
        Me.frContact.Name = "frContact"
        Me.frContact.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frContact.ReducedEditable = False
        Me.frContact.Root = False
        Me.frContact.Size = New System.Drawing.Size(868, 58)
        Me.frContact.TabIndex = 15
        Me.frContact.TabStop = False
        Me.frContact.Text = "4.5 Kontaktstoff-Kategorien"
        Me.frContact.TextOnlyEditable = False
        Me.frContact.TranslateDeleteQuestion = ""
        '
        'tlpContact
        '
        Me.tlpContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpContact.ColumnCount = 6
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.tlpContact.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tlpContact.Controls.Add(Me.coContact3Text, 5, 0)
        Me.tlpContact.Controls.Add(Me.coContact1, 0, 0)
        Me.tlpContact.Controls.Add(Me.coContact3, 4, 0)
        Me.tlpContact.Controls.Add(Me.coContact1Text, 1, 0)
        Me.tlpContact.Controls.Add(Me.coContact2, 2, 0)
        Me.tlpContact.Controls.Add(Me.coContact2Text, 3, 0)
        Me.tlpContact.Location = New System.Drawing.Point(7, 18)
        Me.tlpContact.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpContact.Name = "tlpContact"
        Me.tlpContact.RowCount = 1
        Me.tlpContact.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpContact.Size = New System.Drawing.Size(854, 32)
        Me.tlpContact.TabIndex = 0
        '
        'coContact3Text
        '
        Me.coContact3Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coContact3Text.AutoCompleteInList = True
        Me.coContact3Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContact3Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContact3Text.BackColor = System.Drawing.SystemColors.Window
        Me.coContact3Text.Code = Nothing
        Me.coContact3Text.DropDownListAlternativeDrawMode = False
        Me.coContact3Text.Editable = False
        Me.coContact3Text.FitToGrid = False
        Me.coContact3Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContact3Text.FixLanguage = False
        Me.coContact3Text.FormattingEnabled = True
        Me.coContact3Text.HelpKeyword = Nothing
        Me.coContact3Text.HelpNamespace = Nothing
        Me.coContact3Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContact3Text.HelpString = Nothing
        Me.coContact3Text.LanguageBox = False
        Me.coContact3Text.Location = New System.Drawing.Point(651, 3)
        Me.coContact3Text.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContact3Text.Mark = False
        Me.coContact3Text.Name = "coContact3Text"
        Me.coContact3Text.NoTextSearchPatch = False
        Me.coContact3Text.OldName = ""
        Me.coContact3Text.PrimaryKey = False
        Me.coContact3Text.PrimaryKeyIndex = 0
        Me.coContact3Text.PrimayKeyList = False
        Me.coContact3Text.PrimayKeyListEmptyEntry = False
        Me.coContact3Text.ReadOnly = False
        Me.coContact3Text.ReducedEditable = False
        Me.coContact3Text.ShowHelp = False
        Me.coContact3Text.Size = New System.Drawing.Size(199, 23)
        Me.coContact3Text.SqlStatement = Nothing
        Me.coContact3Text.TabIndex = 5
        Me.coContact3Text.TextOnlyEditable = False
        Me.coContact3Text.ToolTipText = ""
        '
        'coContact1
        '
        Me.coContact1.AutoCompleteInList = True
        Me.coContact1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContact1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContact1.BackColor = System.Drawing.SystemColors.Window
        Me.coContact1.Code = Nothing
        Me.coContact1.DropDownListAlternativeDrawMode = False
        Me.coContact1.Editable = False
        Me.coContact1.FitToGrid = False
        Me.coContact1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContact1.FixLanguage = False
        Me.coContact1.FormattingEnabled = True
        Me.coContact1.HelpKeyword = Nothing
        Me.coContact1.HelpNamespace = Nothing
        Me.coContact1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContact1.HelpString = Nothing
        Me.coContact1.LanguageBox = False
        Me.coContact1.Location = New System.Drawing.Point(4, 3)
        Me.coContact1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContact1.Mark = False
        Me.coContact1.Name = "coContact1"
        Me.coContact1.NoTextSearchPatch = False
        Me.coContact1.OldName = ""
        Me.coContact1.PrimaryKey = False
        Me.coContact1.PrimaryKeyIndex = 0
        Me.coContact1.PrimayKeyList = False
        Me.coContact1.PrimayKeyListEmptyEntry = False
        Me.coContact1.ReadOnly = False
        Me.coContact1.ReducedEditable = False
        Me.coContact1.ShowHelp = False
        Me.coContact1.Size = New System.Drawing.Size(71, 23)
        Me.coContact1.SqlStatement = Nothing
        Me.coContact1.TabIndex = 0
        Me.coContact1.TextOnlyEditable = False
        Me.coContact1.ToolTipText = ""
        '
        'coContact3
        '
        Me.coContact3.AutoCompleteInList = True
        Me.coContact3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContact3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContact3.BackColor = System.Drawing.SystemColors.Window
        Me.coContact3.Code = Nothing
        Me.coContact3.DropDownListAlternativeDrawMode = False
        Me.coContact3.Editable = False
        Me.coContact3.FitToGrid = False
        Me.coContact3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContact3.FixLanguage = False
        Me.coContact3.FormattingEnabled = True
        Me.coContact3.HelpKeyword = Nothing
        Me.coContact3.HelpNamespace = Nothing
        Me.coContact3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContact3.HelpString = Nothing
        Me.coContact3.LanguageBox = False
        Me.coContact3.Location = New System.Drawing.Point(572, 3)
        Me.coContact3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContact3.Mark = False
        Me.coContact3.Name = "coContact3"
        Me.coContact3.NoTextSearchPatch = False
        Me.coContact3.OldName = ""
        Me.coContact3.PrimaryKey = False
        Me.coContact3.PrimaryKeyIndex = 0
        Me.coContact3.PrimayKeyList = False
        Me.coContact3.PrimayKeyListEmptyEntry = False
        Me.coContact3.ReadOnly = False
        Me.coContact3.ReducedEditable = False
        Me.coContact3.ShowHelp = False
        Me.coContact3.Size = New System.Drawing.Size(71, 23)
        Me.coContact3.SqlStatement = Nothing
        Me.coContact3.TabIndex = 4
        Me.coContact3.TextOnlyEditable = False
        Me.coContact3.ToolTipText = ""
        '
        'coContact1Text
        '
        Me.coContact1Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coContact1Text.AutoCompleteInList = True
        Me.coContact1Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContact1Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContact1Text.BackColor = System.Drawing.SystemColors.Window
        Me.coContact1Text.Code = Nothing
        Me.coContact1Text.DropDownListAlternativeDrawMode = False
        Me.coContact1Text.Editable = False
        Me.coContact1Text.FitToGrid = False
        Me.coContact1Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContact1Text.FixLanguage = False
        Me.coContact1Text.FormattingEnabled = True
        Me.coContact1Text.HelpKeyword = Nothing
        Me.coContact1Text.HelpNamespace = Nothing
        Me.coContact1Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContact1Text.HelpString = Nothing
        Me.coContact1Text.LanguageBox = False
        Me.coContact1Text.Location = New System.Drawing.Point(83, 3)
        Me.coContact1Text.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContact1Text.Mark = False
        Me.coContact1Text.Name = "coContact1Text"
        Me.coContact1Text.NoTextSearchPatch = False
        Me.coContact1Text.OldName = ""
        Me.coContact1Text.PrimaryKey = False
        Me.coContact1Text.PrimaryKeyIndex = 0
        Me.coContact1Text.PrimayKeyList = False
        Me.coContact1Text.PrimayKeyListEmptyEntry = False
        Me.coContact1Text.ReadOnly = False
        Me.coContact1Text.ReducedEditable = False
        Me.coContact1Text.ShowHelp = False
        Me.coContact1Text.Size = New System.Drawing.Size(197, 23)
        Me.coContact1Text.SqlStatement = Nothing
        Me.coContact1Text.TabIndex = 1
        Me.coContact1Text.TextOnlyEditable = False
        Me.coContact1Text.ToolTipText = ""
        '
        'coContact2
        '
        Me.coContact2.AutoCompleteInList = True
        Me.coContact2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContact2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContact2.BackColor = System.Drawing.SystemColors.Window
        Me.coContact2.Code = Nothing
        Me.coContact2.DropDownListAlternativeDrawMode = False
        Me.coContact2.Editable = False
        Me.coContact2.FitToGrid = False
        Me.coContact2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContact2.FixLanguage = False
        Me.coContact2.FormattingEnabled = True
        Me.coContact2.HelpKeyword = Nothing
        Me.coContact2.HelpNamespace = Nothing
        Me.coContact2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContact2.HelpString = Nothing
        Me.coContact2.LanguageBox = False
        Me.coContact2.Location = New System.Drawing.Point(288, 3)
        Me.coContact2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContact2.Mark = False
        Me.coContact2.Name = "coContact2"
        Me.coContact2.NoTextSearchPatch = False
        Me.coContact2.OldName = ""
        Me.coContact2.PrimaryKey = False
        Me.coContact2.PrimaryKeyIndex = 0
        Me.coContact2.PrimayKeyList = False
        Me.coContact2.PrimayKeyListEmptyEntry = False
        Me.coContact2.ReadOnly = False
        Me.coContact2.ReducedEditable = False
        Me.coContact2.ShowHelp = False
        Me.coContact2.Size = New System.Drawing.Size(71, 23)
        Me.coContact2.SqlStatement = Nothing
        Me.coContact2.TabIndex = 2
        Me.coContact2.TextOnlyEditable = False
        Me.coContact2.ToolTipText = ""
        '
        'coContact2Text
        '
        Me.coContact2Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coContact2Text.AutoCompleteInList = True
        Me.coContact2Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContact2Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContact2Text.BackColor = System.Drawing.SystemColors.Window
        Me.coContact2Text.Code = Nothing
        Me.coContact2Text.DropDownListAlternativeDrawMode = False
        Me.coContact2Text.Editable = False
        Me.coContact2Text.FitToGrid = False
        Me.coContact2Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContact2Text.FixLanguage = False
        Me.coContact2Text.FormattingEnabled = True
        Me.coContact2Text.HelpKeyword = Nothing
        Me.coContact2Text.HelpNamespace = Nothing
        Me.coContact2Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContact2Text.HelpString = Nothing
        Me.coContact2Text.LanguageBox = False
        Me.coContact2Text.Location = New System.Drawing.Point(367, 3)
        Me.coContact2Text.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContact2Text.Mark = False
        Me.coContact2Text.Name = "coContact2Text"
        Me.coContact2Text.NoTextSearchPatch = False
        Me.coContact2Text.OldName = ""
        Me.coContact2Text.PrimaryKey = False
        Me.coContact2Text.PrimaryKeyIndex = 0
        Me.coContact2Text.PrimayKeyList = False
        Me.coContact2Text.PrimayKeyListEmptyEntry = False
        Me.coContact2Text.ReadOnly = False
        Me.coContact2Text.ReducedEditable = False
        Me.coContact2Text.ShowHelp = False
        Me.coContact2Text.Size = New System.Drawing.Size(197, 23)
        Me.coContact2Text.SqlStatement = Nothing
        Me.coContact2Text.TabIndex = 3
        Me.coContact2Text.TextOnlyEditable = False
        Me.coContact2Text.ToolTipText = ""
        '
        'frJob
        '
        Me.frJob.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frJob.Controls.Add(Me.dfJob2From)
        Me.frJob.Controls.Add(Me.dfJob1From)
        Me.frJob.Controls.Add(Me.dfJob2To)
        Me.frJob.Controls.Add(Me.dfJob1To)
        Me.frJob.Controls.Add(Me.pbJobNorvivex)
        Me.frJob.Controls.Add(Me.pbJob1)
        Me.frJob.Controls.Add(Me.pbJob2)
        Me.frJob.Controls.Add(Me.coChangesSkin1)
        Me.frJob.Controls.Add(Me.lbChangesSkin1)
        Me.frJob.Controls.Add(Me.lbJob1To)
        Me.frJob.Controls.Add(Me.lbJob1From)
        Me.frJob.Controls.Add(Me.lbJob1)
        Me.frJob.Controls.Add(Me.coJob1Text)
        Me.frJob.Controls.Add(Me.coJob1)
        Me.frJob.Controls.Add(Me.coChangesSkin2)
        Me.frJob.Controls.Add(Me.lbChangesSkin2)
        Me.frJob.Controls.Add(Me.lbJob2To)
        Me.frJob.Controls.Add(Me.lbDtaeCurrent)
        Me.frJob.Controls.Add(Me.lbJob2)
        Me.frJob.Controls.Add(Me.coJob2Text)
        Me.frJob.Controls.Add(Me.coJob2)
        Me.frJob.Editable = False
        Me.frJob.FitToGrid = False
        Me.frJob.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frJob.FixLanguage = False
        Me.frJob.Glass = False
        Me.frJob.Location = New System.Drawing.Point(4, 188)
        Me.frJob.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frJob.Mark = False
        Me.frJob.Name = "frJob"
        Me.frJob.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frJob.ReducedEditable = False
        Me.frJob.Root = False
        Me.frJob.Size = New System.Drawing.Size(868, 141)
        Me.frJob.TabIndex = 14
        Me.frJob.TabStop = False
        Me.frJob.Text = "Informationen zum Beruf"
        Me.frJob.TextOnlyEditable = False
        Me.frJob.TranslateDeleteQuestion = ""
        '
        'dfJob2From
        '
        Me.dfJob2From.AutoTime = False
        Me.dfJob2From.BackColor = System.Drawing.SystemColors.Window
        Me.dfJob2From.Code = Nothing
        Me.dfJob2From.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfJob2From.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfJob2From.Editable = False
        Me.dfJob2From.ErrorProvider = True
        Me.dfJob2From.FieldType = Controls1.DataField.eFieldType2.Memo
        Me.dfJob2From.FitToGrid = False
        Me.dfJob2From.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfJob2From.FixLanguage = False
        Me.dfJob2From.Format = ""
        Me.dfJob2From.HelpKeyword = Nothing
        Me.dfJob2From.HelpNamespace = Nothing
        Me.dfJob2From.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfJob2From.HelpString = Nothing
        Me.dfJob2From.Location = New System.Drawing.Point(178, 108)
        Me.dfJob2From.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfJob2From.Mark = False
        Me.dfJob2From.Mask = ""
        Me.dfJob2From.MaxLength = 8
        Me.dfJob2From.MaxValue = 0R
        Me.dfJob2From.MinValue = 0R
        Me.dfJob2From.Name = "dfJob2From"
        Me.dfJob2From.OldName = ""
        Me.dfJob2From.PrimaryKey = False
        Me.dfJob2From.PrimaryKeyIndex = 0
        Me.dfJob2From.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfJob2From.ReadOnlyField = False
        Me.dfJob2From.ReducedEditable = False
        Me.dfJob2From.ShowHelp = False
        Me.dfJob2From.Size = New System.Drawing.Size(102, 23)
        Me.dfJob2From.SubMask = ""
        Me.dfJob2From.TabIndex = 16
        Me.dfJob2From.TextOnlyEditable = False
        Me.dfJob2From.ToolTipText = ""
        Me.dfJob2From.Valence = 0
        Me.dfJob2From.Value = ""
        '
        'dfJob1From
        '
        Me.dfJob1From.AutoTime = False
        Me.dfJob1From.BackColor = System.Drawing.SystemColors.Window
        Me.dfJob1From.Code = Nothing
        Me.dfJob1From.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfJob1From.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfJob1From.Editable = False
        Me.dfJob1From.ErrorProvider = True
        Me.dfJob1From.FieldType = Controls1.DataField.eFieldType2.Memo
        Me.dfJob1From.FitToGrid = False
        Me.dfJob1From.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfJob1From.FixLanguage = False
        Me.dfJob1From.Format = ""
        Me.dfJob1From.HelpKeyword = Nothing
        Me.dfJob1From.HelpNamespace = Nothing
        Me.dfJob1From.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfJob1From.HelpString = Nothing
        Me.dfJob1From.Location = New System.Drawing.Point(178, 48)
        Me.dfJob1From.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfJob1From.Mark = False
        Me.dfJob1From.Mask = ""
        Me.dfJob1From.MaxLength = 8
        Me.dfJob1From.MaxValue = 0R
        Me.dfJob1From.MinValue = 0R
        Me.dfJob1From.Name = "dfJob1From"
        Me.dfJob1From.OldName = ""
        Me.dfJob1From.PrimaryKey = False
        Me.dfJob1From.PrimaryKeyIndex = 0
        Me.dfJob1From.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfJob1From.ReadOnlyField = False
        Me.dfJob1From.ReducedEditable = False
        Me.dfJob1From.ShowHelp = False
        Me.dfJob1From.Size = New System.Drawing.Size(102, 23)
        Me.dfJob1From.SubMask = ""
        Me.dfJob1From.TabIndex = 6
        Me.dfJob1From.TextOnlyEditable = False
        Me.dfJob1From.ToolTipText = ""
        Me.dfJob1From.Valence = 0
        Me.dfJob1From.Value = ""
        '
        'dfJob2To
        '
        Me.dfJob2To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfJob2To.AutoTime = False
        Me.dfJob2To.BackColor = System.Drawing.SystemColors.Window
        Me.dfJob2To.Code = Nothing
        Me.dfJob2To.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfJob2To.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfJob2To.Editable = False
        Me.dfJob2To.ErrorProvider = True
        Me.dfJob2To.FieldType = Controls1.DataField.eFieldType2.Memo
        Me.dfJob2To.FitToGrid = False
        Me.dfJob2To.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfJob2To.FixLanguage = False
        Me.dfJob2To.Format = ""
        Me.dfJob2To.HelpKeyword = Nothing
        Me.dfJob2To.HelpNamespace = Nothing
        Me.dfJob2To.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfJob2To.HelpString = Nothing
        Me.dfJob2To.Location = New System.Drawing.Point(467, 108)
        Me.dfJob2To.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfJob2To.Mark = False
        Me.dfJob2To.Mask = ""
        Me.dfJob2To.MaxLength = 8
        Me.dfJob2To.MaxValue = 0R
        Me.dfJob2To.MinValue = 0R
        Me.dfJob2To.Name = "dfJob2To"
        Me.dfJob2To.OldName = ""
        Me.dfJob2To.PrimaryKey = False
        Me.dfJob2To.PrimaryKeyIndex = 0
        Me.dfJob2To.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfJob2To.ReadOnlyField = False
        Me.dfJob2To.ReducedEditable = False
        Me.dfJob2To.ShowHelp = False
        Me.dfJob2To.Size = New System.Drawing.Size(102, 23)
        Me.dfJob2To.SubMask = ""
        Me.dfJob2To.TabIndex = 18
        Me.dfJob2To.TextOnlyEditable = False
        Me.dfJob2To.ToolTipText = ""
        Me.dfJob2To.Valence = 0
        Me.dfJob2To.Value = ""
        '
        'dfJob1To
        '
        Me.dfJob1To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfJob1To.AutoTime = False
        Me.dfJob1To.BackColor = System.Drawing.SystemColors.Control
        Me.dfJob1To.Code = Nothing
        Me.dfJob1To.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfJob1To.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfJob1To.Editable = False
        Me.dfJob1To.ErrorProvider = True
        Me.dfJob1To.FieldType = Controls1.DataField.eFieldType2.Memo
        Me.dfJob1To.FitToGrid = False
        Me.dfJob1To.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfJob1To.FixLanguage = False
        Me.dfJob1To.Format = ""
        Me.dfJob1To.HelpKeyword = Nothing
        Me.dfJob1To.HelpNamespace = Nothing
        Me.dfJob1To.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfJob1To.HelpString = Nothing
        Me.dfJob1To.Location = New System.Drawing.Point(467, 47)
        Me.dfJob1To.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfJob1To.Mark = False
        Me.dfJob1To.Mask = ""
        Me.dfJob1To.MaxValue = 0R
        Me.dfJob1To.MinValue = 0R
        Me.dfJob1To.Name = "dfJob1To"
        Me.dfJob1To.OldName = ""
        Me.dfJob1To.PrimaryKey = False
        Me.dfJob1To.PrimaryKeyIndex = 0
        Me.dfJob1To.ReadOnly = True
        Me.dfJob1To.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfJob1To.ReadOnlyField = True
        Me.dfJob1To.ReducedEditable = False
        Me.dfJob1To.ShowHelp = False
        Me.dfJob1To.Size = New System.Drawing.Size(102, 23)
        Me.dfJob1To.SubMask = ""
        Me.dfJob1To.TabIndex = 8
        Me.dfJob1To.TextOnlyEditable = False
        Me.dfJob1To.ToolTipText = ""
        Me.dfJob1To.Valence = 0
        Me.dfJob1To.Value = ""
        '
        'pbJobNorvivex
        '
        Me.pbJobNorvivex.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbJobNorvivex.AutoEllipsis = True
        Me.pbJobNorvivex.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbJobNorvivex.Code = Nothing
        Me.pbJobNorvivex.Editable = False
        Me.pbJobNorvivex.File = Nothing
        Me.pbJobNorvivex.FileFilter = Nothing
        Me.pbJobNorvivex.FitToGrid = False
        Me.pbJobNorvivex.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbJobNorvivex.FixLanguage = False
        Me.pbJobNorvivex.HelpKeyword = Nothing
        Me.pbJobNorvivex.HelpNamespace = ""
        Me.pbJobNorvivex.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbJobNorvivex.HelpString = ""
        Me.pbJobNorvivex.Location = New System.Drawing.Point(718, 16)
        Me.pbJobNorvivex.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbJobNorvivex.Mark = False
        Me.pbJobNorvivex.Name = "pbJobNorvivex"
        Me.pbJobNorvivex.Picture = Controls1.PushButton.ePicture.User
        Me.pbJobNorvivex.ReducedEditable = False
        Me.pbJobNorvivex.Report = Nothing
        Me.pbJobNorvivex.ShowHelp = False
        Me.pbJobNorvivex.Size = New System.Drawing.Size(130, 28)
        Me.pbJobNorvivex.TabIndex = 4
        Me.pbJobNorvivex.Text = "&Norvivex-Berufe"
        Me.pbJobNorvivex.TextOnlyEditable = False
        Me.pbJobNorvivex.ToolTipText = ""
        Me.pbJobNorvivex.TransparentColor = "#D4D0C8"
        Me.pbJobNorvivex.UserdefindPicture = Nothing
        Me.pbJobNorvivex.UseVisualStyleBackColor = True
        Me.pbJobNorvivex.Valence = 0
        '
        'pbJob1
        '
        Me.pbJob1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbJob1.AutoEllipsis = True
        Me.pbJob1.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbJob1.Code = Nothing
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
        Me.pbJob1.Location = New System.Drawing.Point(576, 16)
        Me.pbJob1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbJob1.Mark = False
        Me.pbJob1.Name = "pbJob1"
        Me.pbJob1.Picture = Controls1.PushButton.ePicture.User
        Me.pbJob1.ReducedEditable = False
        Me.pbJob1.Report = Nothing
        Me.pbJob1.ShowHelp = False
        Me.pbJob1.Size = New System.Drawing.Size(130, 28)
        Me.pbJob1.TabIndex = 3
        Me.pbJob1.Text = "&Filter Berufssuche"
        Me.pbJob1.TextOnlyEditable = False
        Me.pbJob1.ToolTipText = ""
        Me.pbJob1.TransparentColor = "#D4D0C8"
        Me.pbJob1.UserdefindPicture = Nothing
        Me.pbJob1.UseVisualStyleBackColor = True
        Me.pbJob1.Valence = 0
        '
        'pbJob2
        '
        Me.pbJob2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbJob2.AutoEllipsis = True
        Me.pbJob2.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbJob2.Code = Nothing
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
        Me.pbJob2.Location = New System.Drawing.Point(576, 77)
        Me.pbJob2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbJob2.Mark = False
        Me.pbJob2.Name = "pbJob2"
        Me.pbJob2.Picture = Controls1.PushButton.ePicture.User
        Me.pbJob2.ReducedEditable = False
        Me.pbJob2.Report = Nothing
        Me.pbJob2.ShowHelp = False
        Me.pbJob2.Size = New System.Drawing.Size(130, 28)
        Me.pbJob2.TabIndex = 14
        Me.pbJob2.Text = "Filter &Berufssuche"
        Me.pbJob2.TextOnlyEditable = False
        Me.pbJob2.ToolTipText = ""
        Me.pbJob2.TransparentColor = "#D4D0C8"
        Me.pbJob2.UserdefindPicture = Nothing
        Me.pbJob2.UseVisualStyleBackColor = True
        Me.pbJob2.Valence = 0
        '
        'coChangesSkin1
        '
        Me.coChangesSkin1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coChangesSkin1.AutoCompleteInList = True
        Me.coChangesSkin1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coChangesSkin1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coChangesSkin1.BackColor = System.Drawing.SystemColors.Window
        Me.coChangesSkin1.Code = Nothing
        Me.coChangesSkin1.DropDownListAlternativeDrawMode = False
        Me.coChangesSkin1.Editable = False
        Me.coChangesSkin1.FitToGrid = False
        Me.coChangesSkin1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coChangesSkin1.FixLanguage = False
        Me.coChangesSkin1.FormattingEnabled = True
        Me.coChangesSkin1.HelpKeyword = Nothing
        Me.coChangesSkin1.HelpNamespace = Nothing
        Me.coChangesSkin1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coChangesSkin1.HelpString = Nothing
        Me.coChangesSkin1.LanguageBox = False
        Me.coChangesSkin1.Location = New System.Drawing.Point(744, 47)
        Me.coChangesSkin1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coChangesSkin1.Mark = False
        Me.coChangesSkin1.Name = "coChangesSkin1"
        Me.coChangesSkin1.NoTextSearchPatch = False
        Me.coChangesSkin1.OldName = ""
        Me.coChangesSkin1.PrimaryKey = False
        Me.coChangesSkin1.PrimaryKeyIndex = 0
        Me.coChangesSkin1.PrimayKeyList = False
        Me.coChangesSkin1.PrimayKeyListEmptyEntry = False
        Me.coChangesSkin1.ReadOnly = False
        Me.coChangesSkin1.ReducedEditable = False
        Me.coChangesSkin1.ShowHelp = False
        Me.coChangesSkin1.Size = New System.Drawing.Size(102, 23)
        Me.coChangesSkin1.SqlStatement = Nothing
        Me.coChangesSkin1.TabIndex = 10
        Me.coChangesSkin1.TextOnlyEditable = False
        Me.coChangesSkin1.ToolTipText = ""
        '
        'lbChangesSkin1
        '
        Me.lbChangesSkin1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbChangesSkin1.AutoEllipsis = True
        Me.lbChangesSkin1.Editable = False
        Me.lbChangesSkin1.FitToGrid = False
        Me.lbChangesSkin1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbChangesSkin1.FixLanguage = False
        Me.lbChangesSkin1.Glass = False
        Me.lbChangesSkin1.Heading = False
        Me.lbChangesSkin1.HelpKeyword = Nothing
        Me.lbChangesSkin1.HelpNamespace = Nothing
        Me.lbChangesSkin1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbChangesSkin1.HelpString = Nothing
        Me.lbChangesSkin1.Location = New System.Drawing.Point(573, 52)
        Me.lbChangesSkin1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbChangesSkin1.Mark = False
        Me.lbChangesSkin1.Name = "lbChangesSkin1"
        Me.lbChangesSkin1.ReducedEditable = False
        Me.lbChangesSkin1.ShowHelp = False
        Me.lbChangesSkin1.Size = New System.Drawing.Size(166, 18)
        Me.lbChangesSkin1.TabIndex = 9
        Me.lbChangesSkin1.Text = "Hautveränderungen dabei?"
        Me.lbChangesSkin1.TextOnlyEditable = False
        '
        'lbJob1To
        '
        Me.lbJob1To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbJob1To.AutoEllipsis = True
        Me.lbJob1To.Editable = False
        Me.lbJob1To.FitToGrid = False
        Me.lbJob1To.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJob1To.FixLanguage = False
        Me.lbJob1To.Glass = False
        Me.lbJob1To.Heading = False
        Me.lbJob1To.HelpKeyword = Nothing
        Me.lbJob1To.HelpNamespace = Nothing
        Me.lbJob1To.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJob1To.HelpString = Nothing
        Me.lbJob1To.Location = New System.Drawing.Point(373, 50)
        Me.lbJob1To.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbJob1To.Mark = False
        Me.lbJob1To.Name = "lbJob1To"
        Me.lbJob1To.ReducedEditable = False
        Me.lbJob1To.ShowHelp = False
        Me.lbJob1To.Size = New System.Drawing.Size(86, 18)
        Me.lbJob1To.TabIndex = 7
        Me.lbJob1To.Text = "Ausgeübt bis"
        Me.lbJob1To.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbJob1To.TextOnlyEditable = False
        '
        'lbJob1From
        '
        Me.lbJob1From.AutoEllipsis = True
        Me.lbJob1From.Editable = False
        Me.lbJob1From.FitToGrid = False
        Me.lbJob1From.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJob1From.FixLanguage = False
        Me.lbJob1From.Glass = False
        Me.lbJob1From.Heading = False
        Me.lbJob1From.HelpKeyword = Nothing
        Me.lbJob1From.HelpNamespace = Nothing
        Me.lbJob1From.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJob1From.HelpString = Nothing
        Me.lbJob1From.Location = New System.Drawing.Point(18, 52)
        Me.lbJob1From.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbJob1From.Mark = False
        Me.lbJob1From.Name = "lbJob1From"
        Me.lbJob1From.ReducedEditable = False
        Me.lbJob1From.ShowHelp = False
        Me.lbJob1From.Size = New System.Drawing.Size(154, 18)
        Me.lbJob1From.TabIndex = 5
        Me.lbJob1From.Text = "4.2. Ausgeübt seit"
        Me.lbJob1From.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbJob1From.TextOnlyEditable = False
        '
        'lbJob1
        '
        Me.lbJob1.AutoEllipsis = True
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
        Me.lbJob1.Location = New System.Drawing.Point(7, 22)
        Me.lbJob1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbJob1.Mark = False
        Me.lbJob1.Name = "lbJob1"
        Me.lbJob1.ReducedEditable = False
        Me.lbJob1.ShowHelp = False
        Me.lbJob1.Size = New System.Drawing.Size(164, 18)
        Me.lbJob1.TabIndex = 0
        Me.lbJob1.Text = "4.1. Aktueller 1. Beruf"
        Me.lbJob1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbJob1.TextOnlyEditable = False
        '
        'coJob1Text
        '
        Me.coJob1Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob1Text.AutoCompleteInList = True
        Me.coJob1Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob1Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob1Text.BackColor = System.Drawing.SystemColors.Window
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
        Me.coJob1Text.Location = New System.Drawing.Point(288, 18)
        Me.coJob1Text.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.coJob1Text.Size = New System.Drawing.Size(280, 23)
        Me.coJob1Text.SqlStatement = Nothing
        Me.coJob1Text.TabIndex = 2
        Me.coJob1Text.TextOnlyEditable = False
        Me.coJob1Text.ToolTipText = ""
        '
        'coJob1
        '
        Me.coJob1.AutoCompleteInList = True
        Me.coJob1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob1.BackColor = System.Drawing.SystemColors.Window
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
        Me.coJob1.Location = New System.Drawing.Point(178, 18)
        Me.coJob1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.coJob1.Size = New System.Drawing.Size(102, 23)
        Me.coJob1.SqlStatement = Nothing
        Me.coJob1.TabIndex = 1
        Me.coJob1.TextOnlyEditable = False
        Me.coJob1.ToolTipText = ""
        '
        'coChangesSkin2
        '
        Me.coChangesSkin2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coChangesSkin2.AutoCompleteInList = True
        Me.coChangesSkin2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coChangesSkin2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coChangesSkin2.BackColor = System.Drawing.SystemColors.Window
        Me.coChangesSkin2.Code = Nothing
        Me.coChangesSkin2.DropDownListAlternativeDrawMode = False
        Me.coChangesSkin2.Editable = False
        Me.coChangesSkin2.FitToGrid = False
        Me.coChangesSkin2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coChangesSkin2.FixLanguage = False
        Me.coChangesSkin2.FormattingEnabled = True
        Me.coChangesSkin2.HelpKeyword = Nothing
        Me.coChangesSkin2.HelpNamespace = Nothing
        Me.coChangesSkin2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coChangesSkin2.HelpString = Nothing
        Me.coChangesSkin2.LanguageBox = False
        Me.coChangesSkin2.Location = New System.Drawing.Point(744, 108)
        Me.coChangesSkin2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coChangesSkin2.Mark = False
        Me.coChangesSkin2.Name = "coChangesSkin2"
        Me.coChangesSkin2.NoTextSearchPatch = False
        Me.coChangesSkin2.OldName = ""
        Me.coChangesSkin2.PrimaryKey = False
        Me.coChangesSkin2.PrimaryKeyIndex = 0
        Me.coChangesSkin2.PrimayKeyList = False
        Me.coChangesSkin2.PrimayKeyListEmptyEntry = False
        Me.coChangesSkin2.ReadOnly = False
        Me.coChangesSkin2.ReducedEditable = False
        Me.coChangesSkin2.ShowHelp = False
        Me.coChangesSkin2.Size = New System.Drawing.Size(102, 23)
        Me.coChangesSkin2.SqlStatement = Nothing
        Me.coChangesSkin2.TabIndex = 20
        Me.coChangesSkin2.TextOnlyEditable = False
        Me.coChangesSkin2.ToolTipText = ""
        '
        'lbChangesSkin2
        '
        Me.lbChangesSkin2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbChangesSkin2.AutoEllipsis = True
        Me.lbChangesSkin2.Editable = False
        Me.lbChangesSkin2.FitToGrid = False
        Me.lbChangesSkin2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbChangesSkin2.FixLanguage = False
        Me.lbChangesSkin2.Glass = False
        Me.lbChangesSkin2.Heading = False
        Me.lbChangesSkin2.HelpKeyword = Nothing
        Me.lbChangesSkin2.HelpNamespace = Nothing
        Me.lbChangesSkin2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbChangesSkin2.HelpString = Nothing
        Me.lbChangesSkin2.Location = New System.Drawing.Point(573, 113)
        Me.lbChangesSkin2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbChangesSkin2.Mark = False
        Me.lbChangesSkin2.Name = "lbChangesSkin2"
        Me.lbChangesSkin2.ReducedEditable = False
        Me.lbChangesSkin2.ShowHelp = False
        Me.lbChangesSkin2.Size = New System.Drawing.Size(166, 18)
        Me.lbChangesSkin2.TabIndex = 19
        Me.lbChangesSkin2.Text = "Hautveränderungen dabei?"
        Me.lbChangesSkin2.TextOnlyEditable = False
        '
        'lbJob2To
        '
        Me.lbJob2To.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbJob2To.AutoEllipsis = True
        Me.lbJob2To.Editable = False
        Me.lbJob2To.FitToGrid = False
        Me.lbJob2To.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbJob2To.FixLanguage = False
        Me.lbJob2To.Glass = False
        Me.lbJob2To.Heading = False
        Me.lbJob2To.HelpKeyword = Nothing
        Me.lbJob2To.HelpNamespace = Nothing
        Me.lbJob2To.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbJob2To.HelpString = Nothing
        Me.lbJob2To.Location = New System.Drawing.Point(377, 111)
        Me.lbJob2To.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbJob2To.Mark = False
        Me.lbJob2To.Name = "lbJob2To"
        Me.lbJob2To.ReducedEditable = False
        Me.lbJob2To.ShowHelp = False
        Me.lbJob2To.Size = New System.Drawing.Size(83, 18)
        Me.lbJob2To.TabIndex = 17
        Me.lbJob2To.Text = "Ausgeübt bis"
        Me.lbJob2To.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbJob2To.TextOnlyEditable = False
        '
        'lbDtaeCurrent
        '
        Me.lbDtaeCurrent.AutoEllipsis = True
        Me.lbDtaeCurrent.Editable = False
        Me.lbDtaeCurrent.FitToGrid = False
        Me.lbDtaeCurrent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDtaeCurrent.FixLanguage = False
        Me.lbDtaeCurrent.Glass = False
        Me.lbDtaeCurrent.Heading = False
        Me.lbDtaeCurrent.HelpKeyword = Nothing
        Me.lbDtaeCurrent.HelpNamespace = Nothing
        Me.lbDtaeCurrent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDtaeCurrent.HelpString = Nothing
        Me.lbDtaeCurrent.Location = New System.Drawing.Point(18, 113)
        Me.lbDtaeCurrent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDtaeCurrent.Mark = False
        Me.lbDtaeCurrent.Name = "lbDtaeCurrent"
        Me.lbDtaeCurrent.ReducedEditable = False
        Me.lbDtaeCurrent.ShowHelp = False
        Me.lbDtaeCurrent.Size = New System.Drawing.Size(154, 18)
        Me.lbDtaeCurrent.TabIndex = 15
        Me.lbDtaeCurrent.Text = "4.4. Ausgeübt seit"
        Me.lbDtaeCurrent.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbDtaeCurrent.TextOnlyEditable = False
        '
        'lbJob2
        '
        Me.lbJob2.AutoEllipsis = True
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
        Me.lbJob2.Location = New System.Drawing.Point(7, 83)
        Me.lbJob2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbJob2.Mark = False
        Me.lbJob2.Name = "lbJob2"
        Me.lbJob2.ReducedEditable = False
        Me.lbJob2.ShowHelp = False
        Me.lbJob2.Size = New System.Drawing.Size(164, 18)
        Me.lbJob2.TabIndex = 11
        Me.lbJob2.Text = "4.3. Weiterer 2. Beruf"
        Me.lbJob2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbJob2.TextOnlyEditable = False
        '
        'coJob2Text
        '
        Me.coJob2Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coJob2Text.AutoCompleteInList = True
        Me.coJob2Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob2Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob2Text.BackColor = System.Drawing.SystemColors.Window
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
        Me.coJob2Text.Location = New System.Drawing.Point(288, 80)
        Me.coJob2Text.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.coJob2Text.Size = New System.Drawing.Size(280, 23)
        Me.coJob2Text.SqlStatement = Nothing
        Me.coJob2Text.TabIndex = 13
        Me.coJob2Text.TextOnlyEditable = False
        Me.coJob2Text.ToolTipText = ""
        '
        'coJob2
        '
        Me.coJob2.AutoCompleteInList = True
        Me.coJob2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coJob2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coJob2.BackColor = System.Drawing.SystemColors.Window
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
        Me.coJob2.Location = New System.Drawing.Point(178, 80)
        Me.coJob2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.coJob2.Size = New System.Drawing.Size(102, 23)
        Me.coJob2.SqlStatement = Nothing
        Me.coJob2.TabIndex = 12
        Me.coJob2.TextOnlyEditable = False
        Me.coJob2.ToolTipText = ""
        '
        'lbConsultation
        '
        Me.lbConsultation.AutoEllipsis = True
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
        Me.lbConsultation.Location = New System.Drawing.Point(4, 14)
        Me.lbConsultation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbConsultation.Mark = False
        Me.lbConsultation.Name = "lbConsultation"
        Me.lbConsultation.ReducedEditable = False
        Me.lbConsultation.ShowHelp = False
        Me.lbConsultation.Size = New System.Drawing.Size(168, 18)
        Me.lbConsultation.TabIndex = 0
        Me.lbConsultation.Text = "1. Untersuchungsdatum"
        Me.lbConsultation.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbConsultation.TextOnlyEditable = False
        '
        'coRhinAllergica
        '
        Me.coRhinAllergica.AutoCompleteInList = True
        Me.coRhinAllergica.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coRhinAllergica.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coRhinAllergica.BackColor = System.Drawing.SystemColors.Window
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
        Me.coRhinAllergica.Location = New System.Drawing.Point(182, 45)
        Me.coRhinAllergica.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.coRhinAllergica.Size = New System.Drawing.Size(111, 23)
        Me.coRhinAllergica.SqlStatement = Nothing
        Me.coRhinAllergica.TabIndex = 5
        Me.coRhinAllergica.TextOnlyEditable = False
        Me.coRhinAllergica.ToolTipText = ""
        '
        'coAtopDermatitis
        '
        Me.coAtopDermatitis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coAtopDermatitis.AutoCompleteInList = True
        Me.coAtopDermatitis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coAtopDermatitis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coAtopDermatitis.BackColor = System.Drawing.SystemColors.Window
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
        Me.coAtopDermatitis.Location = New System.Drawing.Point(748, 9)
        Me.coAtopDermatitis.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.coAtopDermatitis.Size = New System.Drawing.Size(102, 23)
        Me.coAtopDermatitis.SqlStatement = Nothing
        Me.coAtopDermatitis.TabIndex = 3
        Me.coAtopDermatitis.TextOnlyEditable = False
        Me.coAtopDermatitis.ToolTipText = ""
        '
        'lbAtopDermatitis
        '
        Me.lbAtopDermatitis.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbAtopDermatitis.AutoEllipsis = True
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
        Me.lbAtopDermatitis.Location = New System.Drawing.Point(427, 10)
        Me.lbAtopDermatitis.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAtopDermatitis.Mark = False
        Me.lbAtopDermatitis.Name = "lbAtopDermatitis"
        Me.lbAtopDermatitis.ReducedEditable = False
        Me.lbAtopDermatitis.ShowHelp = False
        Me.lbAtopDermatitis.Size = New System.Drawing.Size(299, 23)
        Me.lbAtopDermatitis.TabIndex = 2
        Me.lbAtopDermatitis.Text = "2.1. Atopische Dermatitis"
        Me.lbAtopDermatitis.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbAtopDermatitis.TextOnlyEditable = False
        '
        'lbRhinAllergica
        '
        Me.lbRhinAllergica.AutoEllipsis = True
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
        Me.lbRhinAllergica.Location = New System.Drawing.Point(14, 45)
        Me.lbRhinAllergica.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRhinAllergica.Mark = False
        Me.lbRhinAllergica.Name = "lbRhinAllergica"
        Me.lbRhinAllergica.ReducedEditable = False
        Me.lbRhinAllergica.ShowHelp = False
        Me.lbRhinAllergica.Size = New System.Drawing.Size(158, 18)
        Me.lbRhinAllergica.TabIndex = 4
        Me.lbRhinAllergica.Text = "2.2. Rhinitis allergica"
        Me.lbRhinAllergica.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbRhinAllergica.TextOnlyEditable = False
        '
        'lbAllerAstma
        '
        Me.lbAllerAstma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbAllerAstma.AutoEllipsis = True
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
        Me.lbAllerAstma.Location = New System.Drawing.Point(427, 45)
        Me.lbAllerAstma.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAllerAstma.Mark = False
        Me.lbAllerAstma.Name = "lbAllerAstma"
        Me.lbAllerAstma.ReducedEditable = False
        Me.lbAllerAstma.ShowHelp = False
        Me.lbAllerAstma.Size = New System.Drawing.Size(299, 23)
        Me.lbAllerAstma.TabIndex = 6
        Me.lbAllerAstma.Text = "2.3. Allergisches Asthma bronchiale"
        Me.lbAllerAstma.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbAllerAstma.TextOnlyEditable = False
        '
        'lbAtropie
        '
        Me.lbAtropie.AutoEllipsis = True
        Me.lbAtropie.Editable = False
        Me.lbAtropie.FitToGrid = False
        Me.lbAtropie.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAtropie.FixLanguage = False
        Me.lbAtropie.Glass = False
        Me.lbAtropie.Heading = False
        Me.lbAtropie.HelpKeyword = Nothing
        Me.lbAtropie.HelpNamespace = Nothing
        Me.lbAtropie.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAtropie.HelpString = Nothing
        Me.lbAtropie.Location = New System.Drawing.Point(14, 80)
        Me.lbAtropie.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAtropie.Mark = False
        Me.lbAtropie.Name = "lbAtropie"
        Me.lbAtropie.ReducedEditable = False
        Me.lbAtropie.ShowHelp = False
        Me.lbAtropie.Size = New System.Drawing.Size(158, 18)
        Me.lbAtropie.TabIndex = 8
        Me.lbAtropie.Text = "3. Atopie-Score"
        Me.lbAtropie.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbAtropie.TextOnlyEditable = False
        '
        'coAllerAstma
        '
        Me.coAllerAstma.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coAllerAstma.AutoCompleteInList = True
        Me.coAllerAstma.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coAllerAstma.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coAllerAstma.BackColor = System.Drawing.SystemColors.Window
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
        Me.coAllerAstma.Location = New System.Drawing.Point(748, 44)
        Me.coAllerAstma.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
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
        Me.coAllerAstma.Size = New System.Drawing.Size(102, 23)
        Me.coAllerAstma.SqlStatement = Nothing
        Me.coAllerAstma.TabIndex = 7
        Me.coAllerAstma.TextOnlyEditable = False
        Me.coAllerAstma.ToolTipText = ""
        '
        'dtpConsultation
        '
        Me.dtpConsultation.Code = Nothing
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
        Me.dtpConsultation.Location = New System.Drawing.Point(182, 10)
        Me.dtpConsultation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpConsultation.Mark = False
        Me.dtpConsultation.Name = "dtpConsultation"
        Me.dtpConsultation.OldName = Nothing
        Me.dtpConsultation.PrimaryKey = False
        Me.dtpConsultation.PrimaryKeyIndex = 0
        Me.dtpConsultation.ReducedEditable = False
        Me.dtpConsultation.ShowHelp = False
        Me.dtpConsultation.Size = New System.Drawing.Size(111, 23)
        Me.dtpConsultation.TabIndex = 1
        Me.dtpConsultation.TextOnlyEditable = False
        Me.dtpConsultation.ToolTipText = ""
        Me.dtpConsultation.UserPaint = False
        '
        'lbAtropie2
        '
        Me.lbAtropie2.AutoEllipsis = True
        Me.lbAtropie2.Editable = False
        Me.lbAtropie2.FitToGrid = False
        Me.lbAtropie2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAtropie2.FixLanguage = False
        Me.lbAtropie2.Glass = False
        Me.lbAtropie2.Heading = False
        Me.lbAtropie2.HelpKeyword = Nothing
        Me.lbAtropie2.HelpNamespace = Nothing
        Me.lbAtropie2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAtropie2.HelpString = Nothing
        Me.lbAtropie2.Location = New System.Drawing.Point(298, 80)
        Me.lbAtropie2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbAtropie2.Mark = False
        Me.lbAtropie2.Name = "lbAtropie2"
        Me.lbAtropie2.ReducedEditable = False
        Me.lbAtropie2.ShowHelp = False
        Me.lbAtropie2.Size = New System.Drawing.Size(54, 18)
        Me.lbAtropie2.TabIndex = 10
        Me.lbAtropie2.Text = "Punkte"
        Me.lbAtropie2.TextOnlyEditable = False
        '
        'lbEditor
        '
        Me.lbEditor.AutoEllipsis = True
        Me.lbEditor.Editable = False
        Me.lbEditor.FitToGrid = False
        Me.lbEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEditor.FixLanguage = False
        Me.lbEditor.Glass = False
        Me.lbEditor.Heading = False
        Me.lbEditor.HelpKeyword = Nothing
        Me.lbEditor.HelpNamespace = Nothing
        Me.lbEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEditor.HelpString = Nothing
        Me.lbEditor.Location = New System.Drawing.Point(380, 77)
        Me.lbEditor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbEditor.Mark = False
        Me.lbEditor.Name = "lbEditor"
        Me.lbEditor.ReducedEditable = False
        Me.lbEditor.ShowHelp = False
        Me.lbEditor.Size = New System.Drawing.Size(251, 21)
        Me.lbEditor.TabIndex = 11
        Me.lbEditor.Text = "3.1. Brief an Textbaustein"
        Me.lbEditor.TextOnlyEditable = False
        '
        'nuAtropie
        '
        Me.nuAtropie.Code = Nothing
        Me.nuAtropie.Editable = False
        Me.nuAtropie.FitToGrid = False
        Me.nuAtropie.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nuAtropie.FixLanguage = False
        Me.nuAtropie.HelpKeyword = Nothing
        Me.nuAtropie.HelpNamespace = Nothing
        Me.nuAtropie.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nuAtropie.HelpString = Nothing
        Me.nuAtropie.LanguageBox = False
        Me.nuAtropie.Location = New System.Drawing.Point(182, 77)
        Me.nuAtropie.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.nuAtropie.Mark = False
        Me.nuAtropie.Name = "nuAtropie"
        Me.nuAtropie.OldName = ""
        Me.nuAtropie.ReducedEditable = False
        Me.nuAtropie.SelectedText = ""
        Me.nuAtropie.SelectionLength = 0
        Me.nuAtropie.SelectionStart = 0
        Me.nuAtropie.ShowHelp = False
        Me.nuAtropie.Size = New System.Drawing.Size(112, 23)
        Me.nuAtropie.TabIndex = 9
        Me.nuAtropie.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nuAtropie.TextOnlyEditable = False
        Me.nuAtropie.ToolTipText = ""
        '
        'dfEditor
        '
        Me.dfEditor.AcceptsTab = True
        Me.dfEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfEditor.Code = Nothing
        Me.dfEditor.ContextMenuStrip = Me.mnuContext
        Me.dfEditor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfEditor.Editable = False
        Me.dfEditor.FitToGrid = False
        Me.dfEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfEditor.HelpKeyword = Nothing
        Me.dfEditor.HelpNamespace = Nothing
        Me.dfEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfEditor.HelpString = Nothing
        Me.dfEditor.Location = New System.Drawing.Point(384, 108)
        Me.dfEditor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfEditor.Mark = False
        Me.dfEditor.Name = "dfEditor"
        Me.dfEditor.OldName = ""
        Me.dfEditor.ReducedEditable = False
        Me.dfEditor.ShowHelp = False
        Me.dfEditor.Size = New System.Drawing.Size(466, 78)
        Me.dfEditor.TabIndex = 13
        Me.dfEditor.Text = ""
        Me.dfEditor.WordWrap = False
        '
        'mnuContext
        '
        Me.mnuContext.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUndo, Me.mnuRedo, Me.mnuSeparator3, Me.mnuCut, Me.mnuCopy, Me.mnuInsert, Me.mnuDelete, Me.mnuSeparator9, Me.mnuSelectAll})
        Me.mnuContext.Name = "ContextMenuStrip1"
        Me.mnuContext.Size = New System.Drawing.Size(205, 198)
        '
        'mnuUndo
        '
        Me.mnuUndo.Image = CType(resources.GetObject("mnuUndo.Image"), System.Drawing.Image)
        Me.mnuUndo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuUndo.Name = "mnuUndo"
        Me.mnuUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnuUndo.Size = New System.Drawing.Size(204, 26)
        Me.mnuUndo.Text = "Rückgängig"
        '
        'mnuRedo
        '
        Me.mnuRedo.Image = CType(resources.GetObject("mnuRedo.Image"), System.Drawing.Image)
        Me.mnuRedo.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuRedo.Name = "mnuRedo"
        Me.mnuRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnuRedo.Size = New System.Drawing.Size(204, 26)
        Me.mnuRedo.Text = "Wiederholen"
        '
        'mnuSeparator3
        '
        Me.mnuSeparator3.Name = "mnuSeparator3"
        Me.mnuSeparator3.Size = New System.Drawing.Size(201, 6)
        '
        'mnuCut
        '
        Me.mnuCut.Image = CType(resources.GetObject("mnuCut.Image"), System.Drawing.Image)
        Me.mnuCut.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnuCut.Size = New System.Drawing.Size(204, 26)
        Me.mnuCut.Text = "Ausschneiden"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(204, 26)
        Me.mnuCopy.Text = "Kopieren"
        '
        'mnuInsert
        '
        Me.mnuInsert.Image = CType(resources.GetObject("mnuInsert.Image"), System.Drawing.Image)
        Me.mnuInsert.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuInsert.Name = "mnuInsert"
        Me.mnuInsert.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuInsert.Size = New System.Drawing.Size(204, 26)
        Me.mnuInsert.Text = "Einfügen"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuDelete.Size = New System.Drawing.Size(204, 26)
        Me.mnuDelete.Text = "Löschen"
        '
        'mnuSeparator9
        '
        Me.mnuSeparator9.Name = "mnuSeparator9"
        Me.mnuSeparator9.Size = New System.Drawing.Size(201, 6)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Image = CType(resources.GetObject("mnuSelectAll.Image"), System.Drawing.Image)
        Me.mnuSelectAll.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(204, 26)
        Me.mnuSelectAll.Text = "Alles markieren "
        '
        'pbEditor
        '
        Me.pbEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbEditor.AutoEllipsis = True
        Me.pbEditor.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbEditor.Code = Nothing
        Me.pbEditor.Editable = False
        Me.pbEditor.File = Nothing
        Me.pbEditor.FileFilter = Nothing
        Me.pbEditor.FitToGrid = False
        Me.pbEditor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbEditor.FixLanguage = False
        Me.pbEditor.HelpKeyword = Nothing
        Me.pbEditor.HelpNamespace = ""
        Me.pbEditor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbEditor.HelpString = ""
        Me.pbEditor.Location = New System.Drawing.Point(24, 158)
        Me.pbEditor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbEditor.Mark = False
        Me.pbEditor.Name = "pbEditor"
        Me.pbEditor.Picture = Controls1.PushButton.ePicture.User
        Me.pbEditor.ReducedEditable = False
        Me.pbEditor.Report = Nothing
        Me.pbEditor.ShowHelp = False
        Me.pbEditor.Size = New System.Drawing.Size(352, 28)
        Me.pbEditor.TabIndex = 12
        Me.pbEditor.Text = "&Zoom Brief an Textbaustein"
        Me.pbEditor.TextOnlyEditable = False
        Me.pbEditor.ToolTipText = ""
        Me.pbEditor.TransparentColor = "#D4D0C8"
        Me.pbEditor.UserdefindPicture = Nothing
        Me.pbEditor.UseVisualStyleBackColor = True
        Me.pbEditor.Valence = 0
        '
        'WadAnamnese
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pbEditor)
        Me.Controls.Add(Me.dfEditor)
        Me.Controls.Add(Me.nuAtropie)
        Me.Controls.Add(Me.lbEditor)
        Me.Controls.Add(Me.lbAtropie2)
        Me.Controls.Add(Me.dtpConsultation)
        Me.Controls.Add(Me.coAllerAstma)
        Me.Controls.Add(Me.lbAtropie)
        Me.Controls.Add(Me.lbAllerAstma)
        Me.Controls.Add(Me.lbRhinAllergica)
        Me.Controls.Add(Me.lbAtopDermatitis)
        Me.Controls.Add(Me.coAtopDermatitis)
        Me.Controls.Add(Me.coRhinAllergica)
        Me.Controls.Add(Me.lbConsultation)
        Me.Controls.Add(Me.frJob)
        Me.Controls.Add(Me.frContact)
        Me.Controls.Add(Me.frIndication)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadAnamnese"
        Me.Size = New System.Drawing.Size(875, 462)
        Me.frIndication.ResumeLayout(False)
        Me.frContact.ResumeLayout(False)
        Me.tlpContact.ResumeLayout(False)
        Me.frJob.ResumeLayout(False)
        Me.frJob.PerformLayout()
        CType(Me.nuAtropie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuContext.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
