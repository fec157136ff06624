Partial Class WadDocumentation
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadDocumentation))
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.frAnamnese = New Controls1.Frame()
        Me.coHobbyworker = New Controls1.ComboBox()
        Me.coAusserFact = New Controls1.ComboBox()
        Me.lbHobbyworker = New Controls1.Label()
        Me.lbAusserFact = New Controls1.Label()
        Me.lbDoctor = New Controls1.Label()
        Me.lbOccupCaused = New Controls1.Label()
        Me.lbCofactor3 = New Controls1.Label()
        Me.dfDoctor = New Controls1.DataField()
        Me.coOccupCaused = New Controls1.ComboBox()
        Me.dfCofactor3 = New Controls1.DataField()
        Me.coCofactor2Text = New Controls1.ComboBox()
        Me.coCofactor2 = New Controls1.ComboBox()
        Me.lbCofactor2 = New Controls1.Label()
        Me.coCofactor1Text = New Controls1.ComboBox()
        Me.lbCofactor1 = New Controls1.Label()
        Me.frDiag1 = New Controls1.Frame()
        Me.tlpTop = New System.Windows.Forms.TableLayoutPanel()
        Me.paTopLeft = New System.Windows.Forms.Panel()
        Me.coLoc31Text = New Controls1.ComboBox()
        Me.coLoc11Text = New Controls1.ComboBox()
        Me.coLoc11 = New Controls1.ComboBox()
        Me.lbLoc11 = New Controls1.Label()
        Me.lbDiag1 = New Controls1.Label()
        Me.coDiag1Text = New Controls1.ComboBox()
        Me.coDiag1 = New Controls1.ComboBox()
        Me.lbLoc31 = New Controls1.Label()
        Me.coLoc31 = New Controls1.ComboBox()
        Me.paTopRight = New System.Windows.Forms.Panel()
        Me.dfLoc41 = New Controls1.DataField()
        Me.dfDiag1Other = New Controls1.DataField()
        Me.lbLoc41 = New Controls1.Label()
        Me.lbDiag1Other = New Controls1.Label()
        Me.coLoc21Text = New Controls1.ComboBox()
        Me.coLoc21 = New Controls1.ComboBox()
        Me.lbLoc21 = New Controls1.Label()
        Me.frDiag2 = New Controls1.Frame()
        Me.tlpCenter = New System.Windows.Forms.TableLayoutPanel()
        Me.paCenterLeft = New System.Windows.Forms.Panel()
        Me.coLoc32Text = New Controls1.ComboBox()
        Me.coLoc12Text = New Controls1.ComboBox()
        Me.coLoc12 = New Controls1.ComboBox()
        Me.lbLoc12 = New Controls1.Label()
        Me.lbDiag2 = New Controls1.Label()
        Me.coDiag2Text = New Controls1.ComboBox()
        Me.coDiag2 = New Controls1.ComboBox()
        Me.lbLoc32 = New Controls1.Label()
        Me.coLoc32 = New Controls1.ComboBox()
        Me.paCenterRight = New System.Windows.Forms.Panel()
        Me.dfLoc42 = New Controls1.DataField()
        Me.dfDiag2Other = New Controls1.DataField()
        Me.lbLoc42 = New Controls1.Label()
        Me.lbDiag2Other = New Controls1.Label()
        Me.coLoc22Text = New Controls1.ComboBox()
        Me.coLoc22 = New Controls1.ComboBox()
        Me.lbLoc22 = New Controls1.Label()
        Me.tlpMain.SuspendLayout()
        Me.frAnamnese.SuspendLayout()
        Me.frDiag1.SuspendLayout()
        Me.tlpTop.SuspendLayout()
        Me.paTopLeft.SuspendLayout()
        Me.paTopRight.SuspendLayout()
        Me.frDiag2.SuspendLayout()
        Me.tlpCenter.SuspendLayout()
        Me.paCenterLeft.SuspendLayout()
        Me.paCenterRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.frAnamnese, 0, 2)
        Me.tlpMain.Controls.Add(Me.frDiag1, 0, 0)
        Me.tlpMain.Controls.Add(Me.frDiag2, 0, 1)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 3
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpMain.Size = New System.Drawing.Size(750, 400)
        Me.tlpMain.TabIndex = 0
        '
        'frAnamnese
        '
        Me.frAnamnese.Controls.Add(Me.coHobbyworker)
        Me.frAnamnese.Controls.Add(Me.coAusserFact)
        Me.frAnamnese.Controls.Add(Me.lbHobbyworker)
        Me.frAnamnese.Controls.Add(Me.lbAusserFact)
        Me.frAnamnese.Controls.Add(Me.lbDoctor)
        Me.frAnamnese.Controls.Add(Me.lbOccupCaused)
        Me.frAnamnese.Controls.Add(Me.lbCofactor3)
        Me.frAnamnese.Controls.Add(Me.dfDoctor)
        Me.frAnamnese.Controls.Add(Me.coOccupCaused)
        Me.frAnamnese.Controls.Add(Me.dfCofactor3)
        Me.frAnamnese.Controls.Add(Me.coCofactor2Text)
        Me.frAnamnese.Controls.Add(Me.coCofactor2)
        Me.frAnamnese.Controls.Add(Me.lbCofactor2)
        Me.frAnamnese.Controls.Add(Me.coCofactor1Text)
        Me.frAnamnese.Controls.Add(Me.lbCofactor1)
        Me.frAnamnese.Cursor = System.Windows.Forms.Cursors.Default
        Me.frAnamnese.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frAnamnese.Editable = False
        Me.frAnamnese.FitToGrid = False
        Me.frAnamnese.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAnamnese.FixLanguage = False
        Me.frAnamnese.Glass = False
        Me.frAnamnese.Location = New System.Drawing.Point(3, 243)
        Me.frAnamnese.Mark = False
        Me.frAnamnese.Name = "frAnamnese"
        Me.frAnamnese.Root = False
        Me.frAnamnese.Size = New System.Drawing.Size(744, 154)
        Me.frAnamnese.TabIndex = 2
        Me.frAnamnese.TabStop = False
        Me.frAnamnese.Text = "Anamnesepunkte 9 - 13"
        Me.frAnamnese.TranslateContextMenuOptions = New System.Collections.Generic.Dictionary(Of Integer, String)()
        Me.frAnamnese.TranslateDeleteQuestion = ""
        '
        'coHobbyworker
        '
        Me.coHobbyworker.AutoCompleteInList = True
        Me.coHobbyworker.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coHobbyworker.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coHobbyworker.Code = Nothing
        Me.coHobbyworker.DropDownListAlternativeDrawMode = False
        Me.coHobbyworker.Editable = False
        Me.coHobbyworker.FitToGrid = False
        Me.coHobbyworker.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coHobbyworker.FixLanguage = False
        Me.coHobbyworker.FormattingEnabled = True
        Me.coHobbyworker.HelpKeyword = Nothing
        Me.coHobbyworker.HelpNamespace = Nothing
        Me.coHobbyworker.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coHobbyworker.HelpString = Nothing
        Me.coHobbyworker.LanguageBox = False
        Me.coHobbyworker.Location = New System.Drawing.Point(192, 106)
        Me.coHobbyworker.Mark = False
        Me.coHobbyworker.Name = "coHobbyworker"
        Me.coHobbyworker.OldName = ""
        Me.coHobbyworker.PrimaryKey = False
        Me.coHobbyworker.PrimaryKeyIndex = 0
        Me.coHobbyworker.PrimayKeyList = False
        Me.coHobbyworker.PrimayKeyListEmptyEntry = False
        Me.coHobbyworker.ReadOnly = False
        Me.coHobbyworker.ShowHelp = False
        Me.coHobbyworker.Size = New System.Drawing.Size(84, 21)
        Me.coHobbyworker.SqlStatement = Nothing
        Me.coHobbyworker.TabIndex = 12
        Me.coHobbyworker.ToolTipText = ""
        '
        'coAusserFact
        '
        Me.coAusserFact.AutoCompleteInList = True
        Me.coAusserFact.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coAusserFact.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coAusserFact.Code = Nothing
        Me.coAusserFact.DropDownListAlternativeDrawMode = False
        Me.coAusserFact.Editable = False
        Me.coAusserFact.FitToGrid = False
        Me.coAusserFact.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coAusserFact.FixLanguage = False
        Me.coAusserFact.FormattingEnabled = True
        Me.coAusserFact.HelpKeyword = Nothing
        Me.coAusserFact.HelpNamespace = Nothing
        Me.coAusserFact.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coAusserFact.HelpString = Nothing
        Me.coAusserFact.LanguageBox = False
        Me.coAusserFact.Location = New System.Drawing.Point(192, 78)
        Me.coAusserFact.Mark = False
        Me.coAusserFact.Name = "coAusserFact"
        Me.coAusserFact.OldName = ""
        Me.coAusserFact.PrimaryKey = False
        Me.coAusserFact.PrimaryKeyIndex = 0
        Me.coAusserFact.PrimayKeyList = False
        Me.coAusserFact.PrimayKeyListEmptyEntry = False
        Me.coAusserFact.ReadOnly = False
        Me.coAusserFact.ShowHelp = False
        Me.coAusserFact.Size = New System.Drawing.Size(84, 21)
        Me.coAusserFact.SqlStatement = Nothing
        Me.coAusserFact.TabIndex = 8
        Me.coAusserFact.ToolTipText = ""
        '
        'lbHobbyworker
        '
        Me.lbHobbyworker.AutoEllipsis = True
        Me.lbHobbyworker.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbHobbyworker.Editable = False
        Me.lbHobbyworker.FitToGrid = False
        Me.lbHobbyworker.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHobbyworker.FixLanguage = False
        Me.lbHobbyworker.Glass = False
        Me.lbHobbyworker.Heading = False
        Me.lbHobbyworker.HelpKeyword = Nothing
        Me.lbHobbyworker.HelpNamespace = Nothing
        Me.lbHobbyworker.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHobbyworker.HelpString = Nothing
        Me.lbHobbyworker.Location = New System.Drawing.Point(18, 101)
        Me.lbHobbyworker.Mark = False
        Me.lbHobbyworker.Name = "lbHobbyworker"
        Me.lbHobbyworker.ShowHelp = False
        Me.lbHobbyworker.Size = New System.Drawing.Size(168, 30)
        Me.lbHobbyworker.TabIndex = 11
        Me.lbHobbyworker.Text = "12. Wird die Dermatose durch Heimwerkertätigkeit verursacht?"
        '
        'lbAusserFact
        '
        Me.lbAusserFact.AutoEllipsis = True
        Me.lbAusserFact.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAusserFact.Editable = False
        Me.lbAusserFact.FitToGrid = False
        Me.lbAusserFact.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAusserFact.FixLanguage = False
        Me.lbAusserFact.Glass = False
        Me.lbAusserFact.Heading = False
        Me.lbAusserFact.HelpKeyword = Nothing
        Me.lbAusserFact.HelpNamespace = Nothing
        Me.lbAusserFact.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAusserFact.HelpString = Nothing
        Me.lbAusserFact.Location = New System.Drawing.Point(18, 73)
        Me.lbAusserFact.Mark = False
        Me.lbAusserFact.Name = "lbAusserFact"
        Me.lbAusserFact.ShowHelp = False
        Me.lbAusserFact.Size = New System.Drawing.Size(168, 30)
        Me.lbAusserFact.TabIndex = 7
        Me.lbAusserFact.Text = "10. Halten Sie ausserberufliche Faktoren für wesentlich?"
        '
        'lbDoctor
        '
        Me.lbDoctor.AutoEllipsis = True
        Me.lbDoctor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDoctor.Editable = False
        Me.lbDoctor.FitToGrid = False
        Me.lbDoctor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDoctor.FixLanguage = False
        Me.lbDoctor.Glass = False
        Me.lbDoctor.Heading = False
        Me.lbDoctor.HelpKeyword = Nothing
        Me.lbDoctor.HelpNamespace = Nothing
        Me.lbDoctor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDoctor.HelpString = Nothing
        Me.lbDoctor.Location = New System.Drawing.Point(291, 109)
        Me.lbDoctor.Mark = False
        Me.lbDoctor.Name = "lbDoctor"
        Me.lbDoctor.ShowHelp = False
        Me.lbDoctor.Size = New System.Drawing.Size(192, 16)
        Me.lbDoctor.TabIndex = 13
        Me.lbDoctor.Text = "13. Abschliessende(r) Ärztin oder Arzt"
        '
        'lbOccupCaused
        '
        Me.lbOccupCaused.AutoEllipsis = True
        Me.lbOccupCaused.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbOccupCaused.Editable = False
        Me.lbOccupCaused.FitToGrid = False
        Me.lbOccupCaused.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOccupCaused.FixLanguage = False
        Me.lbOccupCaused.Glass = False
        Me.lbOccupCaused.Heading = False
        Me.lbOccupCaused.HelpKeyword = Nothing
        Me.lbOccupCaused.HelpNamespace = Nothing
        Me.lbOccupCaused.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbOccupCaused.HelpString = Nothing
        Me.lbOccupCaused.Location = New System.Drawing.Point(291, 83)
        Me.lbOccupCaused.Mark = False
        Me.lbOccupCaused.Name = "lbOccupCaused"
        Me.lbOccupCaused.ShowHelp = False
        Me.lbOccupCaused.Size = New System.Drawing.Size(261, 16)
        Me.lbOccupCaused.TabIndex = 9
        Me.lbOccupCaused.Text = "11. Ist die Dermatose möglicherweise berufsbedingt?"
        '
        'lbCofactor3
        '
        Me.lbCofactor3.AutoEllipsis = True
        Me.lbCofactor3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCofactor3.Editable = False
        Me.lbCofactor3.FitToGrid = False
        Me.lbCofactor3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCofactor3.FixLanguage = False
        Me.lbCofactor3.Glass = False
        Me.lbCofactor3.Heading = False
        Me.lbCofactor3.HelpKeyword = Nothing
        Me.lbCofactor3.HelpNamespace = Nothing
        Me.lbCofactor3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCofactor3.HelpString = Nothing
        Me.lbCofactor3.Location = New System.Drawing.Point(291, 57)
        Me.lbCofactor3.Mark = False
        Me.lbCofactor3.Name = "lbCofactor3"
        Me.lbCofactor3.ShowHelp = False
        Me.lbCofactor3.Size = New System.Drawing.Size(123, 16)
        Me.lbCofactor3.TabIndex = 5
        Me.lbCofactor3.Text = "9.3. Sonstiges (""99"")"
        '
        'dfDoctor
        '
        Me.dfDoctor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDoctor.AutoTime = False
        Me.dfDoctor.BackColor = System.Drawing.SystemColors.Window
        Me.dfDoctor.Code = Nothing
        Me.dfDoctor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDoctor.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfDoctor.Editable = False
        Me.dfDoctor.ErrorProvider = True
        Me.dfDoctor.FieldType = Controls1.DataField.eFieldType2.Undefined
        Me.dfDoctor.FitToGrid = False
        Me.dfDoctor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDoctor.FixLanguage = False
        Me.dfDoctor.Format = ""
        Me.dfDoctor.HelpKeyword = Nothing
        Me.dfDoctor.HelpNamespace = Nothing
        Me.dfDoctor.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDoctor.HelpString = Nothing
        Me.dfDoctor.Location = New System.Drawing.Point(489, 106)
        Me.dfDoctor.Mark = False
        Me.dfDoctor.Mask = ""
        Me.dfDoctor.MaxLength = 30
        Me.dfDoctor.MaxValue = 0.0R
        Me.dfDoctor.MinValue = 0.0R
        Me.dfDoctor.Name = "dfDoctor"
        Me.dfDoctor.OldName = ""
        Me.dfDoctor.PrimaryKey = False
        Me.dfDoctor.PrimaryKeyIndex = 0
        Me.dfDoctor.ReadOnlyField = False
        Me.dfDoctor.ShowHelp = False
        Me.dfDoctor.Size = New System.Drawing.Size(244, 20)
        Me.dfDoctor.SubMask = ""
        Me.dfDoctor.TabIndex = 14
        Me.dfDoctor.ToolTipText = ""
        Me.dfDoctor.Valence = 0
        Me.dfDoctor.Value = ""
        '
        'coOccupCaused
        '
        Me.coOccupCaused.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coOccupCaused.AutoCompleteInList = True
        Me.coOccupCaused.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coOccupCaused.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coOccupCaused.Code = Nothing
        Me.coOccupCaused.DropDownListAlternativeDrawMode = False
        Me.coOccupCaused.Editable = False
        Me.coOccupCaused.FitToGrid = False
        Me.coOccupCaused.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coOccupCaused.FixLanguage = False
        Me.coOccupCaused.FormattingEnabled = True
        Me.coOccupCaused.HelpKeyword = Nothing
        Me.coOccupCaused.HelpNamespace = Nothing
        Me.coOccupCaused.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coOccupCaused.HelpString = Nothing
        Me.coOccupCaused.LanguageBox = False
        Me.coOccupCaused.Location = New System.Drawing.Point(558, 80)
        Me.coOccupCaused.Mark = False
        Me.coOccupCaused.Name = "coOccupCaused"
        Me.coOccupCaused.OldName = ""
        Me.coOccupCaused.PrimaryKey = False
        Me.coOccupCaused.PrimaryKeyIndex = 0
        Me.coOccupCaused.PrimayKeyList = False
        Me.coOccupCaused.PrimayKeyListEmptyEntry = False
        Me.coOccupCaused.ReadOnly = False
        Me.coOccupCaused.ShowHelp = False
        Me.coOccupCaused.Size = New System.Drawing.Size(175, 21)
        Me.coOccupCaused.SqlStatement = Nothing
        Me.coOccupCaused.TabIndex = 10
        Me.coOccupCaused.ToolTipText = ""
        '
        'dfCofactor3
        '
        Me.dfCofactor3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCofactor3.AutoTime = False
        Me.dfCofactor3.BackColor = System.Drawing.SystemColors.Window
        Me.dfCofactor3.Code = Nothing
        Me.dfCofactor3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCofactor3.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfCofactor3.Editable = False
        Me.dfCofactor3.ErrorProvider = True
        Me.dfCofactor3.FieldType = Controls1.DataField.eFieldType2.Undefined
        Me.dfCofactor3.FitToGrid = False
        Me.dfCofactor3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCofactor3.FixLanguage = False
        Me.dfCofactor3.Format = ""
        Me.dfCofactor3.HelpKeyword = Nothing
        Me.dfCofactor3.HelpNamespace = Nothing
        Me.dfCofactor3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCofactor3.HelpString = Nothing
        Me.dfCofactor3.Location = New System.Drawing.Point(420, 54)
        Me.dfCofactor3.Mark = False
        Me.dfCofactor3.Mask = ""
        Me.dfCofactor3.MaxLength = 40
        Me.dfCofactor3.MaxValue = 0.0R
        Me.dfCofactor3.MinValue = 0.0R
        Me.dfCofactor3.Name = "dfCofactor3"
        Me.dfCofactor3.OldName = ""
        Me.dfCofactor3.PrimaryKey = False
        Me.dfCofactor3.PrimaryKeyIndex = 0
        Me.dfCofactor3.ReadOnlyField = False
        Me.dfCofactor3.ShowHelp = False
        Me.dfCofactor3.Size = New System.Drawing.Size(313, 20)
        Me.dfCofactor3.SubMask = ""
        Me.dfCofactor3.TabIndex = 6
        Me.dfCofactor3.ToolTipText = ""
        Me.dfCofactor3.Valence = 0
        Me.dfCofactor3.Value = ""
        '
        'coCofactor2Text
        '
        Me.coCofactor2Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coCofactor2Text.AutoCompleteInList = True
        Me.coCofactor2Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coCofactor2Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coCofactor2Text.Code = Nothing
        Me.coCofactor2Text.DropDownListAlternativeDrawMode = False
        Me.coCofactor2Text.Editable = False
        Me.coCofactor2Text.FitToGrid = False
        Me.coCofactor2Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCofactor2Text.FixLanguage = False
        Me.coCofactor2Text.FormattingEnabled = True
        Me.coCofactor2Text.HelpKeyword = Nothing
        Me.coCofactor2Text.HelpNamespace = Nothing
        Me.coCofactor2Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCofactor2Text.HelpString = Nothing
        Me.coCofactor2Text.LanguageBox = False
        Me.coCofactor2Text.Location = New System.Drawing.Point(489, 25)
        Me.coCofactor2Text.Mark = False
        Me.coCofactor2Text.Name = "coCofactor2Text"
        Me.coCofactor2Text.OldName = ""
        Me.coCofactor2Text.PrimaryKey = False
        Me.coCofactor2Text.PrimaryKeyIndex = 0
        Me.coCofactor2Text.PrimayKeyList = False
        Me.coCofactor2Text.PrimayKeyListEmptyEntry = False
        Me.coCofactor2Text.ReadOnly = False
        Me.coCofactor2Text.ShowHelp = False
        Me.coCofactor2Text.Size = New System.Drawing.Size(244, 21)
        Me.coCofactor2Text.SqlStatement = Nothing
        Me.coCofactor2Text.TabIndex = 4
        Me.coCofactor2Text.ToolTipText = ""
        '
        'coCofactor2
        '
        Me.coCofactor2.AutoCompleteInList = True
        Me.coCofactor2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coCofactor2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coCofactor2.Code = Nothing
        Me.coCofactor2.DropDownListAlternativeDrawMode = False
        Me.coCofactor2.Editable = False
        Me.coCofactor2.FitToGrid = False
        Me.coCofactor2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCofactor2.FixLanguage = False
        Me.coCofactor2.FormattingEnabled = True
        Me.coCofactor2.HelpKeyword = Nothing
        Me.coCofactor2.HelpNamespace = Nothing
        Me.coCofactor2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCofactor2.HelpString = Nothing
        Me.coCofactor2.LanguageBox = False
        Me.coCofactor2.Location = New System.Drawing.Point(420, 25)
        Me.coCofactor2.Mark = False
        Me.coCofactor2.Name = "coCofactor2"
        Me.coCofactor2.OldName = ""
        Me.coCofactor2.PrimaryKey = False
        Me.coCofactor2.PrimaryKeyIndex = 0
        Me.coCofactor2.PrimayKeyList = False
        Me.coCofactor2.PrimayKeyListEmptyEntry = False
        Me.coCofactor2.ReadOnly = False
        Me.coCofactor2.ShowHelp = False
        Me.coCofactor2.Size = New System.Drawing.Size(63, 21)
        Me.coCofactor2.SqlStatement = Nothing
        Me.coCofactor2.TabIndex = 3
        Me.coCofactor2.ToolTipText = ""
        '
        'lbCofactor2
        '
        Me.lbCofactor2.AutoEllipsis = True
        Me.lbCofactor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCofactor2.Editable = False
        Me.lbCofactor2.FitToGrid = False
        Me.lbCofactor2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCofactor2.FixLanguage = False
        Me.lbCofactor2.Glass = False
        Me.lbCofactor2.Heading = False
        Me.lbCofactor2.HelpKeyword = Nothing
        Me.lbCofactor2.HelpNamespace = Nothing
        Me.lbCofactor2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCofactor2.HelpString = Nothing
        Me.lbCofactor2.Location = New System.Drawing.Point(291, 28)
        Me.lbCofactor2.Mark = False
        Me.lbCofactor2.Name = "lbCofactor2"
        Me.lbCofactor2.ShowHelp = False
        Me.lbCofactor2.Size = New System.Drawing.Size(123, 16)
        Me.lbCofactor2.TabIndex = 2
        Me.lbCofactor2.Text = "9.2. Wenn ja, welche"
        '
        'coCofactor1Text
        '
        Me.coCofactor1Text.AutoCompleteInList = True
        Me.coCofactor1Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coCofactor1Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coCofactor1Text.Code = Nothing
        Me.coCofactor1Text.DropDownListAlternativeDrawMode = False
        Me.coCofactor1Text.Editable = False
        Me.coCofactor1Text.FitToGrid = False
        Me.coCofactor1Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCofactor1Text.FixLanguage = False
        Me.coCofactor1Text.FormattingEnabled = True
        Me.coCofactor1Text.HelpKeyword = Nothing
        Me.coCofactor1Text.HelpNamespace = Nothing
        Me.coCofactor1Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCofactor1Text.HelpString = Nothing
        Me.coCofactor1Text.LanguageBox = False
        Me.coCofactor1Text.Location = New System.Drawing.Point(192, 25)
        Me.coCofactor1Text.Mark = False
        Me.coCofactor1Text.Name = "coCofactor1Text"
        Me.coCofactor1Text.OldName = ""
        Me.coCofactor1Text.PrimaryKey = False
        Me.coCofactor1Text.PrimaryKeyIndex = 0
        Me.coCofactor1Text.PrimayKeyList = False
        Me.coCofactor1Text.PrimayKeyListEmptyEntry = False
        Me.coCofactor1Text.ReadOnly = False
        Me.coCofactor1Text.ShowHelp = False
        Me.coCofactor1Text.Size = New System.Drawing.Size(84, 21)
        Me.coCofactor1Text.SqlStatement = Nothing
        Me.coCofactor1Text.TabIndex = 1
        '
        'lbCofactor1
        '
        Me.lbCofactor1.AutoEllipsis = True
        Me.lbCofactor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCofactor1.Editable = False
        Me.lbCofactor1.FitToGrid = False
        Me.lbCofactor1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCofactor1.FixLanguage = False
        Me.lbCofactor1.Glass = False
        Me.lbCofactor1.Heading = False
        Me.lbCofactor1.HelpKeyword = Nothing
        Me.lbCofactor1.HelpNamespace = Nothing
        Me.lbCofactor1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCofactor1.HelpString = Nothing
        Me.lbCofactor1.Location = New System.Drawing.Point(18, 30)
        Me.lbCofactor1.Mark = False
        Me.lbCofactor1.Name = "lbCofactor1"
        Me.lbCofactor1.ShowHelp = False
        Me.lbCofactor1.Size = New System.Drawing.Size(168, 16)
        Me.lbCofactor1.TabIndex = 0
        Me.lbCofactor1.Text = "9.1. Sind Kofaktoren vorhanden?"
        '
        'frDiag1
        '
        Me.frDiag1.Controls.Add(Me.tlpTop)
        Me.frDiag1.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDiag1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frDiag1.Editable = False
        Me.frDiag1.FitToGrid = False
        Me.frDiag1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDiag1.FixLanguage = False
        Me.frDiag1.Glass = False
        Me.frDiag1.Location = New System.Drawing.Point(3, 3)
        Me.frDiag1.Mark = False
        Me.frDiag1.Name = "frDiag1"
        Me.frDiag1.Root = False
        Me.frDiag1.Size = New System.Drawing.Size(744, 114)
        Me.frDiag1.TabIndex = 0
        Me.frDiag1.TabStop = False
        Me.frDiag1.Text = "7. Hauptdiagnose"
        Me.frDiag1.TranslateContextMenuOptions = New System.Collections.Generic.Dictionary(Of Integer, String)()
        Me.frDiag1.TranslateDeleteQuestion = ""
        '
        'tlpTop
        '
        Me.tlpTop.ColumnCount = 2
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTop.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTop.Controls.Add(Me.paTopLeft, 0, 0)
        Me.tlpTop.Controls.Add(Me.paTopRight, 1, 0)
        Me.tlpTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTop.Location = New System.Drawing.Point(3, 16)
        Me.tlpTop.Name = "tlpTop"
        Me.tlpTop.RowCount = 1
        Me.tlpTop.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTop.Size = New System.Drawing.Size(738, 95)
        Me.tlpTop.TabIndex = 0
        '
        'paTopLeft
        '
        Me.paTopLeft.Controls.Add(Me.coLoc31Text)
        Me.paTopLeft.Controls.Add(Me.coLoc11Text)
        Me.paTopLeft.Controls.Add(Me.coLoc11)
        Me.paTopLeft.Controls.Add(Me.lbLoc11)
        Me.paTopLeft.Controls.Add(Me.lbDiag1)
        Me.paTopLeft.Controls.Add(Me.coDiag1Text)
        Me.paTopLeft.Controls.Add(Me.coDiag1)
        Me.paTopLeft.Controls.Add(Me.lbLoc31)
        Me.paTopLeft.Controls.Add(Me.coLoc31)
        Me.paTopLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paTopLeft.Location = New System.Drawing.Point(3, 3)
        Me.paTopLeft.Name = "paTopLeft"
        Me.paTopLeft.Size = New System.Drawing.Size(363, 89)
        Me.paTopLeft.TabIndex = 0
        '
        'coLoc31Text
        '
        Me.coLoc31Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc31Text.AutoCompleteInList = True
        Me.coLoc31Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc31Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc31Text.Code = Nothing
        Me.coLoc31Text.DropDownListAlternativeDrawMode = False
        Me.coLoc31Text.Editable = False
        Me.coLoc31Text.FitToGrid = False
        Me.coLoc31Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc31Text.FixLanguage = False
        Me.coLoc31Text.FormattingEnabled = True
        Me.coLoc31Text.HelpKeyword = Nothing
        Me.coLoc31Text.HelpNamespace = Nothing
        Me.coLoc31Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc31Text.HelpString = Nothing
        Me.coLoc31Text.LanguageBox = False
        Me.coLoc31Text.Location = New System.Drawing.Point(184, 60)
        Me.coLoc31Text.Mark = False
        Me.coLoc31Text.Name = "coLoc31Text"
        Me.coLoc31Text.OldName = ""
        Me.coLoc31Text.PrimaryKey = False
        Me.coLoc31Text.PrimaryKeyIndex = 0
        Me.coLoc31Text.PrimayKeyList = False
        Me.coLoc31Text.PrimayKeyListEmptyEntry = False
        Me.coLoc31Text.ReadOnly = False
        Me.coLoc31Text.ShowHelp = False
        Me.coLoc31Text.Size = New System.Drawing.Size(168, 21)
        Me.coLoc31Text.SqlStatement = Nothing
        Me.coLoc31Text.TabIndex = 8
        Me.coLoc31Text.ToolTipText = ""
        '
        'coLoc11Text
        '
        Me.coLoc11Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc11Text.AutoCompleteInList = True
        Me.coLoc11Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc11Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc11Text.Code = Nothing
        Me.coLoc11Text.DropDownListAlternativeDrawMode = False
        Me.coLoc11Text.Editable = False
        Me.coLoc11Text.FitToGrid = False
        Me.coLoc11Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc11Text.FixLanguage = False
        Me.coLoc11Text.FormattingEnabled = True
        Me.coLoc11Text.HelpKeyword = Nothing
        Me.coLoc11Text.HelpNamespace = Nothing
        Me.coLoc11Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc11Text.HelpString = Nothing
        Me.coLoc11Text.LanguageBox = False
        Me.coLoc11Text.Location = New System.Drawing.Point(184, 33)
        Me.coLoc11Text.Mark = False
        Me.coLoc11Text.Name = "coLoc11Text"
        Me.coLoc11Text.OldName = ""
        Me.coLoc11Text.PrimaryKey = False
        Me.coLoc11Text.PrimaryKeyIndex = 0
        Me.coLoc11Text.PrimayKeyList = False
        Me.coLoc11Text.PrimayKeyListEmptyEntry = False
        Me.coLoc11Text.ReadOnly = False
        Me.coLoc11Text.ShowHelp = False
        Me.coLoc11Text.Size = New System.Drawing.Size(168, 21)
        Me.coLoc11Text.SqlStatement = Nothing
        Me.coLoc11Text.TabIndex = 5
        Me.coLoc11Text.ToolTipText = ""
        '
        'coLoc11
        '
        Me.coLoc11.AutoCompleteInList = True
        Me.coLoc11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc11.Code = Nothing
        Me.coLoc11.DropDownListAlternativeDrawMode = False
        Me.coLoc11.Editable = False
        Me.coLoc11.FitToGrid = False
        Me.coLoc11.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc11.FixLanguage = False
        Me.coLoc11.FormattingEnabled = True
        Me.coLoc11.HelpKeyword = Nothing
        Me.coLoc11.HelpNamespace = Nothing
        Me.coLoc11.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc11.HelpString = Nothing
        Me.coLoc11.LanguageBox = False
        Me.coLoc11.Location = New System.Drawing.Point(115, 33)
        Me.coLoc11.Mark = False
        Me.coLoc11.Name = "coLoc11"
        Me.coLoc11.OldName = ""
        Me.coLoc11.PrimaryKey = False
        Me.coLoc11.PrimaryKeyIndex = 0
        Me.coLoc11.PrimayKeyList = False
        Me.coLoc11.PrimayKeyListEmptyEntry = False
        Me.coLoc11.ReadOnly = False
        Me.coLoc11.ShowHelp = False
        Me.coLoc11.Size = New System.Drawing.Size(63, 21)
        Me.coLoc11.SqlStatement = Nothing
        Me.coLoc11.TabIndex = 4
        Me.coLoc11.ToolTipText = ""
        '
        'lbLoc11
        '
        Me.lbLoc11.AutoEllipsis = True
        Me.lbLoc11.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc11.Editable = False
        Me.lbLoc11.FitToGrid = False
        Me.lbLoc11.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc11.FixLanguage = False
        Me.lbLoc11.Glass = False
        Me.lbLoc11.Heading = False
        Me.lbLoc11.HelpKeyword = Nothing
        Me.lbLoc11.HelpNamespace = Nothing
        Me.lbLoc11.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc11.HelpString = Nothing
        Me.lbLoc11.Location = New System.Drawing.Point(10, 35)
        Me.lbLoc11.Mark = False
        Me.lbLoc11.Name = "lbLoc11"
        Me.lbLoc11.ShowHelp = False
        Me.lbLoc11.Size = New System.Drawing.Size(99, 16)
        Me.lbLoc11.TabIndex = 3
        Me.lbLoc11.Text = "7.3. Lokalisation 1"
        '
        'lbDiag1
        '
        Me.lbDiag1.AutoEllipsis = True
        Me.lbDiag1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDiag1.Editable = False
        Me.lbDiag1.FitToGrid = False
        Me.lbDiag1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDiag1.FixLanguage = False
        Me.lbDiag1.Glass = False
        Me.lbDiag1.Heading = False
        Me.lbDiag1.HelpKeyword = Nothing
        Me.lbDiag1.HelpNamespace = Nothing
        Me.lbDiag1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiag1.HelpString = Nothing
        Me.lbDiag1.Location = New System.Drawing.Point(10, 9)
        Me.lbDiag1.Mark = False
        Me.lbDiag1.Name = "lbDiag1"
        Me.lbDiag1.ShowHelp = False
        Me.lbDiag1.Size = New System.Drawing.Size(99, 16)
        Me.lbDiag1.TabIndex = 0
        Me.lbDiag1.Text = "7.1. Diagnose"
        '
        'coDiag1Text
        '
        Me.coDiag1Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coDiag1Text.AutoCompleteInList = True
        Me.coDiag1Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag1Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag1Text.Code = Nothing
        Me.coDiag1Text.DropDownListAlternativeDrawMode = False
        Me.coDiag1Text.Editable = False
        Me.coDiag1Text.FitToGrid = False
        Me.coDiag1Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDiag1Text.FixLanguage = False
        Me.coDiag1Text.FormattingEnabled = True
        Me.coDiag1Text.HelpKeyword = Nothing
        Me.coDiag1Text.HelpNamespace = Nothing
        Me.coDiag1Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag1Text.HelpString = Nothing
        Me.coDiag1Text.LanguageBox = False
        Me.coDiag1Text.Location = New System.Drawing.Point(184, 7)
        Me.coDiag1Text.Mark = False
        Me.coDiag1Text.Name = "coDiag1Text"
        Me.coDiag1Text.OldName = ""
        Me.coDiag1Text.PrimaryKey = False
        Me.coDiag1Text.PrimaryKeyIndex = 0
        Me.coDiag1Text.PrimayKeyList = False
        Me.coDiag1Text.PrimayKeyListEmptyEntry = False
        Me.coDiag1Text.ReadOnly = False
        Me.coDiag1Text.ShowHelp = False
        Me.coDiag1Text.Size = New System.Drawing.Size(168, 21)
        Me.coDiag1Text.SqlStatement = Nothing
        Me.coDiag1Text.TabIndex = 2
        Me.coDiag1Text.ToolTipText = ""
        '
        'coDiag1
        '
        Me.coDiag1.AutoCompleteInList = True
        Me.coDiag1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag1.Code = Nothing
        Me.coDiag1.DropDownListAlternativeDrawMode = False
        Me.coDiag1.Editable = False
        Me.coDiag1.FitToGrid = False
        Me.coDiag1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDiag1.FixLanguage = False
        Me.coDiag1.FormattingEnabled = True
        Me.coDiag1.HelpKeyword = Nothing
        Me.coDiag1.HelpNamespace = Nothing
        Me.coDiag1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag1.HelpString = Nothing
        Me.coDiag1.LanguageBox = False
        Me.coDiag1.Location = New System.Drawing.Point(115, 7)
        Me.coDiag1.Mark = False
        Me.coDiag1.Name = "coDiag1"
        Me.coDiag1.OldName = ""
        Me.coDiag1.PrimaryKey = False
        Me.coDiag1.PrimaryKeyIndex = 0
        Me.coDiag1.PrimayKeyList = False
        Me.coDiag1.PrimayKeyListEmptyEntry = False
        Me.coDiag1.ReadOnly = False
        Me.coDiag1.ShowHelp = False
        Me.coDiag1.Size = New System.Drawing.Size(63, 21)
        Me.coDiag1.SqlStatement = Nothing
        Me.coDiag1.TabIndex = 1
        Me.coDiag1.ToolTipText = ""
        '
        'lbLoc31
        '
        Me.lbLoc31.AutoEllipsis = True
        Me.lbLoc31.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc31.Editable = False
        Me.lbLoc31.FitToGrid = False
        Me.lbLoc31.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc31.FixLanguage = False
        Me.lbLoc31.Glass = False
        Me.lbLoc31.Heading = False
        Me.lbLoc31.HelpKeyword = Nothing
        Me.lbLoc31.HelpNamespace = Nothing
        Me.lbLoc31.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc31.HelpString = Nothing
        Me.lbLoc31.Location = New System.Drawing.Point(10, 62)
        Me.lbLoc31.Mark = False
        Me.lbLoc31.Name = "lbLoc31"
        Me.lbLoc31.ShowHelp = False
        Me.lbLoc31.Size = New System.Drawing.Size(99, 16)
        Me.lbLoc31.TabIndex = 6
        Me.lbLoc31.Text = "7.5. Lokalisation 3"
        '
        'coLoc31
        '
        Me.coLoc31.AutoCompleteInList = True
        Me.coLoc31.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc31.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc31.Code = Nothing
        Me.coLoc31.DropDownListAlternativeDrawMode = False
        Me.coLoc31.Editable = False
        Me.coLoc31.FitToGrid = False
        Me.coLoc31.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc31.FixLanguage = False
        Me.coLoc31.FormattingEnabled = True
        Me.coLoc31.HelpKeyword = Nothing
        Me.coLoc31.HelpNamespace = Nothing
        Me.coLoc31.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc31.HelpString = Nothing
        Me.coLoc31.LanguageBox = False
        Me.coLoc31.Location = New System.Drawing.Point(115, 60)
        Me.coLoc31.Mark = False
        Me.coLoc31.Name = "coLoc31"
        Me.coLoc31.OldName = ""
        Me.coLoc31.PrimaryKey = False
        Me.coLoc31.PrimaryKeyIndex = 0
        Me.coLoc31.PrimayKeyList = False
        Me.coLoc31.PrimayKeyListEmptyEntry = False
        Me.coLoc31.ReadOnly = False
        Me.coLoc31.ShowHelp = False
        Me.coLoc31.Size = New System.Drawing.Size(63, 21)
        Me.coLoc31.SqlStatement = Nothing
        Me.coLoc31.TabIndex = 7
        Me.coLoc31.ToolTipText = ""
        '
        'paTopRight
        '
        Me.paTopRight.Controls.Add(Me.dfLoc41)
        Me.paTopRight.Controls.Add(Me.dfDiag1Other)
        Me.paTopRight.Controls.Add(Me.lbLoc41)
        Me.paTopRight.Controls.Add(Me.lbDiag1Other)
        Me.paTopRight.Controls.Add(Me.coLoc21Text)
        Me.paTopRight.Controls.Add(Me.coLoc21)
        Me.paTopRight.Controls.Add(Me.lbLoc21)
        Me.paTopRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paTopRight.Location = New System.Drawing.Point(372, 3)
        Me.paTopRight.Name = "paTopRight"
        Me.paTopRight.Size = New System.Drawing.Size(363, 89)
        Me.paTopRight.TabIndex = 1
        '
        'dfLoc41
        '
        Me.dfLoc41.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfLoc41.AutoTime = False
        Me.dfLoc41.BackColor = System.Drawing.SystemColors.Window
        Me.dfLoc41.Code = Nothing
        Me.dfLoc41.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLoc41.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfLoc41.Editable = False
        Me.dfLoc41.ErrorProvider = True
        Me.dfLoc41.FieldType = Controls1.DataField.eFieldType2.Undefined
        Me.dfLoc41.FitToGrid = False
        Me.dfLoc41.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLoc41.FixLanguage = False
        Me.dfLoc41.Format = ""
        Me.dfLoc41.HelpKeyword = Nothing
        Me.dfLoc41.HelpNamespace = Nothing
        Me.dfLoc41.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLoc41.HelpString = Nothing
        Me.dfLoc41.Location = New System.Drawing.Point(121, 58)
        Me.dfLoc41.Mark = False
        Me.dfLoc41.Mask = ""
        Me.dfLoc41.MaxLength = 40
        Me.dfLoc41.MaxValue = 0.0R
        Me.dfLoc41.MinValue = 0.0R
        Me.dfLoc41.Name = "dfLoc41"
        Me.dfLoc41.OldName = ""
        Me.dfLoc41.PrimaryKey = False
        Me.dfLoc41.PrimaryKeyIndex = 0
        Me.dfLoc41.ReadOnlyField = False
        Me.dfLoc41.ShowHelp = False
        Me.dfLoc41.Size = New System.Drawing.Size(237, 20)
        Me.dfLoc41.SubMask = ""
        Me.dfLoc41.TabIndex = 6
        Me.dfLoc41.ToolTipText = ""
        Me.dfLoc41.Valence = 0
        Me.dfLoc41.Value = ""
        '
        'dfDiag1Other
        '
        Me.dfDiag1Other.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDiag1Other.AutoTime = False
        Me.dfDiag1Other.BackColor = System.Drawing.SystemColors.Window
        Me.dfDiag1Other.Code = Nothing
        Me.dfDiag1Other.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDiag1Other.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfDiag1Other.Editable = False
        Me.dfDiag1Other.ErrorProvider = True
        Me.dfDiag1Other.FieldType = Controls1.DataField.eFieldType2.Undefined
        Me.dfDiag1Other.FitToGrid = False
        Me.dfDiag1Other.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDiag1Other.FixLanguage = False
        Me.dfDiag1Other.Format = ""
        Me.dfDiag1Other.HelpKeyword = Nothing
        Me.dfDiag1Other.HelpNamespace = Nothing
        Me.dfDiag1Other.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDiag1Other.HelpString = Nothing
        Me.dfDiag1Other.Location = New System.Drawing.Point(121, 5)
        Me.dfDiag1Other.Mark = False
        Me.dfDiag1Other.Mask = ""
        Me.dfDiag1Other.MaxLength = 40
        Me.dfDiag1Other.MaxValue = 0.0R
        Me.dfDiag1Other.MinValue = 0.0R
        Me.dfDiag1Other.Name = "dfDiag1Other"
        Me.dfDiag1Other.OldName = ""
        Me.dfDiag1Other.PrimaryKey = False
        Me.dfDiag1Other.PrimaryKeyIndex = 0
        Me.dfDiag1Other.ReadOnlyField = False
        Me.dfDiag1Other.ShowHelp = False
        Me.dfDiag1Other.Size = New System.Drawing.Size(237, 20)
        Me.dfDiag1Other.SubMask = ""
        Me.dfDiag1Other.TabIndex = 1
        Me.dfDiag1Other.ToolTipText = ""
        Me.dfDiag1Other.Valence = 0
        Me.dfDiag1Other.Value = ""
        '
        'lbLoc41
        '
        Me.lbLoc41.AutoEllipsis = True
        Me.lbLoc41.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc41.Editable = False
        Me.lbLoc41.FitToGrid = False
        Me.lbLoc41.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc41.FixLanguage = False
        Me.lbLoc41.Glass = False
        Me.lbLoc41.Heading = False
        Me.lbLoc41.HelpKeyword = Nothing
        Me.lbLoc41.HelpNamespace = Nothing
        Me.lbLoc41.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc41.HelpString = Nothing
        Me.lbLoc41.Location = New System.Drawing.Point(5, 52)
        Me.lbLoc41.Mark = False
        Me.lbLoc41.Name = "lbLoc41"
        Me.lbLoc41.ShowHelp = False
        Me.lbLoc41.Size = New System.Drawing.Size(99, 32)
        Me.lbLoc41.TabIndex = 5
        Me.lbLoc41.Text = "7.6. Sonstige Lokalisation (""99"")"
        '
        'lbDiag1Other
        '
        Me.lbDiag1Other.AutoEllipsis = True
        Me.lbDiag1Other.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDiag1Other.Editable = False
        Me.lbDiag1Other.FitToGrid = False
        Me.lbDiag1Other.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDiag1Other.FixLanguage = False
        Me.lbDiag1Other.Glass = False
        Me.lbDiag1Other.Heading = False
        Me.lbDiag1Other.HelpKeyword = Nothing
        Me.lbDiag1Other.HelpNamespace = Nothing
        Me.lbDiag1Other.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiag1Other.HelpString = Nothing
        Me.lbDiag1Other.Location = New System.Drawing.Point(5, 7)
        Me.lbDiag1Other.Mark = False
        Me.lbDiag1Other.Name = "lbDiag1Other"
        Me.lbDiag1Other.ShowHelp = False
        Me.lbDiag1Other.Size = New System.Drawing.Size(110, 16)
        Me.lbDiag1Other.TabIndex = 0
        Me.lbDiag1Other.Text = "7.2. sonstiges (""99"")"
        '
        'coLoc21Text
        '
        Me.coLoc21Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc21Text.AutoCompleteInList = True
        Me.coLoc21Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc21Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc21Text.Code = Nothing
        Me.coLoc21Text.DropDownListAlternativeDrawMode = False
        Me.coLoc21Text.Editable = False
        Me.coLoc21Text.FitToGrid = False
        Me.coLoc21Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc21Text.FixLanguage = False
        Me.coLoc21Text.FormattingEnabled = True
        Me.coLoc21Text.HelpKeyword = Nothing
        Me.coLoc21Text.HelpNamespace = Nothing
        Me.coLoc21Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc21Text.HelpString = Nothing
        Me.coLoc21Text.LanguageBox = False
        Me.coLoc21Text.Location = New System.Drawing.Point(190, 31)
        Me.coLoc21Text.Mark = False
        Me.coLoc21Text.Name = "coLoc21Text"
        Me.coLoc21Text.OldName = ""
        Me.coLoc21Text.PrimaryKey = False
        Me.coLoc21Text.PrimaryKeyIndex = 0
        Me.coLoc21Text.PrimayKeyList = False
        Me.coLoc21Text.PrimayKeyListEmptyEntry = False
        Me.coLoc21Text.ReadOnly = False
        Me.coLoc21Text.ShowHelp = False
        Me.coLoc21Text.Size = New System.Drawing.Size(168, 21)
        Me.coLoc21Text.SqlStatement = Nothing
        Me.coLoc21Text.TabIndex = 4
        Me.coLoc21Text.ToolTipText = ""
        '
        'coLoc21
        '
        Me.coLoc21.AutoCompleteInList = True
        Me.coLoc21.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc21.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc21.Code = Nothing
        Me.coLoc21.DropDownListAlternativeDrawMode = False
        Me.coLoc21.Editable = False
        Me.coLoc21.FitToGrid = False
        Me.coLoc21.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc21.FixLanguage = False
        Me.coLoc21.FormattingEnabled = True
        Me.coLoc21.HelpKeyword = Nothing
        Me.coLoc21.HelpNamespace = Nothing
        Me.coLoc21.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc21.HelpString = Nothing
        Me.coLoc21.LanguageBox = False
        Me.coLoc21.Location = New System.Drawing.Point(121, 31)
        Me.coLoc21.Mark = False
        Me.coLoc21.Name = "coLoc21"
        Me.coLoc21.OldName = ""
        Me.coLoc21.PrimaryKey = False
        Me.coLoc21.PrimaryKeyIndex = 0
        Me.coLoc21.PrimayKeyList = False
        Me.coLoc21.PrimayKeyListEmptyEntry = False
        Me.coLoc21.ReadOnly = False
        Me.coLoc21.ShowHelp = False
        Me.coLoc21.Size = New System.Drawing.Size(63, 21)
        Me.coLoc21.SqlStatement = Nothing
        Me.coLoc21.TabIndex = 3
        Me.coLoc21.ToolTipText = ""
        '
        'lbLoc21
        '
        Me.lbLoc21.AutoEllipsis = True
        Me.lbLoc21.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc21.Editable = False
        Me.lbLoc21.FitToGrid = False
        Me.lbLoc21.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc21.FixLanguage = False
        Me.lbLoc21.Glass = False
        Me.lbLoc21.Heading = False
        Me.lbLoc21.HelpKeyword = Nothing
        Me.lbLoc21.HelpNamespace = Nothing
        Me.lbLoc21.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc21.HelpString = Nothing
        Me.lbLoc21.Location = New System.Drawing.Point(5, 33)
        Me.lbLoc21.Mark = False
        Me.lbLoc21.Name = "lbLoc21"
        Me.lbLoc21.ShowHelp = False
        Me.lbLoc21.Size = New System.Drawing.Size(99, 16)
        Me.lbLoc21.TabIndex = 2
        Me.lbLoc21.Text = "7.4. Lokalisation 2"
        '
        'frDiag2
        '
        Me.frDiag2.Controls.Add(Me.tlpCenter)
        Me.frDiag2.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDiag2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frDiag2.Editable = False
        Me.frDiag2.FitToGrid = False
        Me.frDiag2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDiag2.FixLanguage = False
        Me.frDiag2.Glass = False
        Me.frDiag2.Location = New System.Drawing.Point(3, 123)
        Me.frDiag2.Mark = False
        Me.frDiag2.Name = "frDiag2"
        Me.frDiag2.Root = False
        Me.frDiag2.Size = New System.Drawing.Size(744, 114)
        Me.frDiag2.TabIndex = 1
        Me.frDiag2.TabStop = False
        Me.frDiag2.Text = "8. Nebendiagnose"
        Me.frDiag2.TranslateContextMenuOptions = New System.Collections.Generic.Dictionary(Of Integer, String)()
        Me.frDiag2.TranslateDeleteQuestion = ""
        '
        'tlpCenter
        '
        Me.tlpCenter.ColumnCount = 2
        Me.tlpCenter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCenter.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCenter.Controls.Add(Me.paCenterLeft, 0, 0)
        Me.tlpCenter.Controls.Add(Me.paCenterRight, 1, 0)
        Me.tlpCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpCenter.Location = New System.Drawing.Point(3, 16)
        Me.tlpCenter.Name = "tlpCenter"
        Me.tlpCenter.RowCount = 1
        Me.tlpCenter.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpCenter.Size = New System.Drawing.Size(738, 95)
        Me.tlpCenter.TabIndex = 0
        '
        'paCenterLeft
        '
        Me.paCenterLeft.Controls.Add(Me.coLoc32Text)
        Me.paCenterLeft.Controls.Add(Me.coLoc12Text)
        Me.paCenterLeft.Controls.Add(Me.coLoc12)
        Me.paCenterLeft.Controls.Add(Me.lbLoc12)
        Me.paCenterLeft.Controls.Add(Me.lbDiag2)
        Me.paCenterLeft.Controls.Add(Me.coDiag2Text)
        Me.paCenterLeft.Controls.Add(Me.coDiag2)
        Me.paCenterLeft.Controls.Add(Me.lbLoc32)
        Me.paCenterLeft.Controls.Add(Me.coLoc32)
        Me.paCenterLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paCenterLeft.Location = New System.Drawing.Point(3, 3)
        Me.paCenterLeft.Name = "paCenterLeft"
        Me.paCenterLeft.Size = New System.Drawing.Size(363, 89)
        Me.paCenterLeft.TabIndex = 0
        '
        'coLoc32Text
        '
        Me.coLoc32Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc32Text.AutoCompleteInList = True
        Me.coLoc32Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc32Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc32Text.Code = Nothing
        Me.coLoc32Text.DropDownListAlternativeDrawMode = False
        Me.coLoc32Text.Editable = False
        Me.coLoc32Text.FitToGrid = False
        Me.coLoc32Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc32Text.FixLanguage = False
        Me.coLoc32Text.FormattingEnabled = True
        Me.coLoc32Text.HelpKeyword = Nothing
        Me.coLoc32Text.HelpNamespace = Nothing
        Me.coLoc32Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc32Text.HelpString = Nothing
        Me.coLoc32Text.LanguageBox = False
        Me.coLoc32Text.Location = New System.Drawing.Point(184, 60)
        Me.coLoc32Text.Mark = False
        Me.coLoc32Text.Name = "coLoc32Text"
        Me.coLoc32Text.OldName = ""
        Me.coLoc32Text.PrimaryKey = False
        Me.coLoc32Text.PrimaryKeyIndex = 0
        Me.coLoc32Text.PrimayKeyList = False
        Me.coLoc32Text.PrimayKeyListEmptyEntry = False
        Me.coLoc32Text.ReadOnly = False
        Me.coLoc32Text.ShowHelp = False
        Me.coLoc32Text.Size = New System.Drawing.Size(168, 21)
        Me.coLoc32Text.SqlStatement = Nothing
        Me.coLoc32Text.TabIndex = 8
        Me.coLoc32Text.ToolTipText = ""
        '
        'coLoc12Text
        '
        Me.coLoc12Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc12Text.AutoCompleteInList = True
        Me.coLoc12Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc12Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc12Text.Code = Nothing
        Me.coLoc12Text.DropDownListAlternativeDrawMode = False
        Me.coLoc12Text.Editable = False
        Me.coLoc12Text.FitToGrid = False
        Me.coLoc12Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc12Text.FixLanguage = False
        Me.coLoc12Text.FormattingEnabled = True
        Me.coLoc12Text.HelpKeyword = Nothing
        Me.coLoc12Text.HelpNamespace = Nothing
        Me.coLoc12Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc12Text.HelpString = Nothing
        Me.coLoc12Text.LanguageBox = False
        Me.coLoc12Text.Location = New System.Drawing.Point(184, 33)
        Me.coLoc12Text.Mark = False
        Me.coLoc12Text.Name = "coLoc12Text"
        Me.coLoc12Text.OldName = ""
        Me.coLoc12Text.PrimaryKey = False
        Me.coLoc12Text.PrimaryKeyIndex = 0
        Me.coLoc12Text.PrimayKeyList = False
        Me.coLoc12Text.PrimayKeyListEmptyEntry = False
        Me.coLoc12Text.ReadOnly = False
        Me.coLoc12Text.ShowHelp = False
        Me.coLoc12Text.Size = New System.Drawing.Size(168, 21)
        Me.coLoc12Text.SqlStatement = Nothing
        Me.coLoc12Text.TabIndex = 5
        Me.coLoc12Text.ToolTipText = ""
        '
        'coLoc12
        '
        Me.coLoc12.AutoCompleteInList = True
        Me.coLoc12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc12.Code = Nothing
        Me.coLoc12.DropDownListAlternativeDrawMode = False
        Me.coLoc12.Editable = False
        Me.coLoc12.FitToGrid = False
        Me.coLoc12.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc12.FixLanguage = False
        Me.coLoc12.FormattingEnabled = True
        Me.coLoc12.HelpKeyword = Nothing
        Me.coLoc12.HelpNamespace = Nothing
        Me.coLoc12.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc12.HelpString = Nothing
        Me.coLoc12.LanguageBox = False
        Me.coLoc12.Location = New System.Drawing.Point(115, 33)
        Me.coLoc12.Mark = False
        Me.coLoc12.Name = "coLoc12"
        Me.coLoc12.OldName = ""
        Me.coLoc12.PrimaryKey = False
        Me.coLoc12.PrimaryKeyIndex = 0
        Me.coLoc12.PrimayKeyList = False
        Me.coLoc12.PrimayKeyListEmptyEntry = False
        Me.coLoc12.ReadOnly = False
        Me.coLoc12.ShowHelp = False
        Me.coLoc12.Size = New System.Drawing.Size(63, 21)
        Me.coLoc12.SqlStatement = Nothing
        Me.coLoc12.TabIndex = 4
        Me.coLoc12.ToolTipText = ""
        '
        'lbLoc12
        '
        Me.lbLoc12.AutoEllipsis = True
        Me.lbLoc12.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc12.Editable = False
        Me.lbLoc12.FitToGrid = False
        Me.lbLoc12.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc12.FixLanguage = False
        Me.lbLoc12.Glass = False
        Me.lbLoc12.Heading = False
        Me.lbLoc12.HelpKeyword = Nothing
        Me.lbLoc12.HelpNamespace = Nothing
        Me.lbLoc12.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc12.HelpString = Nothing
        Me.lbLoc12.Location = New System.Drawing.Point(10, 35)
        Me.lbLoc12.Mark = False
        Me.lbLoc12.Name = "lbLoc12"
        Me.lbLoc12.ShowHelp = False
        Me.lbLoc12.Size = New System.Drawing.Size(99, 16)
        Me.lbLoc12.TabIndex = 3
        Me.lbLoc12.Text = "8.3. Lokalisation 1"
        '
        'lbDiag2
        '
        Me.lbDiag2.AutoEllipsis = True
        Me.lbDiag2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDiag2.Editable = False
        Me.lbDiag2.FitToGrid = False
        Me.lbDiag2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDiag2.FixLanguage = False
        Me.lbDiag2.Glass = False
        Me.lbDiag2.Heading = False
        Me.lbDiag2.HelpKeyword = Nothing
        Me.lbDiag2.HelpNamespace = Nothing
        Me.lbDiag2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiag2.HelpString = Nothing
        Me.lbDiag2.Location = New System.Drawing.Point(10, 9)
        Me.lbDiag2.Mark = False
        Me.lbDiag2.Name = "lbDiag2"
        Me.lbDiag2.ShowHelp = False
        Me.lbDiag2.Size = New System.Drawing.Size(99, 16)
        Me.lbDiag2.TabIndex = 0
        Me.lbDiag2.Text = "8.1. Diagnose"
        '
        'coDiag2Text
        '
        Me.coDiag2Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coDiag2Text.AutoCompleteInList = True
        Me.coDiag2Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag2Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag2Text.Code = Nothing
        Me.coDiag2Text.DropDownListAlternativeDrawMode = False
        Me.coDiag2Text.Editable = False
        Me.coDiag2Text.FitToGrid = False
        Me.coDiag2Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDiag2Text.FixLanguage = False
        Me.coDiag2Text.FormattingEnabled = True
        Me.coDiag2Text.HelpKeyword = Nothing
        Me.coDiag2Text.HelpNamespace = Nothing
        Me.coDiag2Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag2Text.HelpString = Nothing
        Me.coDiag2Text.LanguageBox = False
        Me.coDiag2Text.Location = New System.Drawing.Point(184, 7)
        Me.coDiag2Text.Mark = False
        Me.coDiag2Text.Name = "coDiag2Text"
        Me.coDiag2Text.OldName = ""
        Me.coDiag2Text.PrimaryKey = False
        Me.coDiag2Text.PrimaryKeyIndex = 0
        Me.coDiag2Text.PrimayKeyList = False
        Me.coDiag2Text.PrimayKeyListEmptyEntry = False
        Me.coDiag2Text.ReadOnly = False
        Me.coDiag2Text.ShowHelp = False
        Me.coDiag2Text.Size = New System.Drawing.Size(168, 21)
        Me.coDiag2Text.SqlStatement = Nothing
        Me.coDiag2Text.TabIndex = 2
        Me.coDiag2Text.ToolTipText = ""
        '
        'coDiag2
        '
        Me.coDiag2.AutoCompleteInList = True
        Me.coDiag2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDiag2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDiag2.Code = Nothing
        Me.coDiag2.DropDownListAlternativeDrawMode = False
        Me.coDiag2.Editable = False
        Me.coDiag2.FitToGrid = False
        Me.coDiag2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDiag2.FixLanguage = False
        Me.coDiag2.FormattingEnabled = True
        Me.coDiag2.HelpKeyword = Nothing
        Me.coDiag2.HelpNamespace = Nothing
        Me.coDiag2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDiag2.HelpString = Nothing
        Me.coDiag2.LanguageBox = False
        Me.coDiag2.Location = New System.Drawing.Point(115, 7)
        Me.coDiag2.Mark = False
        Me.coDiag2.Name = "coDiag2"
        Me.coDiag2.OldName = ""
        Me.coDiag2.PrimaryKey = False
        Me.coDiag2.PrimaryKeyIndex = 0
        Me.coDiag2.PrimayKeyList = False
        Me.coDiag2.PrimayKeyListEmptyEntry = False
        Me.coDiag2.ReadOnly = False
        Me.coDiag2.ShowHelp = False
        Me.coDiag2.Size = New System.Drawing.Size(63, 21)
        Me.coDiag2.SqlStatement = Nothing
        Me.coDiag2.TabIndex = 1
        Me.coDiag2.ToolTipText = ""
        '
        'lbLoc32
        '
        Me.lbLoc32.AutoEllipsis = True
        Me.lbLoc32.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc32.Editable = False
        Me.lbLoc32.FitToGrid = False
        Me.lbLoc32.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc32.FixLanguage = False
        Me.lbLoc32.Glass = False
        Me.lbLoc32.Heading = False
        Me.lbLoc32.HelpKeyword = Nothing
        Me.lbLoc32.HelpNamespace = Nothing
        Me.lbLoc32.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc32.HelpString = Nothing
        Me.lbLoc32.Location = New System.Drawing.Point(10, 62)
        Me.lbLoc32.Mark = False
        Me.lbLoc32.Name = "lbLoc32"
        Me.lbLoc32.ShowHelp = False
        Me.lbLoc32.Size = New System.Drawing.Size(99, 16)
        Me.lbLoc32.TabIndex = 6
        Me.lbLoc32.Text = "8.5. Lokalisation 3"
        '
        'coLoc32
        '
        Me.coLoc32.AutoCompleteInList = True
        Me.coLoc32.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc32.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc32.Code = Nothing
        Me.coLoc32.DropDownListAlternativeDrawMode = False
        Me.coLoc32.Editable = False
        Me.coLoc32.FitToGrid = False
        Me.coLoc32.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc32.FixLanguage = False
        Me.coLoc32.FormattingEnabled = True
        Me.coLoc32.HelpKeyword = Nothing
        Me.coLoc32.HelpNamespace = Nothing
        Me.coLoc32.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc32.HelpString = Nothing
        Me.coLoc32.LanguageBox = False
        Me.coLoc32.Location = New System.Drawing.Point(115, 60)
        Me.coLoc32.Mark = False
        Me.coLoc32.Name = "coLoc32"
        Me.coLoc32.OldName = ""
        Me.coLoc32.PrimaryKey = False
        Me.coLoc32.PrimaryKeyIndex = 0
        Me.coLoc32.PrimayKeyList = False
        Me.coLoc32.PrimayKeyListEmptyEntry = False
        Me.coLoc32.ReadOnly = False
        Me.coLoc32.ShowHelp = False
        Me.coLoc32.Size = New System.Drawing.Size(63, 21)
        Me.coLoc32.SqlStatement = Nothing
        Me.coLoc32.TabIndex = 7
        Me.coLoc32.ToolTipText = ""
        '
        'paCenterRight
        '
        Me.paCenterRight.Controls.Add(Me.dfLoc42)
        Me.paCenterRight.Controls.Add(Me.dfDiag2Other)
        Me.paCenterRight.Controls.Add(Me.lbLoc42)
        Me.paCenterRight.Controls.Add(Me.lbDiag2Other)
        Me.paCenterRight.Controls.Add(Me.coLoc22Text)
        Me.paCenterRight.Controls.Add(Me.coLoc22)
        Me.paCenterRight.Controls.Add(Me.lbLoc22)
        Me.paCenterRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.paCenterRight.Location = New System.Drawing.Point(372, 3)
        Me.paCenterRight.Name = "paCenterRight"
        Me.paCenterRight.Size = New System.Drawing.Size(363, 89)
        Me.paCenterRight.TabIndex = 1
        '
        'dfLoc42
        '
        Me.dfLoc42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfLoc42.AutoTime = False
        Me.dfLoc42.BackColor = System.Drawing.SystemColors.Window
        Me.dfLoc42.Code = Nothing
        Me.dfLoc42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLoc42.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfLoc42.Editable = False
        Me.dfLoc42.ErrorProvider = True
        Me.dfLoc42.FieldType = Controls1.DataField.eFieldType2.Undefined
        Me.dfLoc42.FitToGrid = False
        Me.dfLoc42.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLoc42.FixLanguage = False
        Me.dfLoc42.Format = ""
        Me.dfLoc42.HelpKeyword = Nothing
        Me.dfLoc42.HelpNamespace = Nothing
        Me.dfLoc42.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLoc42.HelpString = Nothing
        Me.dfLoc42.Location = New System.Drawing.Point(121, 58)
        Me.dfLoc42.Mark = False
        Me.dfLoc42.Mask = ""
        Me.dfLoc42.MaxLength = 40
        Me.dfLoc42.MaxValue = 0.0R
        Me.dfLoc42.MinValue = 0.0R
        Me.dfLoc42.Name = "dfLoc42"
        Me.dfLoc42.OldName = ""
        Me.dfLoc42.PrimaryKey = False
        Me.dfLoc42.PrimaryKeyIndex = 0
        Me.dfLoc42.ReadOnlyField = False
        Me.dfLoc42.ShowHelp = False
        Me.dfLoc42.Size = New System.Drawing.Size(237, 20)
        Me.dfLoc42.SubMask = ""
        Me.dfLoc42.TabIndex = 6
        Me.dfLoc42.ToolTipText = ""
        Me.dfLoc42.Valence = 0
        Me.dfLoc42.Value = ""
        '
        'dfDiag2Other
        '
        Me.dfDiag2Other.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDiag2Other.AutoTime = False
        Me.dfDiag2Other.BackColor = System.Drawing.SystemColors.Window
        Me.dfDiag2Other.Code = Nothing
        Me.dfDiag2Other.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDiag2Other.DataFieldType = Controls1.DataField.eFieldType.Char
        Me.dfDiag2Other.Editable = False
        Me.dfDiag2Other.ErrorProvider = True
        Me.dfDiag2Other.FieldType = Controls1.DataField.eFieldType2.Undefined
        Me.dfDiag2Other.FitToGrid = False
        Me.dfDiag2Other.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDiag2Other.FixLanguage = False
        Me.dfDiag2Other.Format = ""
        Me.dfDiag2Other.HelpKeyword = Nothing
        Me.dfDiag2Other.HelpNamespace = Nothing
        Me.dfDiag2Other.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDiag2Other.HelpString = Nothing
        Me.dfDiag2Other.Location = New System.Drawing.Point(121, 5)
        Me.dfDiag2Other.Mark = False
        Me.dfDiag2Other.Mask = ""
        Me.dfDiag2Other.MaxLength = 40
        Me.dfDiag2Other.MaxValue = 0.0R
        Me.dfDiag2Other.MinValue = 0.0R
        Me.dfDiag2Other.Name = "dfDiag2Other"
        Me.dfDiag2Other.OldName = ""
        Me.dfDiag2Other.PrimaryKey = False
        Me.dfDiag2Other.PrimaryKeyIndex = 0
        Me.dfDiag2Other.ReadOnlyField = False
        Me.dfDiag2Other.ShowHelp = False
        Me.dfDiag2Other.Size = New System.Drawing.Size(237, 20)
        Me.dfDiag2Other.SubMask = ""
        Me.dfDiag2Other.TabIndex = 1
        Me.dfDiag2Other.ToolTipText = ""
        Me.dfDiag2Other.Valence = 0
        Me.dfDiag2Other.Value = ""
        '
        'lbLoc42
        '
        Me.lbLoc42.AutoEllipsis = True
        Me.lbLoc42.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc42.Editable = False
        Me.lbLoc42.FitToGrid = False
        Me.lbLoc42.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc42.FixLanguage = False
        Me.lbLoc42.Glass = False
        Me.lbLoc42.Heading = False
        Me.lbLoc42.HelpKeyword = Nothing
        Me.lbLoc42.HelpNamespace = Nothing
        Me.lbLoc42.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc42.HelpString = Nothing
        Me.lbLoc42.Location = New System.Drawing.Point(5, 52)
        Me.lbLoc42.Mark = False
        Me.lbLoc42.Name = "lbLoc42"
        Me.lbLoc42.ShowHelp = False
        Me.lbLoc42.Size = New System.Drawing.Size(99, 32)
        Me.lbLoc42.TabIndex = 5
        Me.lbLoc42.Text = "8.6. Sonstige Lokalisation (""99"")"
        '
        'lbDiag2Other
        '
        Me.lbDiag2Other.AutoEllipsis = True
        Me.lbDiag2Other.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDiag2Other.Editable = False
        Me.lbDiag2Other.FitToGrid = False
        Me.lbDiag2Other.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDiag2Other.FixLanguage = False
        Me.lbDiag2Other.Glass = False
        Me.lbDiag2Other.Heading = False
        Me.lbDiag2Other.HelpKeyword = Nothing
        Me.lbDiag2Other.HelpNamespace = Nothing
        Me.lbDiag2Other.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDiag2Other.HelpString = Nothing
        Me.lbDiag2Other.Location = New System.Drawing.Point(5, 7)
        Me.lbDiag2Other.Mark = False
        Me.lbDiag2Other.Name = "lbDiag2Other"
        Me.lbDiag2Other.ShowHelp = False
        Me.lbDiag2Other.Size = New System.Drawing.Size(110, 16)
        Me.lbDiag2Other.TabIndex = 0
        Me.lbDiag2Other.Text = "8.2. sonstiges (""99"")"
        '
        'coLoc22Text
        '
        Me.coLoc22Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coLoc22Text.AutoCompleteInList = True
        Me.coLoc22Text.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc22Text.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc22Text.Code = Nothing
        Me.coLoc22Text.DropDownListAlternativeDrawMode = False
        Me.coLoc22Text.Editable = False
        Me.coLoc22Text.FitToGrid = False
        Me.coLoc22Text.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc22Text.FixLanguage = False
        Me.coLoc22Text.FormattingEnabled = True
        Me.coLoc22Text.HelpKeyword = Nothing
        Me.coLoc22Text.HelpNamespace = Nothing
        Me.coLoc22Text.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc22Text.HelpString = Nothing
        Me.coLoc22Text.LanguageBox = False
        Me.coLoc22Text.Location = New System.Drawing.Point(190, 31)
        Me.coLoc22Text.Mark = False
        Me.coLoc22Text.Name = "coLoc22Text"
        Me.coLoc22Text.OldName = ""
        Me.coLoc22Text.PrimaryKey = False
        Me.coLoc22Text.PrimaryKeyIndex = 0
        Me.coLoc22Text.PrimayKeyList = False
        Me.coLoc22Text.PrimayKeyListEmptyEntry = False
        Me.coLoc22Text.ReadOnly = False
        Me.coLoc22Text.ShowHelp = False
        Me.coLoc22Text.Size = New System.Drawing.Size(168, 21)
        Me.coLoc22Text.SqlStatement = Nothing
        Me.coLoc22Text.TabIndex = 4
        Me.coLoc22Text.ToolTipText = ""
        '
        'coLoc22
        '
        Me.coLoc22.AutoCompleteInList = True
        Me.coLoc22.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coLoc22.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coLoc22.Code = Nothing
        Me.coLoc22.DropDownListAlternativeDrawMode = False
        Me.coLoc22.Editable = False
        Me.coLoc22.FitToGrid = False
        Me.coLoc22.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coLoc22.FixLanguage = False
        Me.coLoc22.FormattingEnabled = True
        Me.coLoc22.HelpKeyword = Nothing
        Me.coLoc22.HelpNamespace = Nothing
        Me.coLoc22.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coLoc22.HelpString = Nothing
        Me.coLoc22.LanguageBox = False
        Me.coLoc22.Location = New System.Drawing.Point(121, 31)
        Me.coLoc22.Mark = False
        Me.coLoc22.Name = "coLoc22"
        Me.coLoc22.OldName = ""
        Me.coLoc22.PrimaryKey = False
        Me.coLoc22.PrimaryKeyIndex = 0
        Me.coLoc22.PrimayKeyList = False
        Me.coLoc22.PrimayKeyListEmptyEntry = False
        Me.coLoc22.ReadOnly = False
        Me.coLoc22.ShowHelp = False
        Me.coLoc22.Size = New System.Drawing.Size(63, 21)
        Me.coLoc22.SqlStatement = Nothing
        Me.coLoc22.TabIndex = 3
        Me.coLoc22.ToolTipText = ""
        '
        'lbLoc22
        '
        Me.lbLoc22.AutoEllipsis = True
        Me.lbLoc22.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbLoc22.Editable = False
        Me.lbLoc22.FitToGrid = False
        Me.lbLoc22.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbLoc22.FixLanguage = False
        Me.lbLoc22.Glass = False
        Me.lbLoc22.Heading = False
        Me.lbLoc22.HelpKeyword = Nothing
        Me.lbLoc22.HelpNamespace = Nothing
        Me.lbLoc22.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbLoc22.HelpString = Nothing
        Me.lbLoc22.Location = New System.Drawing.Point(5, 33)
        Me.lbLoc22.Mark = False
        Me.lbLoc22.Name = "lbLoc22"
        Me.lbLoc22.ShowHelp = False
        Me.lbLoc22.Size = New System.Drawing.Size(99, 16)
        Me.lbLoc22.TabIndex = 2
        Me.lbLoc22.Text = "8.4. Lokalisation 2"
        '
        'WadDocumentation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlpMain)
        Me.DoubleBuffered = True
        Me.Name = "WadDocumentation"
        Me.Size = New System.Drawing.Size(750, 400)
        Me.tlpMain.ResumeLayout(False)
        Me.frAnamnese.ResumeLayout(False)
        Me.frAnamnese.PerformLayout()
        Me.frDiag1.ResumeLayout(False)
        Me.tlpTop.ResumeLayout(False)
        Me.paTopLeft.ResumeLayout(False)
        Me.paTopRight.ResumeLayout(False)
        Me.paTopRight.PerformLayout()
        Me.frDiag2.ResumeLayout(False)
        Me.tlpCenter.ResumeLayout(False)
        Me.paCenterLeft.ResumeLayout(False)
        Me.paCenterRight.ResumeLayout(False)
        Me.paCenterRight.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
