Partial Class WadTestProtocol
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTestProtocol))
        Me.frTestProtocol = New Controls1.Frame
        Me.pbDefaultTime = New Controls1.PushButton
        Me.pbEmptyType1 = New Controls1.PushButton
        Me.pbEmptyType4 = New Controls1.PushButton
        Me.tlpTyp = New System.Windows.Forms.TableLayoutPanel
        Me.frType4 = New Controls1.Frame
        Me.coTime12 = New Controls1.ComboBox
        Me.coTime11 = New Controls1.ComboBox
        Me.coTime10 = New Controls1.ComboBox
        Me.coTime9 = New Controls1.ComboBox
        Me.coTime8 = New Controls1.ComboBox
        Me.coTime7 = New Controls1.ComboBox
        Me.frType1 = New Controls1.Frame
        Me.coTime6 = New Controls1.ComboBox
        Me.coTime5 = New Controls1.ComboBox
        Me.coTime4 = New Controls1.ComboBox
        Me.coTime3 = New Controls1.ComboBox
        Me.coTime2 = New Controls1.ComboBox
        Me.coTime1 = New Controls1.ComboBox
        Me.pbSave = New Controls1.PushButton
        Me.tblPrintBlock = New System.Windows.Forms.DataGridView
        Me.lbPrintBlock = New Controls1.Label
        Me.pbCancel = New Controls1.PushButton
        Me.dfPrintPages = New Controls1.DataField
        Me.lnPrintPages = New Controls1.Label
        Me.pbPrintTest = New Controls1.PushButton
        Me.rbPrintText = New Controls1.RadioButton
        Me.rbPrintPrint = New Controls1.RadioButton
        Me.pbPrintBlockDelete = New Controls1.PushButton
        Me.panTyp = New System.Windows.Forms.Panel
        Me.rbTyp1 = New Controls1.RadioButton
        Me.rbTyp4 = New Controls1.RadioButton
        Me.scMain = New System.Windows.Forms.SplitContainer
        Me.tblBlock = New System.Windows.Forms.DataGridView
        Me.lbBlock = New Controls1.Label
        Me.tlpButtons = New System.Windows.Forms.TableLayoutPanel
        Me.tlpPrintBlock = New System.Windows.Forms.TableLayoutPanel
        Me.panBlock = New System.Windows.Forms.Panel
        Me.pbBlockRemove = New Controls1.PushButton
        Me.pbBlockAdd = New Controls1.PushButton
        Me.panPrintBlock = New System.Windows.Forms.Panel
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.frPrint = New Controls1.Frame
        Me.cbExtendedHight = New Controls1.CheckBox
        Me.cbPatientHeader = New Controls1.CheckBox
        Me.frTestProtocol.SuspendLayout()
        Me.tlpTyp.SuspendLayout()
        Me.frType4.SuspendLayout()
        Me.frType1.SuspendLayout()
        CType(Me.tblPrintBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTyp.SuspendLayout()
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.scMain.Panel1.SuspendLayout()
        Me.scMain.Panel2.SuspendLayout()
        Me.scMain.SuspendLayout()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpButtons.SuspendLayout()
        Me.tlpPrintBlock.SuspendLayout()
        Me.panBlock.SuspendLayout()
        Me.panPrintBlock.SuspendLayout()
        Me.frPrint.SuspendLayout()
        Me.SuspendLayout()
        '
        'frTestProtocol
        '
        Me.frTestProtocol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTestProtocol.Controls.Add(Me.pbDefaultTime)
        Me.frTestProtocol.Controls.Add(Me.pbEmptyType1)
        Me.frTestProtocol.Controls.Add(Me.pbEmptyType4)
        Me.frTestProtocol.Controls.Add(Me.tlpTyp)
        Me.frTestProtocol.Editable = False
        Me.frTestProtocol.FitToGrid = False
        Me.frTestProtocol.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTestProtocol.FixLanguage = False
        Me.frTestProtocol.Glass = False
        Me.frTestProtocol.Location = New System.Drawing.Point(7, 414)
        Me.frTestProtocol.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTestProtocol.Mark = False
        Me.frTestProtocol.Name = "frTestProtocol"
        Me.frTestProtocol.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTestProtocol.ReducedEditable = False
        Me.frTestProtocol.Root = False
        Me.frTestProtocol.Size = New System.Drawing.Size(902, 285)
        Me.frTestProtocol.TabIndex = 3
        Me.frTestProtocol.TabStop = False
        Me.frTestProtocol.Text = "Ablesezeitpunkte für das allgemeine und das patienteneigene Testprotokoll Formula" & _
            "r"
        Me.frTestProtocol.TextOnlyEditable = False
        Me.frTestProtocol.TranslateDeleteQuestion = ""
        '
        'pbDefaultTime
        '
        Me.pbDefaultTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbDefaultTime.AutoEllipsis = True
        Me.pbDefaultTime.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbDefaultTime.Code = Nothing
        Me.pbDefaultTime.Editable = False
        Me.pbDefaultTime.File = Nothing
        Me.pbDefaultTime.FileFilter = Nothing
        Me.pbDefaultTime.FitToGrid = False
        Me.pbDefaultTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDefaultTime.FixLanguage = False
        Me.pbDefaultTime.HelpKeyword = Nothing
        Me.pbDefaultTime.HelpNamespace = ""
        Me.pbDefaultTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDefaultTime.HelpString = ""
        Me.pbDefaultTime.Location = New System.Drawing.Point(191, 245)
        Me.pbDefaultTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDefaultTime.Mark = False
        Me.pbDefaultTime.Name = "pbDefaultTime"
        Me.pbDefaultTime.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbDefaultTime.ReducedEditable = False
        Me.pbDefaultTime.Report = Nothing
        Me.pbDefaultTime.ShowHelp = False
        Me.pbDefaultTime.Size = New System.Drawing.Size(255, 28)
        Me.pbDefaultTime.TabIndex = 9
        Me.pbDefaultTime.Text = "Typ 4 Standardzeiten"
        Me.pbDefaultTime.TextOnlyEditable = False
        Me.pbDefaultTime.ToolTipText = "Typ 4 Standardzeiten"
        Me.pbDefaultTime.TransparentColor = "#D4D0C8"
        Me.pbDefaultTime.UserdefindPicture = Nothing
        Me.pbDefaultTime.UseVisualStyleBackColor = True
        Me.pbDefaultTime.Valence = 0
        '
        'pbEmptyType1
        '
        Me.pbEmptyType1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbEmptyType1.AutoEllipsis = True
        Me.pbEmptyType1.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbEmptyType1.Code = Nothing
        Me.pbEmptyType1.Editable = False
        Me.pbEmptyType1.File = Nothing
        Me.pbEmptyType1.FileFilter = Nothing
        Me.pbEmptyType1.FitToGrid = False
        Me.pbEmptyType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbEmptyType1.FixLanguage = False
        Me.pbEmptyType1.HelpKeyword = Nothing
        Me.pbEmptyType1.HelpNamespace = ""
        Me.pbEmptyType1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbEmptyType1.HelpString = ""
        Me.pbEmptyType1.Location = New System.Drawing.Point(716, 245)
        Me.pbEmptyType1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbEmptyType1.Mark = False
        Me.pbEmptyType1.Name = "pbEmptyType1"
        Me.pbEmptyType1.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbEmptyType1.ReducedEditable = False
        Me.pbEmptyType1.Report = Nothing
        Me.pbEmptyType1.ShowHelp = False
        Me.pbEmptyType1.Size = New System.Drawing.Size(177, 28)
        Me.pbEmptyType1.TabIndex = 8
        Me.pbEmptyType1.Text = "Typ 1 Zeitpunkte leeren"
        Me.pbEmptyType1.TextOnlyEditable = False
        Me.pbEmptyType1.ToolTipText = ""
        Me.pbEmptyType1.TransparentColor = "#D4D0C8"
        Me.pbEmptyType1.UserdefindPicture = Nothing
        Me.pbEmptyType1.UseVisualStyleBackColor = True
        Me.pbEmptyType1.Valence = 0
        '
        'pbEmptyType4
        '
        Me.pbEmptyType4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbEmptyType4.AutoEllipsis = True
        Me.pbEmptyType4.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbEmptyType4.Code = Nothing
        Me.pbEmptyType4.Editable = False
        Me.pbEmptyType4.File = Nothing
        Me.pbEmptyType4.FileFilter = Nothing
        Me.pbEmptyType4.FitToGrid = False
        Me.pbEmptyType4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbEmptyType4.FixLanguage = False
        Me.pbEmptyType4.HelpKeyword = Nothing
        Me.pbEmptyType4.HelpNamespace = ""
        Me.pbEmptyType4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbEmptyType4.HelpString = ""
        Me.pbEmptyType4.Location = New System.Drawing.Point(7, 245)
        Me.pbEmptyType4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbEmptyType4.Mark = False
        Me.pbEmptyType4.Name = "pbEmptyType4"
        Me.pbEmptyType4.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbEmptyType4.ReducedEditable = False
        Me.pbEmptyType4.Report = Nothing
        Me.pbEmptyType4.ShowHelp = False
        Me.pbEmptyType4.Size = New System.Drawing.Size(177, 28)
        Me.pbEmptyType4.TabIndex = 7
        Me.pbEmptyType4.Text = "Typ 4 Zeitpunkte leeren"
        Me.pbEmptyType4.TextOnlyEditable = False
        Me.pbEmptyType4.ToolTipText = ""
        Me.pbEmptyType4.TransparentColor = "#D4D0C8"
        Me.pbEmptyType4.UserdefindPicture = Nothing
        Me.pbEmptyType4.UseVisualStyleBackColor = True
        Me.pbEmptyType4.Valence = 0
        '
        'tlpTyp
        '
        Me.tlpTyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpTyp.ColumnCount = 2
        Me.tlpTyp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTyp.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTyp.Controls.Add(Me.frType4, 0, 0)
        Me.tlpTyp.Controls.Add(Me.frType1, 1, 0)
        Me.tlpTyp.Location = New System.Drawing.Point(4, 18)
        Me.tlpTyp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tlpTyp.Name = "tlpTyp"
        Me.tlpTyp.RowCount = 1
        Me.tlpTyp.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTyp.Size = New System.Drawing.Size(895, 223)
        Me.tlpTyp.TabIndex = 0
        '
        'frType4
        '
        Me.frType4.Controls.Add(Me.coTime12)
        Me.frType4.Controls.Add(Me.coTime11)
        Me.frType4.Controls.Add(Me.coTime10)
        Me.frType4.Controls.Add(Me.coTime9)
        Me.frType4.Controls.Add(Me.coTime8)
        Me.frType4.Controls.Add(Me.coTime7)
        Me.frType4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frType4.Editable = False
        Me.frType4.FitToGrid = False
        Me.frType4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frType4.FixLanguage = False
        Me.frType4.Glass = False
        Me.frType4.Location = New System.Drawing.Point(4, 3)
        Me.frType4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frType4.Mark = False
        Me.frType4.Name = "frType4"
        Me.frType4.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frType4.ReducedEditable = False
        Me.frType4.Root = False
        Me.frType4.Size = New System.Drawing.Size(439, 217)
        Me.frType4.TabIndex = 0
        Me.frType4.TabStop = False
        Me.frType4.Text = "Typ 4"
        Me.frType4.TextOnlyEditable = False
        Me.frType4.TranslateDeleteQuestion = ""
        '
        'coTime12
        '
        Me.coTime12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime12.AutoCompleteInList = True
        Me.coTime12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime12.BackColor = System.Drawing.SystemColors.Window
        Me.coTime12.Code = Nothing
        Me.coTime12.DropDownListAlternativeDrawMode = False
        Me.coTime12.Editable = False
        Me.coTime12.FitToGrid = False
        Me.coTime12.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime12.FixLanguage = False
        Me.coTime12.FormattingEnabled = True
        Me.coTime12.HelpKeyword = Nothing
        Me.coTime12.HelpNamespace = Nothing
        Me.coTime12.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime12.HelpString = Nothing
        Me.coTime12.LanguageBox = False
        Me.coTime12.Location = New System.Drawing.Point(21, 178)
        Me.coTime12.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime12.Mark = False
        Me.coTime12.Name = "coTime12"
        Me.coTime12.NoTextSearchPatch = False
        Me.coTime12.OldName = ""
        Me.coTime12.PrimaryKey = False
        Me.coTime12.PrimaryKeyIndex = 0
        Me.coTime12.PrimayKeyList = False
        Me.coTime12.PrimayKeyListEmptyEntry = False
        Me.coTime12.ReadOnly = False
        Me.coTime12.ReducedEditable = False
        Me.coTime12.ShowHelp = False
        Me.coTime12.Size = New System.Drawing.Size(403, 23)
        Me.coTime12.SqlStatement = Nothing
        Me.coTime12.TabIndex = 5
        Me.coTime12.TextOnlyEditable = False
        Me.coTime12.ToolTipText = ""
        '
        'coTime11
        '
        Me.coTime11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime11.AutoCompleteInList = True
        Me.coTime11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime11.BackColor = System.Drawing.SystemColors.Window
        Me.coTime11.Code = Nothing
        Me.coTime11.DropDownListAlternativeDrawMode = False
        Me.coTime11.Editable = False
        Me.coTime11.FitToGrid = False
        Me.coTime11.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime11.FixLanguage = False
        Me.coTime11.FormattingEnabled = True
        Me.coTime11.HelpKeyword = Nothing
        Me.coTime11.HelpNamespace = Nothing
        Me.coTime11.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime11.HelpString = Nothing
        Me.coTime11.LanguageBox = False
        Me.coTime11.Location = New System.Drawing.Point(21, 147)
        Me.coTime11.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime11.Mark = False
        Me.coTime11.Name = "coTime11"
        Me.coTime11.NoTextSearchPatch = False
        Me.coTime11.OldName = ""
        Me.coTime11.PrimaryKey = False
        Me.coTime11.PrimaryKeyIndex = 0
        Me.coTime11.PrimayKeyList = False
        Me.coTime11.PrimayKeyListEmptyEntry = False
        Me.coTime11.ReadOnly = False
        Me.coTime11.ReducedEditable = False
        Me.coTime11.ShowHelp = False
        Me.coTime11.Size = New System.Drawing.Size(403, 23)
        Me.coTime11.SqlStatement = Nothing
        Me.coTime11.TabIndex = 4
        Me.coTime11.TextOnlyEditable = False
        Me.coTime11.ToolTipText = ""
        '
        'coTime10
        '
        Me.coTime10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime10.AutoCompleteInList = True
        Me.coTime10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime10.BackColor = System.Drawing.SystemColors.Window
        Me.coTime10.Code = Nothing
        Me.coTime10.DropDownListAlternativeDrawMode = False
        Me.coTime10.Editable = False
        Me.coTime10.FitToGrid = False
        Me.coTime10.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime10.FixLanguage = False
        Me.coTime10.FormattingEnabled = True
        Me.coTime10.HelpKeyword = Nothing
        Me.coTime10.HelpNamespace = Nothing
        Me.coTime10.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime10.HelpString = Nothing
        Me.coTime10.LanguageBox = False
        Me.coTime10.Location = New System.Drawing.Point(21, 115)
        Me.coTime10.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime10.Mark = False
        Me.coTime10.Name = "coTime10"
        Me.coTime10.NoTextSearchPatch = False
        Me.coTime10.OldName = ""
        Me.coTime10.PrimaryKey = False
        Me.coTime10.PrimaryKeyIndex = 0
        Me.coTime10.PrimayKeyList = False
        Me.coTime10.PrimayKeyListEmptyEntry = False
        Me.coTime10.ReadOnly = False
        Me.coTime10.ReducedEditable = False
        Me.coTime10.ShowHelp = False
        Me.coTime10.Size = New System.Drawing.Size(403, 23)
        Me.coTime10.SqlStatement = Nothing
        Me.coTime10.TabIndex = 3
        Me.coTime10.TextOnlyEditable = False
        Me.coTime10.ToolTipText = ""
        '
        'coTime9
        '
        Me.coTime9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime9.AutoCompleteInList = True
        Me.coTime9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime9.BackColor = System.Drawing.SystemColors.Window
        Me.coTime9.Code = Nothing
        Me.coTime9.DropDownListAlternativeDrawMode = False
        Me.coTime9.Editable = False
        Me.coTime9.FitToGrid = False
        Me.coTime9.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime9.FixLanguage = False
        Me.coTime9.FormattingEnabled = True
        Me.coTime9.HelpKeyword = Nothing
        Me.coTime9.HelpNamespace = Nothing
        Me.coTime9.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime9.HelpString = Nothing
        Me.coTime9.LanguageBox = False
        Me.coTime9.Location = New System.Drawing.Point(21, 84)
        Me.coTime9.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime9.Mark = False
        Me.coTime9.Name = "coTime9"
        Me.coTime9.NoTextSearchPatch = False
        Me.coTime9.OldName = ""
        Me.coTime9.PrimaryKey = False
        Me.coTime9.PrimaryKeyIndex = 0
        Me.coTime9.PrimayKeyList = False
        Me.coTime9.PrimayKeyListEmptyEntry = False
        Me.coTime9.ReadOnly = False
        Me.coTime9.ReducedEditable = False
        Me.coTime9.ShowHelp = False
        Me.coTime9.Size = New System.Drawing.Size(403, 23)
        Me.coTime9.SqlStatement = Nothing
        Me.coTime9.TabIndex = 2
        Me.coTime9.TextOnlyEditable = False
        Me.coTime9.ToolTipText = ""
        '
        'coTime8
        '
        Me.coTime8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime8.AutoCompleteInList = True
        Me.coTime8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime8.BackColor = System.Drawing.SystemColors.Window
        Me.coTime8.Code = Nothing
        Me.coTime8.DropDownListAlternativeDrawMode = False
        Me.coTime8.Editable = False
        Me.coTime8.FitToGrid = False
        Me.coTime8.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime8.FixLanguage = False
        Me.coTime8.FormattingEnabled = True
        Me.coTime8.HelpKeyword = Nothing
        Me.coTime8.HelpNamespace = Nothing
        Me.coTime8.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime8.HelpString = Nothing
        Me.coTime8.LanguageBox = False
        Me.coTime8.Location = New System.Drawing.Point(21, 53)
        Me.coTime8.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime8.Mark = False
        Me.coTime8.Name = "coTime8"
        Me.coTime8.NoTextSearchPatch = False
        Me.coTime8.OldName = ""
        Me.coTime8.PrimaryKey = False
        Me.coTime8.PrimaryKeyIndex = 0
        Me.coTime8.PrimayKeyList = False
        Me.coTime8.PrimayKeyListEmptyEntry = False
        Me.coTime8.ReadOnly = False
        Me.coTime8.ReducedEditable = False
        Me.coTime8.ShowHelp = False
        Me.coTime8.Size = New System.Drawing.Size(403, 23)
        Me.coTime8.SqlStatement = Nothing
        Me.coTime8.TabIndex = 1
        Me.coTime8.TextOnlyEditable = False
        Me.coTime8.ToolTipText = ""
        '
        'coTime7
        '
        Me.coTime7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime7.AutoCompleteInList = True
        Me.coTime7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime7.BackColor = System.Drawing.SystemColors.Window
        Me.coTime7.Code = Nothing
        Me.coTime7.DropDownListAlternativeDrawMode = False
        Me.coTime7.Editable = False
        Me.coTime7.FitToGrid = False
        Me.coTime7.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime7.FixLanguage = False
        Me.coTime7.FormattingEnabled = True
        Me.coTime7.HelpKeyword = Nothing
        Me.coTime7.HelpNamespace = Nothing
        Me.coTime7.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime7.HelpString = Nothing
        Me.coTime7.LanguageBox = False
        Me.coTime7.Location = New System.Drawing.Point(21, 22)
        Me.coTime7.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime7.Mark = False
        Me.coTime7.Name = "coTime7"
        Me.coTime7.NoTextSearchPatch = False
        Me.coTime7.OldName = ""
        Me.coTime7.PrimaryKey = False
        Me.coTime7.PrimaryKeyIndex = 0
        Me.coTime7.PrimayKeyList = False
        Me.coTime7.PrimayKeyListEmptyEntry = False
        Me.coTime7.ReadOnly = False
        Me.coTime7.ReducedEditable = False
        Me.coTime7.ShowHelp = False
        Me.coTime7.Size = New System.Drawing.Size(403, 23)
        Me.coTime7.SqlStatement = Nothing
        Me.coTime7.TabIndex = 0
        Me.coTime7.TextOnlyEditable = False
        Me.coTime7.ToolTipText = ""
        '
        'frType1
        '
        Me.frType1.Controls.Add(Me.coTime6)
        Me.frType1.Controls.Add(Me.coTime5)
        Me.frType1.Controls.Add(Me.coTime4)
        Me.frType1.Controls.Add(Me.coTime3)
        Me.frType1.Controls.Add(Me.coTime2)
        Me.frType1.Controls.Add(Me.coTime1)
        Me.frType1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frType1.Editable = False
        Me.frType1.FitToGrid = False
        Me.frType1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frType1.FixLanguage = False
        Me.frType1.Glass = False
        Me.frType1.Location = New System.Drawing.Point(451, 3)
        Me.frType1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frType1.Mark = False
        Me.frType1.Name = "frType1"
        Me.frType1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frType1.ReducedEditable = False
        Me.frType1.Root = False
        Me.frType1.Size = New System.Drawing.Size(440, 217)
        Me.frType1.TabIndex = 1
        Me.frType1.TabStop = False
        Me.frType1.Text = "Typ 1"
        Me.frType1.TextOnlyEditable = False
        Me.frType1.TranslateDeleteQuestion = ""
        '
        'coTime6
        '
        Me.coTime6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime6.AutoCompleteInList = True
        Me.coTime6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime6.BackColor = System.Drawing.SystemColors.Window
        Me.coTime6.Code = Nothing
        Me.coTime6.DropDownListAlternativeDrawMode = False
        Me.coTime6.Editable = False
        Me.coTime6.FitToGrid = False
        Me.coTime6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime6.FixLanguage = False
        Me.coTime6.FormattingEnabled = True
        Me.coTime6.HelpKeyword = Nothing
        Me.coTime6.HelpNamespace = Nothing
        Me.coTime6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime6.HelpString = Nothing
        Me.coTime6.LanguageBox = False
        Me.coTime6.Location = New System.Drawing.Point(21, 178)
        Me.coTime6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime6.Mark = False
        Me.coTime6.Name = "coTime6"
        Me.coTime6.NoTextSearchPatch = False
        Me.coTime6.OldName = ""
        Me.coTime6.PrimaryKey = False
        Me.coTime6.PrimaryKeyIndex = 0
        Me.coTime6.PrimayKeyList = False
        Me.coTime6.PrimayKeyListEmptyEntry = False
        Me.coTime6.ReadOnly = False
        Me.coTime6.ReducedEditable = False
        Me.coTime6.ShowHelp = False
        Me.coTime6.Size = New System.Drawing.Size(404, 23)
        Me.coTime6.SqlStatement = Nothing
        Me.coTime6.TabIndex = 5
        Me.coTime6.TextOnlyEditable = False
        Me.coTime6.ToolTipText = ""
        '
        'coTime5
        '
        Me.coTime5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime5.AutoCompleteInList = True
        Me.coTime5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime5.BackColor = System.Drawing.SystemColors.Window
        Me.coTime5.Code = Nothing
        Me.coTime5.DropDownListAlternativeDrawMode = False
        Me.coTime5.Editable = False
        Me.coTime5.FitToGrid = False
        Me.coTime5.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime5.FixLanguage = False
        Me.coTime5.FormattingEnabled = True
        Me.coTime5.HelpKeyword = Nothing
        Me.coTime5.HelpNamespace = Nothing
        Me.coTime5.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime5.HelpString = Nothing
        Me.coTime5.LanguageBox = False
        Me.coTime5.Location = New System.Drawing.Point(21, 147)
        Me.coTime5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime5.Mark = False
        Me.coTime5.Name = "coTime5"
        Me.coTime5.NoTextSearchPatch = False
        Me.coTime5.OldName = ""
        Me.coTime5.PrimaryKey = False
        Me.coTime5.PrimaryKeyIndex = 0
        Me.coTime5.PrimayKeyList = False
        Me.coTime5.PrimayKeyListEmptyEntry = False
        Me.coTime5.ReadOnly = False
        Me.coTime5.ReducedEditable = False
        Me.coTime5.ShowHelp = False
        Me.coTime5.Size = New System.Drawing.Size(404, 23)
        Me.coTime5.SqlStatement = Nothing
        Me.coTime5.TabIndex = 4
        Me.coTime5.TextOnlyEditable = False
        Me.coTime5.ToolTipText = ""
        '
        'coTime4
        '
        Me.coTime4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime4.AutoCompleteInList = True
        Me.coTime4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime4.BackColor = System.Drawing.SystemColors.Window
        Me.coTime4.Code = Nothing
        Me.coTime4.DropDownListAlternativeDrawMode = False
        Me.coTime4.Editable = False
        Me.coTime4.FitToGrid = False
        Me.coTime4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime4.FixLanguage = False
        Me.coTime4.FormattingEnabled = True
        Me.coTime4.HelpKeyword = Nothing
        Me.coTime4.HelpNamespace = Nothing
        Me.coTime4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime4.HelpString = Nothing
        Me.coTime4.LanguageBox = False
        Me.coTime4.Location = New System.Drawing.Point(21, 115)
        Me.coTime4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime4.Mark = False
        Me.coTime4.Name = "coTime4"
        Me.coTime4.NoTextSearchPatch = False
        Me.coTime4.OldName = ""
        Me.coTime4.PrimaryKey = False
        Me.coTime4.PrimaryKeyIndex = 0
        Me.coTime4.PrimayKeyList = False
        Me.coTime4.PrimayKeyListEmptyEntry = False
        Me.coTime4.ReadOnly = False
        Me.coTime4.ReducedEditable = False
        Me.coTime4.ShowHelp = False
        Me.coTime4.Size = New System.Drawing.Size(404, 23)
        Me.coTime4.SqlStatement = Nothing
        Me.coTime4.TabIndex = 3
        Me.coTime4.TextOnlyEditable = False
        Me.coTime4.ToolTipText = ""
        '
        'coTime3
        '
        Me.coTime3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime3.AutoCompleteInList = True
        Me.coTime3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime3.BackColor = System.Drawing.SystemColors.Window
        Me.coTime3.Code = Nothing
        Me.coTime3.DropDownListAlternativeDrawMode = False
        Me.coTime3.Editable = False
        Me.coTime3.FitToGrid = False
        Me.coTime3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime3.FixLanguage = False
        Me.coTime3.FormattingEnabled = True
        Me.coTime3.HelpKeyword = Nothing
        Me.coTime3.HelpNamespace = Nothing
        Me.coTime3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime3.HelpString = Nothing
        Me.coTime3.LanguageBox = False
        Me.coTime3.Location = New System.Drawing.Point(21, 84)
        Me.coTime3.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime3.Mark = False
        Me.coTime3.Name = "coTime3"
        Me.coTime3.NoTextSearchPatch = False
        Me.coTime3.OldName = ""
        Me.coTime3.PrimaryKey = False
        Me.coTime3.PrimaryKeyIndex = 0
        Me.coTime3.PrimayKeyList = False
        Me.coTime3.PrimayKeyListEmptyEntry = False
        Me.coTime3.ReadOnly = False
        Me.coTime3.ReducedEditable = False
        Me.coTime3.ShowHelp = False
        Me.coTime3.Size = New System.Drawing.Size(404, 23)
        Me.coTime3.SqlStatement = Nothing
        Me.coTime3.TabIndex = 2
        Me.coTime3.TextOnlyEditable = False
        Me.coTime3.ToolTipText = ""
        '
        'coTime2
        '
        Me.coTime2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime2.AutoCompleteInList = True
        Me.coTime2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime2.BackColor = System.Drawing.SystemColors.Window
        Me.coTime2.Code = Nothing
        Me.coTime2.DropDownListAlternativeDrawMode = False
        Me.coTime2.Editable = False
        Me.coTime2.FitToGrid = False
        Me.coTime2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime2.FixLanguage = False
        Me.coTime2.FormattingEnabled = True
        Me.coTime2.HelpKeyword = Nothing
        Me.coTime2.HelpNamespace = Nothing
        Me.coTime2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime2.HelpString = Nothing
        Me.coTime2.LanguageBox = False
        Me.coTime2.Location = New System.Drawing.Point(21, 53)
        Me.coTime2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime2.Mark = False
        Me.coTime2.Name = "coTime2"
        Me.coTime2.NoTextSearchPatch = False
        Me.coTime2.OldName = ""
        Me.coTime2.PrimaryKey = False
        Me.coTime2.PrimaryKeyIndex = 0
        Me.coTime2.PrimayKeyList = False
        Me.coTime2.PrimayKeyListEmptyEntry = False
        Me.coTime2.ReadOnly = False
        Me.coTime2.ReducedEditable = False
        Me.coTime2.ShowHelp = False
        Me.coTime2.Size = New System.Drawing.Size(404, 23)
        Me.coTime2.SqlStatement = Nothing
        Me.coTime2.TabIndex = 1
        Me.coTime2.TextOnlyEditable = False
        Me.coTime2.ToolTipText = ""
        '
        'coTime1
        '
        Me.coTime1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTime1.AutoCompleteInList = True
        Me.coTime1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTime1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTime1.BackColor = System.Drawing.SystemColors.Window
        Me.coTime1.Code = Nothing
        Me.coTime1.DropDownListAlternativeDrawMode = False
        Me.coTime1.Editable = False
        Me.coTime1.FitToGrid = False
        Me.coTime1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTime1.FixLanguage = False
        Me.coTime1.FormattingEnabled = True
        Me.coTime1.HelpKeyword = Nothing
        Me.coTime1.HelpNamespace = Nothing
        Me.coTime1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTime1.HelpString = Nothing
        Me.coTime1.LanguageBox = False
        Me.coTime1.Location = New System.Drawing.Point(21, 22)
        Me.coTime1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTime1.Mark = False
        Me.coTime1.Name = "coTime1"
        Me.coTime1.NoTextSearchPatch = False
        Me.coTime1.OldName = ""
        Me.coTime1.PrimaryKey = False
        Me.coTime1.PrimaryKeyIndex = 0
        Me.coTime1.PrimayKeyList = False
        Me.coTime1.PrimayKeyListEmptyEntry = False
        Me.coTime1.ReadOnly = False
        Me.coTime1.ReducedEditable = False
        Me.coTime1.ShowHelp = False
        Me.coTime1.Size = New System.Drawing.Size(404, 23)
        Me.coTime1.SqlStatement = Nothing
        Me.coTime1.TabIndex = 0
        Me.coTime1.TextOnlyEditable = False
        Me.coTime1.ToolTipText = ""
        '
        'pbSave
        '
        Me.pbSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSave.AutoEllipsis = True
        Me.pbSave.ButtonType = Controls1.PushButton.eButtonType.Standard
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
        Me.pbSave.Location = New System.Drawing.Point(5, 706)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(357, 28)
        Me.pbSave.TabIndex = 6
        Me.pbSave.Text = "Ablesezeitpunkte Testprotokoll Formular  &speichern"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = 0
        '
        'tblPrintBlock
        '
        Me.tblPrintBlock.AllowDrop = True
        Me.tblPrintBlock.AllowUserToAddRows = False
        Me.tblPrintBlock.AllowUserToDeleteRows = False
        Me.tblPrintBlock.AllowUserToResizeColumns = False
        Me.tblPrintBlock.AllowUserToResizeRows = False
        Me.tblPrintBlock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblPrintBlock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblPrintBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblPrintBlock.Location = New System.Drawing.Point(4, 36)
        Me.tblPrintBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblPrintBlock.Name = "tblPrintBlock"
        Me.tblPrintBlock.ReadOnly = True
        Me.tblPrintBlock.RowHeadersVisible = False
        Me.tblPrintBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblPrintBlock.ShowCellToolTips = False
        Me.tblPrintBlock.Size = New System.Drawing.Size(390, 255)
        Me.tblPrintBlock.TabIndex = 1
        '
        'lbPrintBlock
        '
        Me.lbPrintBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbPrintBlock.AutoEllipsis = True
        Me.lbPrintBlock.Editable = False
        Me.lbPrintBlock.FitToGrid = False
        Me.lbPrintBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrintBlock.FixLanguage = False
        Me.lbPrintBlock.Glass = False
        Me.lbPrintBlock.Heading = False
        Me.lbPrintBlock.HelpKeyword = Nothing
        Me.lbPrintBlock.HelpNamespace = Nothing
        Me.lbPrintBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrintBlock.HelpString = Nothing
        Me.lbPrintBlock.Location = New System.Drawing.Point(4, 8)
        Me.lbPrintBlock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrintBlock.Mark = False
        Me.lbPrintBlock.Name = "lbPrintBlock"
        Me.lbPrintBlock.ReducedEditable = False
        Me.lbPrintBlock.ShowHelp = False
        Me.lbPrintBlock.Size = New System.Drawing.Size(390, 15)
        Me.lbPrintBlock.TabIndex = 0
        Me.lbPrintBlock.Text = "Zu druckende Testreihen"
        Me.lbPrintBlock.TextOnlyEditable = False
        '
        'pbCancel
        '
        Me.pbCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCancel.AutoEllipsis = True
        Me.pbCancel.ButtonType = Controls1.PushButton.eButtonType.Standard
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
        Me.pbCancel.Location = New System.Drawing.Point(808, 706)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 0
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'dfPrintPages
        '
        Me.dfPrintPages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfPrintPages.AutoTime = False
        Me.dfPrintPages.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrintPages.Code = Nothing
        Me.dfPrintPages.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrintPages.DataFieldType = Controls1.DataField.eFieldType.TextOnly
        Me.dfPrintPages.Editable = False
        Me.dfPrintPages.ErrorProvider = True
        Me.dfPrintPages.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfPrintPages.FitToGrid = False
        Me.dfPrintPages.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrintPages.FixLanguage = False
        Me.dfPrintPages.Format = ""
        Me.dfPrintPages.HelpKeyword = Nothing
        Me.dfPrintPages.HelpNamespace = Nothing
        Me.dfPrintPages.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrintPages.HelpString = Nothing
        Me.dfPrintPages.Location = New System.Drawing.Point(838, 17)
        Me.dfPrintPages.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrintPages.Mark = False
        Me.dfPrintPages.Mask = ""
        Me.dfPrintPages.MaxValue = 0.0R
        Me.dfPrintPages.MinValue = 0.0R
        Me.dfPrintPages.Name = "dfPrintPages"
        Me.dfPrintPages.OldName = ""
        Me.dfPrintPages.PrimaryKey = False
        Me.dfPrintPages.PrimaryKeyIndex = 0
        Me.dfPrintPages.ReadOnly = True
        Me.dfPrintPages.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrintPages.ReadOnlyField = True
        Me.dfPrintPages.ReducedEditable = False
        Me.dfPrintPages.ShowHelp = False
        Me.dfPrintPages.Size = New System.Drawing.Size(45, 23)
        Me.dfPrintPages.SubMask = ""
        Me.dfPrintPages.TabIndex = 4
        Me.dfPrintPages.TextOnlyEditable = False
        Me.dfPrintPages.ToolTipText = ""
        Me.dfPrintPages.Valence = 0
        Me.dfPrintPages.Value = ""
        '
        'lnPrintPages
        '
        Me.lnPrintPages.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnPrintPages.AutoEllipsis = True
        Me.lnPrintPages.AutoSize = True
        Me.lnPrintPages.Editable = False
        Me.lnPrintPages.FitToGrid = False
        Me.lnPrintPages.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lnPrintPages.FixLanguage = False
        Me.lnPrintPages.Glass = False
        Me.lnPrintPages.Heading = False
        Me.lnPrintPages.HelpKeyword = Nothing
        Me.lnPrintPages.HelpNamespace = Nothing
        Me.lnPrintPages.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lnPrintPages.HelpString = Nothing
        Me.lnPrintPages.Location = New System.Drawing.Point(715, 22)
        Me.lnPrintPages.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnPrintPages.Mark = False
        Me.lnPrintPages.Name = "lnPrintPages"
        Me.lnPrintPages.ReducedEditable = False
        Me.lnPrintPages.ShowHelp = False
        Me.lnPrintPages.Size = New System.Drawing.Size(78, 15)
        Me.lnPrintPages.TabIndex = 3
        Me.lnPrintPages.Text = "Anzahl Seiten"
        Me.lnPrintPages.TextOnlyEditable = False
        '
        'pbPrintTest
        '
        Me.pbPrintTest.AutoEllipsis = True
        Me.pbPrintTest.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbPrintTest.Code = Nothing
        Me.pbPrintTest.Editable = False
        Me.pbPrintTest.File = Nothing
        Me.pbPrintTest.FileFilter = Nothing
        Me.pbPrintTest.FitToGrid = False
        Me.pbPrintTest.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintTest.FixLanguage = False
        Me.pbPrintTest.HelpKeyword = Nothing
        Me.pbPrintTest.HelpNamespace = ""
        Me.pbPrintTest.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintTest.HelpString = ""
        Me.pbPrintTest.Location = New System.Drawing.Point(286, 15)
        Me.pbPrintTest.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbPrintTest.Mark = False
        Me.pbPrintTest.Name = "pbPrintTest"
        Me.pbPrintTest.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbPrintTest.ReducedEditable = False
        Me.pbPrintTest.Report = Nothing
        Me.pbPrintTest.ShowHelp = False
        Me.pbPrintTest.Size = New System.Drawing.Size(223, 28)
        Me.pbPrintTest.TabIndex = 2
        Me.pbPrintTest.Text = "Testprotokoll Formular erstellen"
        Me.pbPrintTest.TextOnlyEditable = False
        Me.pbPrintTest.ToolTipText = ""
        Me.pbPrintTest.TransparentColor = "#D4D0C8"
        Me.pbPrintTest.UserdefindPicture = Nothing
        Me.pbPrintTest.UseVisualStyleBackColor = True
        Me.pbPrintTest.Valence = 0
        '
        'rbPrintText
        '
        Me.rbPrintText.AutoSize = True
        Me.rbPrintText.Code = Nothing
        Me.rbPrintText.Editable = False
        Me.rbPrintText.FitToGrid = False
        Me.rbPrintText.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintText.FixLanguage = False
        Me.rbPrintText.Glass = False
        Me.rbPrintText.GroupName = Nothing
        Me.rbPrintText.HelpKeyword = Nothing
        Me.rbPrintText.HelpNamespace = Nothing
        Me.rbPrintText.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintText.HelpString = Nothing
        Me.rbPrintText.Location = New System.Drawing.Point(161, 17)
        Me.rbPrintText.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrintText.Mark = False
        Me.rbPrintText.Name = "rbPrintText"
        Me.rbPrintText.OldName = ""
        Me.rbPrintText.ReducedEditable = False
        Me.rbPrintText.ShowHelp = False
        Me.rbPrintText.Size = New System.Drawing.Size(85, 19)
        Me.rbPrintText.TabIndex = 1
        Me.rbPrintText.Text = "Dateiexport"
        Me.rbPrintText.TextOnlyEditable = False
        Me.rbPrintText.ToolTipText = ""
        Me.rbPrintText.UseVisualStyleBackColor = True
        Me.rbPrintText.Valence = 0
        '
        'rbPrintPrint
        '
        Me.rbPrintPrint.AutoSize = True
        Me.rbPrintPrint.Checked = True
        Me.rbPrintPrint.Code = Nothing
        Me.rbPrintPrint.Editable = False
        Me.rbPrintPrint.FitToGrid = False
        Me.rbPrintPrint.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrintPrint.FixLanguage = False
        Me.rbPrintPrint.Glass = False
        Me.rbPrintPrint.GroupName = Nothing
        Me.rbPrintPrint.HelpKeyword = Nothing
        Me.rbPrintPrint.HelpNamespace = Nothing
        Me.rbPrintPrint.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrintPrint.HelpString = Nothing
        Me.rbPrintPrint.Location = New System.Drawing.Point(30, 17)
        Me.rbPrintPrint.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrintPrint.Mark = False
        Me.rbPrintPrint.Name = "rbPrintPrint"
        Me.rbPrintPrint.OldName = ""
        Me.rbPrintPrint.ReducedEditable = False
        Me.rbPrintPrint.ShowHelp = False
        Me.rbPrintPrint.Size = New System.Drawing.Size(100, 19)
        Me.rbPrintPrint.TabIndex = 0
        Me.rbPrintPrint.TabStop = True
        Me.rbPrintPrint.Text = "Druckausgabe"
        Me.rbPrintPrint.TextOnlyEditable = False
        Me.rbPrintPrint.ToolTipText = ""
        Me.rbPrintPrint.UseVisualStyleBackColor = True
        Me.rbPrintPrint.Valence = 0
        '
        'pbPrintBlockDelete
        '
        Me.pbPrintBlockDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbPrintBlockDelete.AutoEllipsis = True
        Me.pbPrintBlockDelete.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbPrintBlockDelete.Code = Nothing
        Me.pbPrintBlockDelete.Editable = False
        Me.pbPrintBlockDelete.File = Nothing
        Me.pbPrintBlockDelete.FileFilter = Nothing
        Me.pbPrintBlockDelete.FitToGrid = False
        Me.pbPrintBlockDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbPrintBlockDelete.FixLanguage = False
        Me.pbPrintBlockDelete.HelpKeyword = Nothing
        Me.pbPrintBlockDelete.HelpNamespace = ""
        Me.pbPrintBlockDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbPrintBlockDelete.HelpString = ""
        Me.pbPrintBlockDelete.Location = New System.Drawing.Point(639, 14)
        Me.pbPrintBlockDelete.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbPrintBlockDelete.Mark = False
        Me.pbPrintBlockDelete.Name = "pbPrintBlockDelete"
        Me.pbPrintBlockDelete.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbPrintBlockDelete.ReducedEditable = False
        Me.pbPrintBlockDelete.Report = Nothing
        Me.pbPrintBlockDelete.ShowHelp = False
        Me.pbPrintBlockDelete.Size = New System.Drawing.Size(270, 28)
        Me.pbPrintBlockDelete.TabIndex = 1
        Me.pbPrintBlockDelete.Text = "Zu druckende Testreihenliste löschen"
        Me.pbPrintBlockDelete.TextOnlyEditable = False
        Me.pbPrintBlockDelete.ToolTipText = ""
        Me.pbPrintBlockDelete.TransparentColor = "#D4D0C8"
        Me.pbPrintBlockDelete.UserdefindPicture = Nothing
        Me.pbPrintBlockDelete.UseVisualStyleBackColor = True
        Me.pbPrintBlockDelete.Valence = 0
        '
        'panTyp
        '
        Me.panTyp.Controls.Add(Me.rbTyp1)
        Me.panTyp.Controls.Add(Me.rbTyp4)
        Me.panTyp.Location = New System.Drawing.Point(9, 8)
        Me.panTyp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panTyp.Name = "panTyp"
        Me.panTyp.Size = New System.Drawing.Size(183, 33)
        Me.panTyp.TabIndex = 0
        '
        'rbTyp1
        '
        Me.rbTyp1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbTyp1.AutoSize = True
        Me.rbTyp1.Code = Nothing
        Me.rbTyp1.Editable = False
        Me.rbTyp1.FitToGrid = False
        Me.rbTyp1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbTyp1.FixLanguage = False
        Me.rbTyp1.Glass = False
        Me.rbTyp1.GroupName = Nothing
        Me.rbTyp1.HelpKeyword = Nothing
        Me.rbTyp1.HelpNamespace = Nothing
        Me.rbTyp1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbTyp1.HelpString = Nothing
        Me.rbTyp1.Location = New System.Drawing.Point(108, 8)
        Me.rbTyp1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbTyp1.Mark = False
        Me.rbTyp1.Name = "rbTyp1"
        Me.rbTyp1.OldName = ""
        Me.rbTyp1.ReducedEditable = False
        Me.rbTyp1.ShowHelp = False
        Me.rbTyp1.Size = New System.Drawing.Size(53, 19)
        Me.rbTyp1.TabIndex = 1
        Me.rbTyp1.Text = "Typ 1"
        Me.rbTyp1.TextOnlyEditable = False
        Me.rbTyp1.ToolTipText = ""
        Me.rbTyp1.UseVisualStyleBackColor = True
        Me.rbTyp1.Valence = 0
        '
        'rbTyp4
        '
        Me.rbTyp4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rbTyp4.AutoSize = True
        Me.rbTyp4.Checked = True
        Me.rbTyp4.Code = Nothing
        Me.rbTyp4.Editable = False
        Me.rbTyp4.FitToGrid = False
        Me.rbTyp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbTyp4.FixLanguage = False
        Me.rbTyp4.Glass = False
        Me.rbTyp4.GroupName = Nothing
        Me.rbTyp4.HelpKeyword = Nothing
        Me.rbTyp4.HelpNamespace = Nothing
        Me.rbTyp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbTyp4.HelpString = Nothing
        Me.rbTyp4.Location = New System.Drawing.Point(7, 8)
        Me.rbTyp4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbTyp4.Mark = False
        Me.rbTyp4.Name = "rbTyp4"
        Me.rbTyp4.OldName = ""
        Me.rbTyp4.ReducedEditable = False
        Me.rbTyp4.ShowHelp = False
        Me.rbTyp4.Size = New System.Drawing.Size(53, 19)
        Me.rbTyp4.TabIndex = 0
        Me.rbTyp4.TabStop = True
        Me.rbTyp4.Text = "Typ 4"
        Me.rbTyp4.TextOnlyEditable = False
        Me.rbTyp4.ToolTipText = ""
        Me.rbTyp4.UseVisualStyleBackColor = True
        Me.rbTyp4.Valence = 0
        '
        'scMain
        '
        Me.scMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.scMain.Location = New System.Drawing.Point(5, 48)
        Me.scMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.scMain.Name = "scMain"
        '
        'scMain.Panel1
        '
        Me.scMain.Panel1.Controls.Add(Me.tblBlock)
        Me.scMain.Panel1.Controls.Add(Me.lbBlock)
        '
        'scMain.Panel2
        '
        Me.scMain.Panel2.Controls.Add(Me.tlpButtons)
        Me.scMain.Size = New System.Drawing.Size(904, 300)
        Me.scMain.SplitterDistance = 425
        Me.scMain.SplitterWidth = 5
        Me.scMain.TabIndex = 2
        '
        'tblBlock
        '
        Me.tblBlock.AllowDrop = True
        Me.tblBlock.AllowUserToAddRows = False
        Me.tblBlock.AllowUserToDeleteRows = False
        Me.tblBlock.AllowUserToResizeColumns = False
        Me.tblBlock.AllowUserToResizeRows = False
        Me.tblBlock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tblBlock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.tblBlock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.tblBlock.Location = New System.Drawing.Point(5, 39)
        Me.tblBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblBlock.Name = "tblBlock"
        Me.tblBlock.ReadOnly = True
        Me.tblBlock.RowHeadersVisible = False
        Me.tblBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.tblBlock.ShowCellToolTips = False
        Me.tblBlock.Size = New System.Drawing.Size(417, 254)
        Me.tblBlock.TabIndex = 1
        '
        'lbBlock
        '
        Me.lbBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbBlock.AutoEllipsis = True
        Me.lbBlock.Editable = False
        Me.lbBlock.FitToGrid = False
        Me.lbBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBlock.FixLanguage = False
        Me.lbBlock.Glass = False
        Me.lbBlock.Heading = False
        Me.lbBlock.HelpKeyword = Nothing
        Me.lbBlock.HelpNamespace = Nothing
        Me.lbBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBlock.HelpString = Nothing
        Me.lbBlock.Location = New System.Drawing.Point(4, 12)
        Me.lbBlock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBlock.Mark = False
        Me.lbBlock.Name = "lbBlock"
        Me.lbBlock.ReducedEditable = False
        Me.lbBlock.ShowHelp = False
        Me.lbBlock.Size = New System.Drawing.Size(410, 15)
        Me.lbBlock.TabIndex = 0
        Me.lbBlock.Text = "Verfügbare Testreihen (Für Mehrfachauswahl Taste Strg gedrückt halten)"
        Me.lbBlock.TextOnlyEditable = False
        '
        'tlpButtons
        '
        Me.tlpButtons.ColumnCount = 2
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpButtons.Controls.Add(Me.tlpPrintBlock, 0, 0)
        Me.tlpButtons.Controls.Add(Me.panPrintBlock, 1, 0)
        Me.tlpButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpButtons.Location = New System.Drawing.Point(0, 0)
        Me.tlpButtons.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tlpButtons.Name = "tlpButtons"
        Me.tlpButtons.RowCount = 1
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpButtons.Size = New System.Drawing.Size(474, 300)
        Me.tlpButtons.TabIndex = 0
        '
        'tlpPrintBlock
        '
        Me.tlpPrintBlock.ColumnCount = 1
        Me.tlpPrintBlock.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpPrintBlock.Controls.Add(Me.panBlock, 0, 1)
        Me.tlpPrintBlock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpPrintBlock.Location = New System.Drawing.Point(4, 3)
        Me.tlpPrintBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tlpPrintBlock.Name = "tlpPrintBlock"
        Me.tlpPrintBlock.RowCount = 3
        Me.tlpPrintBlock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPrintBlock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 115.0!))
        Me.tlpPrintBlock.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpPrintBlock.Size = New System.Drawing.Size(60, 294)
        Me.tlpPrintBlock.TabIndex = 0
        '
        'panBlock
        '
        Me.panBlock.Controls.Add(Me.pbBlockRemove)
        Me.panBlock.Controls.Add(Me.pbBlockAdd)
        Me.panBlock.Location = New System.Drawing.Point(4, 92)
        Me.panBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panBlock.Name = "panBlock"
        Me.panBlock.Size = New System.Drawing.Size(52, 107)
        Me.panBlock.TabIndex = 0
        '
        'pbBlockRemove
        '
        Me.pbBlockRemove.AutoEllipsis = True
        Me.pbBlockRemove.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbBlockRemove.Code = Nothing
        Me.pbBlockRemove.Editable = False
        Me.pbBlockRemove.File = Nothing
        Me.pbBlockRemove.FileFilter = Nothing
        Me.pbBlockRemove.FitToGrid = False
        Me.pbBlockRemove.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBlockRemove.FixLanguage = False
        Me.pbBlockRemove.HelpKeyword = Nothing
        Me.pbBlockRemove.HelpNamespace = ""
        Me.pbBlockRemove.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBlockRemove.HelpString = ""
        Me.pbBlockRemove.Image = CType(resources.GetObject("pbBlockRemove.Image"), System.Drawing.Image)
        Me.pbBlockRemove.Location = New System.Drawing.Point(4, 3)
        Me.pbBlockRemove.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbBlockRemove.Mark = False
        Me.pbBlockRemove.Name = "pbBlockRemove"
        Me.pbBlockRemove.Picture = Controls1.PushButton.ePicture.Back
        Me.pbBlockRemove.ReducedEditable = False
        Me.pbBlockRemove.Report = Nothing
        Me.pbBlockRemove.ShowHelp = False
        Me.pbBlockRemove.Size = New System.Drawing.Size(47, 46)
        Me.pbBlockRemove.TabIndex = 0
        Me.pbBlockRemove.TextOnlyEditable = False
        Me.pbBlockRemove.ToolTipText = ""
        Me.pbBlockRemove.TransparentColor = "#D4D0C8"
        Me.pbBlockRemove.UserdefindPicture = Nothing
        Me.pbBlockRemove.UseVisualStyleBackColor = True
        Me.pbBlockRemove.Valence = 0
        '
        'pbBlockAdd
        '
        Me.pbBlockAdd.AutoEllipsis = True
        Me.pbBlockAdd.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbBlockAdd.Code = Nothing
        Me.pbBlockAdd.Editable = False
        Me.pbBlockAdd.File = Nothing
        Me.pbBlockAdd.FileFilter = Nothing
        Me.pbBlockAdd.FitToGrid = False
        Me.pbBlockAdd.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBlockAdd.FixLanguage = False
        Me.pbBlockAdd.HelpKeyword = Nothing
        Me.pbBlockAdd.HelpNamespace = ""
        Me.pbBlockAdd.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBlockAdd.HelpString = ""
        Me.pbBlockAdd.Image = CType(resources.GetObject("pbBlockAdd.Image"), System.Drawing.Image)
        Me.pbBlockAdd.Location = New System.Drawing.Point(4, 57)
        Me.pbBlockAdd.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbBlockAdd.Mark = False
        Me.pbBlockAdd.Name = "pbBlockAdd"
        Me.pbBlockAdd.Picture = Controls1.PushButton.ePicture.Forward
        Me.pbBlockAdd.ReducedEditable = False
        Me.pbBlockAdd.Report = Nothing
        Me.pbBlockAdd.ShowHelp = False
        Me.pbBlockAdd.Size = New System.Drawing.Size(47, 46)
        Me.pbBlockAdd.TabIndex = 1
        Me.pbBlockAdd.TextOnlyEditable = False
        Me.pbBlockAdd.ToolTipText = ""
        Me.pbBlockAdd.TransparentColor = "#D4D0C8"
        Me.pbBlockAdd.UserdefindPicture = Nothing
        Me.pbBlockAdd.UseVisualStyleBackColor = True
        Me.pbBlockAdd.Valence = 0
        '
        'panPrintBlock
        '
        Me.panPrintBlock.Controls.Add(Me.tblPrintBlock)
        Me.panPrintBlock.Controls.Add(Me.lbPrintBlock)
        Me.panPrintBlock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panPrintBlock.Location = New System.Drawing.Point(72, 3)
        Me.panPrintBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panPrintBlock.Name = "panPrintBlock"
        Me.panPrintBlock.Size = New System.Drawing.Size(398, 294)
        Me.panPrintBlock.TabIndex = 1
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'ofdSave
        '
        Me.ofdSave.AddExtension = False
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'frPrint
        '
        Me.frPrint.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frPrint.Controls.Add(Me.dfPrintPages)
        Me.frPrint.Controls.Add(Me.lnPrintPages)
        Me.frPrint.Controls.Add(Me.pbPrintTest)
        Me.frPrint.Controls.Add(Me.rbPrintText)
        Me.frPrint.Controls.Add(Me.rbPrintPrint)
        Me.frPrint.Editable = False
        Me.frPrint.FitToGrid = False
        Me.frPrint.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrint.FixLanguage = False
        Me.frPrint.Glass = False
        Me.frPrint.Location = New System.Drawing.Point(5, 355)
        Me.frPrint.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrint.Mark = False
        Me.frPrint.Name = "frPrint"
        Me.frPrint.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrint.ReducedEditable = False
        Me.frPrint.Root = False
        Me.frPrint.Size = New System.Drawing.Size(904, 52)
        Me.frPrint.TabIndex = 5
        Me.frPrint.TabStop = False
        Me.frPrint.TextOnlyEditable = False
        Me.frPrint.TranslateDeleteQuestion = ""
        '
        'cbExtendedHight
        '
        Me.cbExtendedHight.AutoSize = True
        Me.cbExtendedHight.Code = Nothing
        Me.cbExtendedHight.Editable = False
        Me.cbExtendedHight.FitToGrid = False
        Me.cbExtendedHight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExtendedHight.FixLanguage = False
        Me.cbExtendedHight.Glass = False
        Me.cbExtendedHight.HelpKeyword = Nothing
        Me.cbExtendedHight.HelpNamespace = Nothing
        Me.cbExtendedHight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExtendedHight.HelpString = Nothing
        Me.cbExtendedHight.Location = New System.Drawing.Point(457, 16)
        Me.cbExtendedHight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbExtendedHight.Mark = False
        Me.cbExtendedHight.Name = "cbExtendedHight"
        Me.cbExtendedHight.OldName = ""
        Me.cbExtendedHight.ReducedEditable = False
        Me.cbExtendedHight.ShowHelp = False
        Me.cbExtendedHight.Size = New System.Drawing.Size(140, 19)
        Me.cbExtendedHight.TabIndex = 11
        Me.cbExtendedHight.Text = "Erweiterte Zeilenhöhe"
        Me.cbExtendedHight.TextOnlyEditable = False
        Me.cbExtendedHight.ToolTipText = ""
        Me.cbExtendedHight.UseVisualStyleBackColor = True
        '
        'cbPatientHeader
        '
        Me.cbPatientHeader.AutoSize = True
        Me.cbPatientHeader.Code = Nothing
        Me.cbPatientHeader.Editable = False
        Me.cbPatientHeader.FitToGrid = False
        Me.cbPatientHeader.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPatientHeader.FixLanguage = False
        Me.cbPatientHeader.Glass = False
        Me.cbPatientHeader.HelpKeyword = Nothing
        Me.cbPatientHeader.HelpNamespace = Nothing
        Me.cbPatientHeader.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPatientHeader.HelpString = Nothing
        Me.cbPatientHeader.Location = New System.Drawing.Point(217, 16)
        Me.cbPatientHeader.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbPatientHeader.Mark = False
        Me.cbPatientHeader.Name = "cbPatientHeader"
        Me.cbPatientHeader.OldName = ""
        Me.cbPatientHeader.ReducedEditable = False
        Me.cbPatientHeader.ShowHelp = False
        Me.cbPatientHeader.Size = New System.Drawing.Size(184, 19)
        Me.cbPatientHeader.TabIndex = 12
        Me.cbPatientHeader.Text = "Kopfdaten für Fall ausdrucken"
        Me.cbPatientHeader.TextOnlyEditable = False
        Me.cbPatientHeader.ToolTipText = ""
        Me.cbPatientHeader.UseVisualStyleBackColor = True
        '
        'WadTestProtocol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 743)
        Me.Controls.Add(Me.cbExtendedHight)
        Me.Controls.Add(Me.cbPatientHeader)
        Me.Controls.Add(Me.scMain)
        Me.Controls.Add(Me.pbSave)
        Me.Controls.Add(Me.pbPrintBlockDelete)
        Me.Controls.Add(Me.panTyp)
        Me.Controls.Add(Me.frPrint)
        Me.Controls.Add(Me.pbCancel)
        Me.Controls.Add(Me.frTestProtocol)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(931, 782)
        Me.Name = "WadTestProtocol"
        Me.Text = "Testprotokoll Formular"
        Me.frTestProtocol.ResumeLayout(False)
        Me.tlpTyp.ResumeLayout(False)
        Me.frType4.ResumeLayout(False)
        Me.frType1.ResumeLayout(False)
        CType(Me.tblPrintBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTyp.ResumeLayout(False)
        Me.panTyp.PerformLayout()
        Me.scMain.Panel1.ResumeLayout(False)
        Me.scMain.Panel2.ResumeLayout(False)
        CType(Me.scMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.scMain.ResumeLayout(False)
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpButtons.ResumeLayout(False)
        Me.tlpPrintBlock.ResumeLayout(False)
        Me.panBlock.ResumeLayout(False)
        Me.panPrintBlock.ResumeLayout(False)
        Me.frPrint.ResumeLayout(False)
        Me.frPrint.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
