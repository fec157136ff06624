Partial Class WadTestblockMain2
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadTestblockMain2))
        Me.dtUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.coContact = New Controls1.ComboBox()
        Me.coBlock = New Controls1.ComboBox()
        Me.dfBlockdef = New Controls1.DataField()
        Me.dfBlock = New Controls1.DataField()
        Me.pbSaveBlock = New Controls1.PushButton()
        Me.pbSave = New Controls1.PushButton()
        Me.pbCancel = New Controls1.PushButton()
        Me.pbDeleteRow = New Controls1.PushButton()
        Me.pbCopyRow = New Controls1.PushButton()
        Me.pbAddRow = New Controls1.PushButton()
        Me.pbInsertRow = New Controls1.PushButton()
        Me.lbContact = New Controls1.Label()
        Me.lbBlockDef = New Controls1.Label()
        Me.lbBlock = New Controls1.Label()
        Me.coTestart = New Controls1.ComboBox()
        Me.lbTestart = New Controls1.Label()
        Me.Frame2 = New Controls1.Frame()
        Me.Frame1 = New Controls1.Frame()
        Me.lbDisable = New Controls1.Label()
        Me.pbBlockExport = New Controls1.PushButton()
        Me.pbBlockCopy = New Controls1.PushButton()
        Me.tblBlock = New System.Windows.Forms.DataGridView()
        Me.pbNewBlock = New Controls1.PushButton()
        Me.frTestSubstances = New Controls1.Frame()
        Me.pbTestSubstances = New Controls1.PushButton()
        Me.coContactNumber = New Controls1.ComboBox()
        Me.cbDkgCopy = New Controls1.CheckBox()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lbDate = New Controls1.Label()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frTestSubstances.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtUpdate
        '
        Me.dtUpdate.Interval = 1
        '
        'coContact
        '
        Me.coContact.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coContact.AutoCompleteInList = True
        Me.coContact.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContact.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContact.BackColor = System.Drawing.SystemColors.Window
        Me.coContact.Code = Nothing
        Me.coContact.DropDownListAlternativeDrawMode = False
        Me.coContact.Editable = False
        Me.coContact.FitToGrid = False
        Me.coContact.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContact.FixLanguage = False
        Me.coContact.FormattingEnabled = True
        Me.coContact.HelpKeyword = Nothing
        Me.coContact.HelpNamespace = Nothing
        Me.coContact.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContact.HelpString = Nothing
        Me.coContact.ItemsColor = CType(resources.GetObject("coContact.ItemsColor"), System.Collections.Generic.List(Of System.Drawing.Color))
        Me.coContact.ItemsFont = CType(resources.GetObject("coContact.ItemsFont"), System.Collections.Generic.List(Of System.Drawing.Font))
        Me.coContact.LanguageBox = False
        Me.coContact.Location = New System.Drawing.Point(420, 84)
        Me.coContact.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContact.Mark = False
        Me.coContact.Name = "coContact"
        Me.coContact.NoTextSearchPatch = False
        Me.coContact.OldName = ""
        Me.coContact.PrimaryKey = False
        Me.coContact.PrimaryKeyIndex = 0
        Me.coContact.PrimayKeyList = False
        Me.coContact.PrimayKeyListEmptyEntry = False
        Me.coContact.ReadOnly = False
        Me.coContact.ReducedEditable = False
        Me.coContact.ShowHelp = False
        Me.coContact.Size = New System.Drawing.Size(231, 23)
        Me.coContact.SqlStatement = Nothing
        Me.coContact.TabIndex = 12
        Me.coContact.TextOnlyEditable = False
        Me.coContact.ToolTipText = ""
        Me.coContact.Valences = CType(resources.GetObject("coContact.Valences"), System.Collections.Generic.List(Of Integer))
        '
        'coBlock
        '
        Me.coBlock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coBlock.AutoCompleteInList = True
        Me.coBlock.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coBlock.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coBlock.BackColor = System.Drawing.SystemColors.Window
        Me.coBlock.Code = Nothing
        Me.coBlock.DropDownListAlternativeDrawMode = False
        Me.coBlock.Editable = False
        Me.coBlock.FitToGrid = False
        Me.coBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coBlock.FixLanguage = False
        Me.coBlock.FormattingEnabled = True
        Me.coBlock.HelpKeyword = Nothing
        Me.coBlock.HelpNamespace = Nothing
        Me.coBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coBlock.HelpString = Nothing
        Me.coBlock.ItemsColor = CType(resources.GetObject("coBlock.ItemsColor"), System.Collections.Generic.List(Of System.Drawing.Color))
        Me.coBlock.ItemsFont = CType(resources.GetObject("coBlock.ItemsFont"), System.Collections.Generic.List(Of System.Drawing.Font))
        Me.coBlock.LanguageBox = False
        Me.coBlock.Location = New System.Drawing.Point(420, 14)
        Me.coBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coBlock.Mark = False
        Me.coBlock.Name = "coBlock"
        Me.coBlock.NoTextSearchPatch = False
        Me.coBlock.OldName = ""
        Me.coBlock.PrimaryKey = False
        Me.coBlock.PrimaryKeyIndex = 0
        Me.coBlock.PrimayKeyList = False
        Me.coBlock.PrimayKeyListEmptyEntry = False
        Me.coBlock.ReadOnly = False
        Me.coBlock.ReducedEditable = False
        Me.coBlock.ShowHelp = False
        Me.coBlock.Size = New System.Drawing.Size(231, 23)
        Me.coBlock.SqlStatement = Nothing
        Me.coBlock.TabIndex = 5
        Me.coBlock.TextOnlyEditable = False
        Me.coBlock.ToolTipText = ""
        Me.coBlock.Valences = CType(resources.GetObject("coBlock.Valences"), System.Collections.Generic.List(Of Integer))
        '
        'dfBlockdef
        '
        Me.dfBlockdef.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfBlockdef.AutoTime = False
        Me.dfBlockdef.BackColor = System.Drawing.SystemColors.Window
        Me.dfBlockdef.Code = Nothing
        Me.dfBlockdef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBlockdef.DataFieldType = Controls1.DataField.eFieldType.OnlyText
        Me.dfBlockdef.Editable = False
        Me.dfBlockdef.ErrorProvider = True
        Me.dfBlockdef.FieldType = Controls1.DataField.eFieldType2.StarText
        Me.dfBlockdef.FitToGrid = False
        Me.dfBlockdef.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBlockdef.FixLanguage = False
        Me.dfBlockdef.Format = ""
        Me.dfBlockdef.HelpKeyword = Nothing
        Me.dfBlockdef.HelpNamespace = Nothing
        Me.dfBlockdef.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBlockdef.HelpString = Nothing
        Me.dfBlockdef.Location = New System.Drawing.Point(340, 51)
        Me.dfBlockdef.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBlockdef.Mark = False
        Me.dfBlockdef.Mask = ""
        Me.dfBlockdef.MaxLength = 30
        Me.dfBlockdef.MaxValue = 0.0R
        Me.dfBlockdef.MinValue = 0.0R
        Me.dfBlockdef.Name = "dfBlockdef"
        Me.dfBlockdef.OldName = ""
        Me.dfBlockdef.PrimaryKey = False
        Me.dfBlockdef.PrimaryKeyIndex = 0
        Me.dfBlockdef.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBlockdef.ReadOnlyField = False
        Me.dfBlockdef.ReducedEditable = False
        Me.dfBlockdef.ShowHelp = False
        Me.dfBlockdef.Size = New System.Drawing.Size(312, 23)
        Me.dfBlockdef.SubMask = ""
        Me.dfBlockdef.TabIndex = 7
        Me.dfBlockdef.TextOnlyEditable = False
        Me.dfBlockdef.ToolTipText = ""
        Me.dfBlockdef.Valence = 0
        Me.dfBlockdef.Value = ""
        '
        'dfBlock
        '
        Me.dfBlock.AutoTime = False
        Me.dfBlock.BackColor = System.Drawing.SystemColors.Control
        Me.dfBlock.Code = Nothing
        Me.dfBlock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBlock.DataFieldType = Controls1.DataField.eFieldType.NumbersOnly
        Me.dfBlock.Editable = False
        Me.dfBlock.ErrorProvider = True
        Me.dfBlock.FieldType = Controls1.DataField.eFieldType2.integer
        Me.dfBlock.FitToGrid = False
        Me.dfBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBlock.FixLanguage = False
        Me.dfBlock.Format = ""
        Me.dfBlock.HelpKeyword = Nothing
        Me.dfBlock.HelpNamespace = Nothing
        Me.dfBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBlock.HelpString = Nothing
        Me.dfBlock.Location = New System.Drawing.Point(340, 15)
        Me.dfBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBlock.Mark = False
        Me.dfBlock.Mask = ""
        Me.dfBlock.MaxLength = 3
        Me.dfBlock.MaxValue = 999.0R
        Me.dfBlock.MinValue = 400.0R
        Me.dfBlock.Name = "dfBlock"
        Me.dfBlock.OldName = ""
        Me.dfBlock.PrimaryKey = False
        Me.dfBlock.PrimaryKeyIndex = 0
        Me.dfBlock.ReadOnly = True
        Me.dfBlock.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBlock.ReadOnlyField = True
        Me.dfBlock.ReducedEditable = False
        Me.dfBlock.ShowHelp = False
        Me.dfBlock.Size = New System.Drawing.Size(73, 23)
        Me.dfBlock.SubMask = ""
        Me.dfBlock.TabIndex = 4
        Me.dfBlock.Text = "400"
        Me.dfBlock.TextOnlyEditable = False
        Me.dfBlock.ToolTipText = ""
        Me.dfBlock.Valence = 0
        Me.dfBlock.Value = "400"
        '
        'pbSaveBlock
        '
        Me.pbSaveBlock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbSaveBlock.AutoEllipsis = True
        Me.pbSaveBlock.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbSaveBlock.Code = Nothing
        Me.pbSaveBlock.Editable = False
        Me.pbSaveBlock.File = Nothing
        Me.pbSaveBlock.FileFilter = Nothing
        Me.pbSaveBlock.FitToGrid = False
        Me.pbSaveBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSaveBlock.FixLanguage = False
        Me.pbSaveBlock.HelpKeyword = Nothing
        Me.pbSaveBlock.HelpNamespace = ""
        Me.pbSaveBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSaveBlock.HelpString = ""
        Me.pbSaveBlock.Location = New System.Drawing.Point(14, 22)
        Me.pbSaveBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSaveBlock.Mark = False
        Me.pbSaveBlock.Name = "pbSaveBlock"
        Me.pbSaveBlock.Picture = Controls1.PushButton.ePicture.none
        Me.pbSaveBlock.ReducedEditable = False
        Me.pbSaveBlock.Report = Nothing
        Me.pbSaveBlock.ShowHelp = False
        Me.pbSaveBlock.Size = New System.Drawing.Size(97, 28)
        Me.pbSaveBlock.TabIndex = 0
        Me.pbSaveBlock.Text = "&Speichern"
        Me.pbSaveBlock.TextOnlyEditable = False
        Me.pbSaveBlock.ToolTipText = ""
        Me.pbSaveBlock.TransparentColor = "#D4D0C8"
        Me.pbSaveBlock.UserdefindPicture = Nothing
        Me.pbSaveBlock.UseVisualStyleBackColor = True
        Me.pbSaveBlock.Valence = 0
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
        Me.pbSave.Location = New System.Drawing.Point(334, 22)
        Me.pbSave.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbSave.Mark = False
        Me.pbSave.Name = "pbSave"
        Me.pbSave.Picture = Controls1.PushButton.ePicture.none
        Me.pbSave.ReducedEditable = False
        Me.pbSave.Report = Nothing
        Me.pbSave.ShowHelp = False
        Me.pbSave.Size = New System.Drawing.Size(313, 28)
        Me.pbSave.TabIndex = 1
        Me.pbSave.Text = "Testreihe speichern"
        Me.pbSave.TextOnlyEditable = False
        Me.pbSave.ToolTipText = ""
        Me.pbSave.TransparentColor = "#D4D0C8"
        Me.pbSave.UserdefindPicture = Nothing
        Me.pbSave.UseVisualStyleBackColor = True
        Me.pbSave.Valence = 0
        Me.pbSave.Visible = False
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
        Me.pbCancel.Location = New System.Drawing.Point(804, 22)
        Me.pbCancel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCancel.Mark = False
        Me.pbCancel.Name = "pbCancel"
        Me.pbCancel.Picture = Controls1.PushButton.ePicture.none
        Me.pbCancel.ReducedEditable = False
        Me.pbCancel.Report = Nothing
        Me.pbCancel.ShowHelp = False
        Me.pbCancel.Size = New System.Drawing.Size(97, 28)
        Me.pbCancel.TabIndex = 2
        Me.pbCancel.Text = "&Abbrechen"
        Me.pbCancel.TextOnlyEditable = False
        Me.pbCancel.ToolTipText = ""
        Me.pbCancel.TransparentColor = "#D4D0C8"
        Me.pbCancel.UserdefindPicture = Nothing
        Me.pbCancel.UseVisualStyleBackColor = True
        Me.pbCancel.Valence = 0
        '
        'pbDeleteRow
        '
        Me.pbDeleteRow.AutoEllipsis = True
        Me.pbDeleteRow.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbDeleteRow.Code = Nothing
        Me.pbDeleteRow.Editable = False
        Me.pbDeleteRow.File = Nothing
        Me.pbDeleteRow.FileFilter = Nothing
        Me.pbDeleteRow.FitToGrid = False
        Me.pbDeleteRow.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteRow.FixLanguage = False
        Me.pbDeleteRow.HelpKeyword = Nothing
        Me.pbDeleteRow.HelpNamespace = ""
        Me.pbDeleteRow.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteRow.HelpString = ""
        Me.pbDeleteRow.Location = New System.Drawing.Point(493, 22)
        Me.pbDeleteRow.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbDeleteRow.Mark = False
        Me.pbDeleteRow.Name = "pbDeleteRow"
        Me.pbDeleteRow.Picture = Controls1.PushButton.ePicture.none
        Me.pbDeleteRow.ReducedEditable = False
        Me.pbDeleteRow.Report = Nothing
        Me.pbDeleteRow.ShowHelp = False
        Me.pbDeleteRow.Size = New System.Drawing.Size(153, 28)
        Me.pbDeleteRow.TabIndex = 3
        Me.pbDeleteRow.Text = "Zeile löschen F8"
        Me.pbDeleteRow.TextOnlyEditable = False
        Me.pbDeleteRow.ToolTipText = ""
        Me.pbDeleteRow.TransparentColor = "#D4D0C8"
        Me.pbDeleteRow.UserdefindPicture = Nothing
        Me.pbDeleteRow.UseVisualStyleBackColor = True
        Me.pbDeleteRow.Valence = 0
        '
        'pbCopyRow
        '
        Me.pbCopyRow.AutoEllipsis = True
        Me.pbCopyRow.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbCopyRow.Code = Nothing
        Me.pbCopyRow.Editable = False
        Me.pbCopyRow.File = Nothing
        Me.pbCopyRow.FileFilter = Nothing
        Me.pbCopyRow.FitToGrid = False
        Me.pbCopyRow.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCopyRow.FixLanguage = False
        Me.pbCopyRow.HelpKeyword = Nothing
        Me.pbCopyRow.HelpNamespace = ""
        Me.pbCopyRow.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCopyRow.HelpString = ""
        Me.pbCopyRow.Location = New System.Drawing.Point(334, 22)
        Me.pbCopyRow.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbCopyRow.Mark = False
        Me.pbCopyRow.Name = "pbCopyRow"
        Me.pbCopyRow.Picture = Controls1.PushButton.ePicture.none
        Me.pbCopyRow.ReducedEditable = False
        Me.pbCopyRow.Report = Nothing
        Me.pbCopyRow.ShowHelp = False
        Me.pbCopyRow.Size = New System.Drawing.Size(153, 28)
        Me.pbCopyRow.TabIndex = 2
        Me.pbCopyRow.Text = "Zeile kopieren F7"
        Me.pbCopyRow.TextOnlyEditable = False
        Me.pbCopyRow.ToolTipText = ""
        Me.pbCopyRow.TransparentColor = "#D4D0C8"
        Me.pbCopyRow.UserdefindPicture = Nothing
        Me.pbCopyRow.UseVisualStyleBackColor = True
        Me.pbCopyRow.Valence = 0
        '
        'pbAddRow
        '
        Me.pbAddRow.AutoEllipsis = True
        Me.pbAddRow.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbAddRow.Code = Nothing
        Me.pbAddRow.Editable = False
        Me.pbAddRow.File = Nothing
        Me.pbAddRow.FileFilter = Nothing
        Me.pbAddRow.FitToGrid = False
        Me.pbAddRow.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbAddRow.FixLanguage = False
        Me.pbAddRow.HelpKeyword = Nothing
        Me.pbAddRow.HelpNamespace = ""
        Me.pbAddRow.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbAddRow.HelpString = ""
        Me.pbAddRow.Location = New System.Drawing.Point(174, 22)
        Me.pbAddRow.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbAddRow.Mark = False
        Me.pbAddRow.Name = "pbAddRow"
        Me.pbAddRow.Picture = Controls1.PushButton.ePicture.none
        Me.pbAddRow.ReducedEditable = False
        Me.pbAddRow.Report = Nothing
        Me.pbAddRow.ShowHelp = False
        Me.pbAddRow.Size = New System.Drawing.Size(153, 28)
        Me.pbAddRow.TabIndex = 1
        Me.pbAddRow.Text = "Zeile anhängen F6"
        Me.pbAddRow.TextOnlyEditable = False
        Me.pbAddRow.ToolTipText = ""
        Me.pbAddRow.TransparentColor = "#D4D0C8"
        Me.pbAddRow.UserdefindPicture = Nothing
        Me.pbAddRow.UseVisualStyleBackColor = True
        Me.pbAddRow.Valence = 0
        '
        'pbInsertRow
        '
        Me.pbInsertRow.AutoEllipsis = True
        Me.pbInsertRow.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbInsertRow.Code = Nothing
        Me.pbInsertRow.Editable = False
        Me.pbInsertRow.File = Nothing
        Me.pbInsertRow.FileFilter = Nothing
        Me.pbInsertRow.FitToGrid = False
        Me.pbInsertRow.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbInsertRow.FixLanguage = False
        Me.pbInsertRow.HelpKeyword = Nothing
        Me.pbInsertRow.HelpNamespace = ""
        Me.pbInsertRow.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbInsertRow.HelpString = ""
        Me.pbInsertRow.Location = New System.Drawing.Point(14, 22)
        Me.pbInsertRow.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbInsertRow.Mark = False
        Me.pbInsertRow.Name = "pbInsertRow"
        Me.pbInsertRow.Picture = Controls1.PushButton.ePicture.none
        Me.pbInsertRow.ReducedEditable = False
        Me.pbInsertRow.Report = Nothing
        Me.pbInsertRow.ShowHelp = False
        Me.pbInsertRow.Size = New System.Drawing.Size(153, 28)
        Me.pbInsertRow.TabIndex = 0
        Me.pbInsertRow.Text = "Zeile einfügen F5"
        Me.pbInsertRow.TextOnlyEditable = False
        Me.pbInsertRow.ToolTipText = ""
        Me.pbInsertRow.TransparentColor = "#D4D0C8"
        Me.pbInsertRow.UserdefindPicture = Nothing
        Me.pbInsertRow.UseVisualStyleBackColor = True
        Me.pbInsertRow.Valence = 0
        '
        'lbContact
        '
        Me.lbContact.AutoEllipsis = True
        Me.lbContact.Editable = False
        Me.lbContact.FitToGrid = False
        Me.lbContact.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbContact.FixLanguage = False
        Me.lbContact.Glass = False
        Me.lbContact.Heading = False
        Me.lbContact.HelpKeyword = Nothing
        Me.lbContact.HelpNamespace = Nothing
        Me.lbContact.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbContact.HelpString = Nothing
        Me.lbContact.Location = New System.Drawing.Point(214, 89)
        Me.lbContact.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbContact.Mark = False
        Me.lbContact.Name = "lbContact"
        Me.lbContact.ReducedEditable = False
        Me.lbContact.ShowHelp = False
        Me.lbContact.Size = New System.Drawing.Size(119, 18)
        Me.lbContact.TabIndex = 10
        Me.lbContact.Text = "&Kontaktstoffart"
        Me.lbContact.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbContact.TextOnlyEditable = False
        '
        'lbBlockDef
        '
        Me.lbBlockDef.AutoEllipsis = True
        Me.lbBlockDef.Editable = False
        Me.lbBlockDef.FitToGrid = False
        Me.lbBlockDef.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBlockDef.FixLanguage = False
        Me.lbBlockDef.Glass = False
        Me.lbBlockDef.Heading = False
        Me.lbBlockDef.HelpKeyword = Nothing
        Me.lbBlockDef.HelpNamespace = Nothing
        Me.lbBlockDef.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBlockDef.HelpString = Nothing
        Me.lbBlockDef.Location = New System.Drawing.Point(180, 54)
        Me.lbBlockDef.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBlockDef.Mark = False
        Me.lbBlockDef.Name = "lbBlockDef"
        Me.lbBlockDef.ReducedEditable = False
        Me.lbBlockDef.ShowHelp = False
        Me.lbBlockDef.Size = New System.Drawing.Size(153, 18)
        Me.lbBlockDef.TabIndex = 6
        Me.lbBlockDef.Text = "Blockbe&zeichnung"
        Me.lbBlockDef.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbBlockDef.TextOnlyEditable = False
        '
        'lbBlock
        '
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
        Me.lbBlock.Location = New System.Drawing.Point(214, 20)
        Me.lbBlock.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBlock.Mark = False
        Me.lbBlock.Name = "lbBlock"
        Me.lbBlock.ReducedEditable = False
        Me.lbBlock.ShowHelp = False
        Me.lbBlock.Size = New System.Drawing.Size(119, 18)
        Me.lbBlock.TabIndex = 3
        Me.lbBlock.Text = "&Block-Nr.:"
        Me.lbBlock.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbBlock.TextOnlyEditable = False
        '
        'coTestart
        '
        Me.coTestart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.coTestart.AutoCompleteInList = True
        Me.coTestart.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coTestart.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coTestart.BackColor = System.Drawing.SystemColors.Window
        Me.coTestart.Code = Nothing
        Me.coTestart.DropDownListAlternativeDrawMode = False
        Me.coTestart.Editable = False
        Me.coTestart.FitToGrid = False
        Me.coTestart.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coTestart.FixLanguage = False
        Me.coTestart.FormattingEnabled = True
        Me.coTestart.HelpKeyword = Nothing
        Me.coTestart.HelpNamespace = Nothing
        Me.coTestart.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coTestart.HelpString = Nothing
        Me.coTestart.ItemsColor = CType(resources.GetObject("coTestart.ItemsColor"), System.Collections.Generic.List(Of System.Drawing.Color))
        Me.coTestart.ItemsFont = CType(resources.GetObject("coTestart.ItemsFont"), System.Collections.Generic.List(Of System.Drawing.Font))
        Me.coTestart.LanguageBox = False
        Me.coTestart.Location = New System.Drawing.Point(756, 51)
        Me.coTestart.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coTestart.Mark = False
        Me.coTestart.Name = "coTestart"
        Me.coTestart.NoTextSearchPatch = False
        Me.coTestart.OldName = ""
        Me.coTestart.PrimaryKey = False
        Me.coTestart.PrimaryKeyIndex = 0
        Me.coTestart.PrimayKeyList = False
        Me.coTestart.PrimayKeyListEmptyEntry = False
        Me.coTestart.ReadOnly = False
        Me.coTestart.ReducedEditable = False
        Me.coTestart.ShowHelp = False
        Me.coTestart.Size = New System.Drawing.Size(150, 23)
        Me.coTestart.SqlStatement = Nothing
        Me.coTestart.TabIndex = 9
        Me.coTestart.TextOnlyEditable = False
        Me.coTestart.ToolTipText = ""
        Me.coTestart.Valences = CType(resources.GetObject("coTestart.Valences"), System.Collections.Generic.List(Of Integer))
        '
        'lbTestart
        '
        Me.lbTestart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbTestart.AutoEllipsis = True
        Me.lbTestart.Editable = False
        Me.lbTestart.FitToGrid = False
        Me.lbTestart.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTestart.FixLanguage = False
        Me.lbTestart.Glass = False
        Me.lbTestart.Heading = False
        Me.lbTestart.HelpKeyword = Nothing
        Me.lbTestart.HelpNamespace = Nothing
        Me.lbTestart.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTestart.HelpString = Nothing
        Me.lbTestart.Location = New System.Drawing.Point(659, 54)
        Me.lbTestart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTestart.Mark = False
        Me.lbTestart.Name = "lbTestart"
        Me.lbTestart.ReducedEditable = False
        Me.lbTestart.ShowHelp = False
        Me.lbTestart.Size = New System.Drawing.Size(90, 18)
        Me.lbTestart.TabIndex = 8
        Me.lbTestart.Text = "&Testart"
        Me.lbTestart.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbTestart.TextOnlyEditable = False
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Frame2.Controls.Add(Me.pbDeleteRow)
        Me.Frame2.Controls.Add(Me.pbCopyRow)
        Me.Frame2.Controls.Add(Me.pbAddRow)
        Me.Frame2.Controls.Add(Me.pbInsertRow)
        Me.Frame2.Editable = False
        Me.Frame2.FitToGrid = False
        Me.Frame2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Frame2.FixLanguage = False
        Me.Frame2.Glass = False
        Me.Frame2.Location = New System.Drawing.Point(6, 429)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame2.Mark = False
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame2.ReducedEditable = False
        Me.Frame2.Root = False
        Me.Frame2.Size = New System.Drawing.Size(658, 61)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Zeileneditor"
        Me.Frame2.TextOnlyEditable = False
        Me.Frame2.TranslateContextMenuOptions = CType(resources.GetObject("Frame2.TranslateContextMenuOptions"), System.Collections.Generic.Dictionary(Of Integer, String))
        Me.Frame2.TranslateDeleteQuestion = ""
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.Controls.Add(Me.lbDisable)
        Me.Frame1.Controls.Add(Me.pbSaveBlock)
        Me.Frame1.Controls.Add(Me.pbSave)
        Me.Frame1.Controls.Add(Me.pbCancel)
        Me.Frame1.Editable = False
        Me.Frame1.FitToGrid = False
        Me.Frame1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.Frame1.FixLanguage = False
        Me.Frame1.Glass = False
        Me.Frame1.Location = New System.Drawing.Point(6, 497)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.Mark = False
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Frame1.ReducedEditable = False
        Me.Frame1.Root = False
        Me.Frame1.Size = New System.Drawing.Size(915, 61)
        Me.Frame1.TabIndex = 16
        Me.Frame1.TabStop = False
        Me.Frame1.TextOnlyEditable = False
        Me.Frame1.TranslateContextMenuOptions = CType(resources.GetObject("Frame1.TranslateContextMenuOptions"), System.Collections.Generic.Dictionary(Of Integer, String))
        Me.Frame1.TranslateDeleteQuestion = ""
        '
        'lbDisable
        '
        Me.lbDisable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDisable.AutoEllipsis = True
        Me.lbDisable.Editable = False
        Me.lbDisable.FitToGrid = False
        Me.lbDisable.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDisable.FixLanguage = False
        Me.lbDisable.ForeColor = System.Drawing.Color.Red
        Me.lbDisable.Glass = False
        Me.lbDisable.Heading = False
        Me.lbDisable.HelpKeyword = Nothing
        Me.lbDisable.HelpNamespace = Nothing
        Me.lbDisable.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDisable.HelpString = Nothing
        Me.lbDisable.Location = New System.Drawing.Point(118, 27)
        Me.lbDisable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDisable.Mark = False
        Me.lbDisable.Name = "lbDisable"
        Me.lbDisable.ReducedEditable = False
        Me.lbDisable.ShowHelp = False
        Me.lbDisable.Size = New System.Drawing.Size(679, 18)
        Me.lbDisable.TabIndex = 7
        Me.lbDisable.Text = "Testreihe ist nicht editierbar!"
        Me.lbDisable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lbDisable.TextOnlyEditable = False
        Me.lbDisable.Visible = False
        '
        'pbBlockExport
        '
        Me.pbBlockExport.AutoEllipsis = True
        Me.pbBlockExport.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbBlockExport.Code = Nothing
        Me.pbBlockExport.Editable = False
        Me.pbBlockExport.File = Nothing
        Me.pbBlockExport.FileFilter = Nothing
        Me.pbBlockExport.FitToGrid = False
        Me.pbBlockExport.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBlockExport.FixLanguage = False
        Me.pbBlockExport.HelpKeyword = Nothing
        Me.pbBlockExport.HelpNamespace = ""
        Me.pbBlockExport.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBlockExport.HelpString = ""
        Me.pbBlockExport.Location = New System.Drawing.Point(20, 82)
        Me.pbBlockExport.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbBlockExport.Mark = False
        Me.pbBlockExport.Name = "pbBlockExport"
        Me.pbBlockExport.Picture = Controls1.PushButton.ePicture.none
        Me.pbBlockExport.ReducedEditable = False
        Me.pbBlockExport.Report = Nothing
        Me.pbBlockExport.ShowHelp = False
        Me.pbBlockExport.Size = New System.Drawing.Size(153, 28)
        Me.pbBlockExport.TabIndex = 2
        Me.pbBlockExport.Text = "Block exportieren"
        Me.pbBlockExport.TextOnlyEditable = False
        Me.pbBlockExport.ToolTipText = ""
        Me.pbBlockExport.TransparentColor = "#D4D0C8"
        Me.pbBlockExport.UserdefindPicture = Nothing
        Me.pbBlockExport.UseVisualStyleBackColor = True
        Me.pbBlockExport.Valence = 0
        '
        'pbBlockCopy
        '
        Me.pbBlockCopy.AutoEllipsis = True
        Me.pbBlockCopy.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbBlockCopy.Code = Nothing
        Me.pbBlockCopy.Editable = False
        Me.pbBlockCopy.File = Nothing
        Me.pbBlockCopy.FileFilter = Nothing
        Me.pbBlockCopy.FitToGrid = False
        Me.pbBlockCopy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbBlockCopy.FixLanguage = False
        Me.pbBlockCopy.HelpKeyword = Nothing
        Me.pbBlockCopy.HelpNamespace = ""
        Me.pbBlockCopy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbBlockCopy.HelpString = ""
        Me.pbBlockCopy.Location = New System.Drawing.Point(20, 47)
        Me.pbBlockCopy.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbBlockCopy.Mark = False
        Me.pbBlockCopy.Name = "pbBlockCopy"
        Me.pbBlockCopy.Picture = Controls1.PushButton.ePicture.none
        Me.pbBlockCopy.ReducedEditable = False
        Me.pbBlockCopy.Report = Nothing
        Me.pbBlockCopy.ShowHelp = False
        Me.pbBlockCopy.Size = New System.Drawing.Size(153, 28)
        Me.pbBlockCopy.TabIndex = 1
        Me.pbBlockCopy.Text = "Block kopieren"
        Me.pbBlockCopy.TextOnlyEditable = False
        Me.pbBlockCopy.ToolTipText = ""
        Me.pbBlockCopy.TransparentColor = "#D4D0C8"
        Me.pbBlockCopy.UserdefindPicture = Nothing
        Me.pbBlockCopy.UseVisualStyleBackColor = True
        Me.pbBlockCopy.Valence = 0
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
        Me.tblBlock.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.tblBlock.Location = New System.Drawing.Point(20, 117)
        Me.tblBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tblBlock.MultiSelect = False
        Me.tblBlock.Name = "tblBlock"
        Me.tblBlock.RowHeadersVisible = False
        Me.tblBlock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.tblBlock.ShowCellToolTips = False
        Me.tblBlock.Size = New System.Drawing.Size(887, 306)
        Me.tblBlock.TabIndex = 13
        '
        'pbNewBlock
        '
        Me.pbNewBlock.AutoEllipsis = True
        Me.pbNewBlock.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbNewBlock.Code = Nothing
        Me.pbNewBlock.Editable = False
        Me.pbNewBlock.File = Nothing
        Me.pbNewBlock.FileFilter = Nothing
        Me.pbNewBlock.FitToGrid = False
        Me.pbNewBlock.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbNewBlock.FixLanguage = False
        Me.pbNewBlock.HelpKeyword = Nothing
        Me.pbNewBlock.HelpNamespace = ""
        Me.pbNewBlock.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbNewBlock.HelpString = ""
        Me.pbNewBlock.Location = New System.Drawing.Point(20, 13)
        Me.pbNewBlock.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbNewBlock.Mark = False
        Me.pbNewBlock.Name = "pbNewBlock"
        Me.pbNewBlock.Picture = Controls1.PushButton.ePicture.none
        Me.pbNewBlock.ReducedEditable = False
        Me.pbNewBlock.Report = Nothing
        Me.pbNewBlock.ShowHelp = False
        Me.pbNewBlock.Size = New System.Drawing.Size(153, 28)
        Me.pbNewBlock.TabIndex = 0
        Me.pbNewBlock.Text = "Neuer Block"
        Me.pbNewBlock.TextOnlyEditable = False
        Me.pbNewBlock.ToolTipText = ""
        Me.pbNewBlock.TransparentColor = "#D4D0C8"
        Me.pbNewBlock.UserdefindPicture = Nothing
        Me.pbNewBlock.UseVisualStyleBackColor = True
        Me.pbNewBlock.Valence = 0
        '
        'frTestSubstances
        '
        Me.frTestSubstances.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTestSubstances.Controls.Add(Me.pbTestSubstances)
        Me.frTestSubstances.Editable = False
        Me.frTestSubstances.FitToGrid = False
        Me.frTestSubstances.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTestSubstances.FixLanguage = False
        Me.frTestSubstances.Glass = False
        Me.frTestSubstances.Location = New System.Drawing.Point(671, 429)
        Me.frTestSubstances.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTestSubstances.Mark = False
        Me.frTestSubstances.Name = "frTestSubstances"
        Me.frTestSubstances.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frTestSubstances.ReducedEditable = False
        Me.frTestSubstances.Root = False
        Me.frTestSubstances.Size = New System.Drawing.Size(253, 61)
        Me.frTestSubstances.TabIndex = 15
        Me.frTestSubstances.TabStop = False
        Me.frTestSubstances.Text = "Hilfe zur Testsubstanzeingabe"
        Me.frTestSubstances.TextOnlyEditable = False
        Me.frTestSubstances.TranslateContextMenuOptions = CType(resources.GetObject("frTestSubstances.TranslateContextMenuOptions"), System.Collections.Generic.Dictionary(Of Integer, String))
        Me.frTestSubstances.TranslateDeleteQuestion = ""
        '
        'pbTestSubstances
        '
        Me.pbTestSubstances.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbTestSubstances.AutoEllipsis = True
        Me.pbTestSubstances.ButtonType = Controls1.PushButton.eButtonType.Normal
        Me.pbTestSubstances.Code = Nothing
        Me.pbTestSubstances.Editable = False
        Me.pbTestSubstances.File = Nothing
        Me.pbTestSubstances.FileFilter = Nothing
        Me.pbTestSubstances.FitToGrid = False
        Me.pbTestSubstances.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTestSubstances.FixLanguage = False
        Me.pbTestSubstances.HelpKeyword = Nothing
        Me.pbTestSubstances.HelpNamespace = ""
        Me.pbTestSubstances.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTestSubstances.HelpString = ""
        Me.pbTestSubstances.Location = New System.Drawing.Point(20, 22)
        Me.pbTestSubstances.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.pbTestSubstances.Mark = False
        Me.pbTestSubstances.Name = "pbTestSubstances"
        Me.pbTestSubstances.Picture = Controls1.PushButton.ePicture.none
        Me.pbTestSubstances.ReducedEditable = False
        Me.pbTestSubstances.Report = Nothing
        Me.pbTestSubstances.ShowHelp = False
        Me.pbTestSubstances.Size = New System.Drawing.Size(216, 28)
        Me.pbTestSubstances.TabIndex = 1
        Me.pbTestSubstances.Text = "Testsubstanz suche&n"
        Me.pbTestSubstances.TextOnlyEditable = False
        Me.pbTestSubstances.ToolTipText = ""
        Me.pbTestSubstances.TransparentColor = "#D4D0C8"
        Me.pbTestSubstances.UserdefindPicture = Nothing
        Me.pbTestSubstances.UseVisualStyleBackColor = True
        Me.pbTestSubstances.Valence = 0
        '
        'coContactNumber
        '
        Me.coContactNumber.AutoCompleteInList = True
        Me.coContactNumber.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coContactNumber.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coContactNumber.BackColor = System.Drawing.SystemColors.Window
        Me.coContactNumber.Code = Nothing
        Me.coContactNumber.DropDownListAlternativeDrawMode = False
        Me.coContactNumber.Editable = False
        Me.coContactNumber.FitToGrid = False
        Me.coContactNumber.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coContactNumber.FixLanguage = False
        Me.coContactNumber.FormattingEnabled = True
        Me.coContactNumber.HelpKeyword = Nothing
        Me.coContactNumber.HelpNamespace = Nothing
        Me.coContactNumber.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coContactNumber.HelpString = Nothing
        Me.coContactNumber.ItemsColor = CType(resources.GetObject("coContactNumber.ItemsColor"), System.Collections.Generic.List(Of System.Drawing.Color))
        Me.coContactNumber.ItemsFont = CType(resources.GetObject("coContactNumber.ItemsFont"), System.Collections.Generic.List(Of System.Drawing.Font))
        Me.coContactNumber.LanguageBox = False
        Me.coContactNumber.Location = New System.Drawing.Point(340, 84)
        Me.coContactNumber.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coContactNumber.Mark = False
        Me.coContactNumber.Name = "coContactNumber"
        Me.coContactNumber.NoTextSearchPatch = False
        Me.coContactNumber.OldName = ""
        Me.coContactNumber.PrimaryKey = False
        Me.coContactNumber.PrimaryKeyIndex = 0
        Me.coContactNumber.PrimayKeyList = False
        Me.coContactNumber.PrimayKeyListEmptyEntry = False
        Me.coContactNumber.ReadOnly = False
        Me.coContactNumber.ReducedEditable = False
        Me.coContactNumber.ShowHelp = False
        Me.coContactNumber.Size = New System.Drawing.Size(73, 23)
        Me.coContactNumber.SqlStatement = Nothing
        Me.coContactNumber.TabIndex = 11
        Me.coContactNumber.TextOnlyEditable = False
        Me.coContactNumber.ToolTipText = ""
        Me.coContactNumber.Valences = CType(resources.GetObject("coContactNumber.Valences"), System.Collections.Generic.List(Of Integer))
        '
        'cbDkgCopy
        '
        Me.cbDkgCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbDkgCopy.AutoSize = True
        Me.cbDkgCopy.Code = Nothing
        Me.cbDkgCopy.Editable = False
        Me.cbDkgCopy.FitToGrid = False
        Me.cbDkgCopy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDkgCopy.FixLanguage = False
        Me.cbDkgCopy.Glass = False
        Me.cbDkgCopy.HelpKeyword = Nothing
        Me.cbDkgCopy.HelpNamespace = Nothing
        Me.cbDkgCopy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDkgCopy.HelpString = Nothing
        Me.cbDkgCopy.Location = New System.Drawing.Point(684, 16)
        Me.cbDkgCopy.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDkgCopy.Mark = False
        Me.cbDkgCopy.Name = "cbDkgCopy"
        Me.cbDkgCopy.OldName = ""
        Me.cbDkgCopy.ReducedEditable = False
        Me.cbDkgCopy.ShowHelp = False
        Me.cbDkgCopy.Size = New System.Drawing.Size(167, 19)
        Me.cbDkgCopy.TabIndex = 17
        Me.cbDkgCopy.Text = "Vollständige Testreihenliste"
        Me.cbDkgCopy.TextOnlyEditable = False
        Me.cbDkgCopy.ToolTipText = ""
        Me.cbDkgCopy.UseVisualStyleBackColor = True
        Me.cbDkgCopy.Visible = False
        '
        'dtpDate
        '
        Me.dtpDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(818, 82)
        Me.dtpDate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(88, 23)
        Me.dtpDate.TabIndex = 19
        Me.dtpDate.Visible = False
        '
        'lbDate
        '
        Me.lbDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDate.AutoEllipsis = True
        Me.lbDate.Editable = False
        Me.lbDate.FitToGrid = False
        Me.lbDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDate.FixLanguage = False
        Me.lbDate.Glass = False
        Me.lbDate.Heading = False
        Me.lbDate.HelpKeyword = Nothing
        Me.lbDate.HelpNamespace = Nothing
        Me.lbDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDate.HelpString = Nothing
        Me.lbDate.Location = New System.Drawing.Point(671, 87)
        Me.lbDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDate.Mark = False
        Me.lbDate.Name = "lbDate"
        Me.lbDate.ReducedEditable = False
        Me.lbDate.ShowHelp = False
        Me.lbDate.Size = New System.Drawing.Size(140, 18)
        Me.lbDate.TabIndex = 18
        Me.lbDate.Text = "Gültig ab"
        Me.lbDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lbDate.TextOnlyEditable = False
        Me.lbDate.Visible = False
        '
        'WadTestblockMain2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.lbDate)
        Me.Controls.Add(Me.cbDkgCopy)
        Me.Controls.Add(Me.coContactNumber)
        Me.Controls.Add(Me.frTestSubstances)
        Me.Controls.Add(Me.coContact)
        Me.Controls.Add(Me.coBlock)
        Me.Controls.Add(Me.dfBlockdef)
        Me.Controls.Add(Me.dfBlock)
        Me.Controls.Add(Me.lbContact)
        Me.Controls.Add(Me.lbBlockDef)
        Me.Controls.Add(Me.lbBlock)
        Me.Controls.Add(Me.coTestart)
        Me.Controls.Add(Me.lbTestart)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.pbBlockExport)
        Me.Controls.Add(Me.pbBlockCopy)
        Me.Controls.Add(Me.tblBlock)
        Me.Controls.Add(Me.pbNewBlock)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "WadTestblockMain2"
        Me.Size = New System.Drawing.Size(927, 571)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.tblBlock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTestSubstances.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
