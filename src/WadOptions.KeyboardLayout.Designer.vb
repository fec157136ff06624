Partial Class WadOptions
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadOptions))
        Me.frLetterTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frLetterTo.Controls.Add(Me.dfLetterTo)
        Me.frLetterTo.Cursor = System.Windows.Forms.Cursors.Default
        Me.frLetterTo.Editable = False
        Me.frLetterTo.FitToGrid = False
        Me.frLetterTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frLetterTo.FixLanguage = False
        Me.frLetterTo.Glass = False
        Me.frLetterTo.Location = New System.Drawing.Point(14, 273)
        Me.frLetterTo.Mark = False
        Me.frLetterTo.Name = "frLetterTo"
        Me.frLetterTo.ReducedEditable = False
        Me.frLetterTo.Root = False
        Me.frLetterTo.Size = New System.Drawing.Size(740, 118)
        Me.frLetterTo.TabIndex = 3
        Me.frLetterTo.TabStop = False
        Me.frLetterTo.Text = "Anamnesefeld: ""Brief an"""
        Me.frLetterTo.TextOnlyEditable = False
        Me.frLetterTo.TranslateDeleteQuestion = ""
        '
        'dfLetterTo
        '
        Me.dfLetterTo.AcceptsTab = True
        Me.dfLetterTo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfLetterTo.Code = Nothing
        Me.dfLetterTo.ContextMenuStrip = Me.mnuContext
        Me.dfLetterTo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfLetterTo.Editable = False
        Me.dfLetterTo.FitToGrid = False
        Me.dfLetterTo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfLetterTo.HelpKeyword = Nothing
        Me.dfLetterTo.HelpNamespace = Nothing
        Me.dfLetterTo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfLetterTo.HelpString = Nothing
        Me.dfLetterTo.Location = New System.Drawing.Point(8, 18)
        Me.dfLetterTo.Mark = False
        Me.dfLetterTo.Name = "dfLetterTo"
        Me.dfLetterTo.OldName = ""
        Me.dfLetterTo.ReducedEditable = False
        Me.dfLetterTo.ShowHelp = False
        Me.dfLetterTo.Size = New System.Drawing.Size(726, 88)
        Me.dfLetterTo.TabIndex = 0
        Me.dfLetterTo.Text = ""
        Me.dfLetterTo.WordWrap = False
        '
        'frDefaultTime
        '
        Me.frDefaultTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frDefaultTime.Controls.Add(Me.pbDefaultTimeDau)
        Me.frDefaultTime.Controls.Add(Me.coDefaultTime1)
        Me.frDefaultTime.Controls.Add(Me.lbDefaultTime4)
        Me.frDefaultTime.Controls.Add(Me.lbDefaultTime3)
        Me.frDefaultTime.Controls.Add(Me.coDefaultTime2)
        Me.frDefaultTime.Controls.Add(Me.lbDefaultTime2)
        Me.frDefaultTime.Controls.Add(Me.coDefaultTime3)
        Me.frDefaultTime.Controls.Add(Me.lbDefaultTime1)
        Me.frDefaultTime.Controls.Add(Me.coDefaultTime4)
        Me.frDefaultTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDefaultTime.Editable = False
        Me.frDefaultTime.FitToGrid = False
        Me.frDefaultTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDefaultTime.FixLanguage = False
        Me.frDefaultTime.Glass = False
        Me.frDefaultTime.Location = New System.Drawing.Point(14, 208)
        Me.frDefaultTime.Mark = False
        Me.frDefaultTime.Name = "frDefaultTime"
        Me.frDefaultTime.ReducedEditable = False
        Me.frDefaultTime.Root = False
        Me.frDefaultTime.Size = New System.Drawing.Size(740, 59)
        Me.frDefaultTime.TabIndex = 2
        Me.frDefaultTime.TabStop = False
        Me.frDefaultTime.Text = "Typ 4 Standard-Ablesezeiten"
        Me.frDefaultTime.TextOnlyEditable = False
        Me.frDefaultTime.TranslateDeleteQuestion = ""
        '
        'pbDefaultTimeDau
        '
        Me.pbDefaultTimeDau.AutoEllipsis = True
        Me.pbDefaultTimeDau.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbDefaultTimeDau.Code = Nothing
        Me.pbDefaultTimeDau.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDefaultTimeDau.Editable = False
        Me.pbDefaultTimeDau.File = Nothing
        Me.pbDefaultTimeDau.FileFilter = Nothing
        Me.pbDefaultTimeDau.FitToGrid = False
        Me.pbDefaultTimeDau.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDefaultTimeDau.FixLanguage = False
        Me.pbDefaultTimeDau.HelpKeyword = Nothing
        Me.pbDefaultTimeDau.HelpNamespace = ""
        Me.pbDefaultTimeDau.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDefaultTimeDau.HelpString = ""
        Me.pbDefaultTimeDau.Location = New System.Drawing.Point(637, 21)
        Me.pbDefaultTimeDau.Mark = False
        Me.pbDefaultTimeDau.Name = "pbDefaultTimeDau"
        Me.pbDefaultTimeDau.Picture = Controls1.PushButton.ePicture.Standard
        Me.pbDefaultTimeDau.ReducedEditable = False
        Me.pbDefaultTimeDau.Report = Nothing
        Me.pbDefaultTimeDau.ShowHelp = False
        Me.pbDefaultTimeDau.Size = New System.Drawing.Size(83, 24)
        Me.pbDefaultTimeDau.TabIndex = 8
        Me.pbDefaultTimeDau.Text = "&Reset"
        Me.pbDefaultTimeDau.TextOnlyEditable = False
        Me.pbDefaultTimeDau.ToolTipText = ""
        Me.pbDefaultTimeDau.TransparentColor = "#D4D0C8"
        Me.pbDefaultTimeDau.UserdefindPicture = Nothing
        Me.pbDefaultTimeDau.UseVisualStyleBackColor = True
        Me.pbDefaultTimeDau.Valence = 0
        '
        'coDefaultTime1
        '
        Me.coDefaultTime1.AutoCompleteInList = True
        Me.coDefaultTime1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDefaultTime1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDefaultTime1.BackColor = System.Drawing.SystemColors.Window
        Me.coDefaultTime1.Code = Nothing
        Me.coDefaultTime1.DropDownListAlternativeDrawMode = False
        Me.coDefaultTime1.Editable = False
        Me.coDefaultTime1.FitToGrid = False
        Me.coDefaultTime1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDefaultTime1.FixLanguage = False
        Me.coDefaultTime1.FormattingEnabled = True
        Me.coDefaultTime1.HelpKeyword = Nothing
        Me.coDefaultTime1.HelpNamespace = Nothing
        Me.coDefaultTime1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDefaultTime1.HelpString = Nothing
        Me.coDefaultTime1.LanguageBox = False
        Me.coDefaultTime1.Location = New System.Drawing.Point(85, 23)
        Me.coDefaultTime1.Mark = False
        Me.coDefaultTime1.Name = "coDefaultTime1"
        Me.coDefaultTime1.NoTextSearchPatch = False
        Me.coDefaultTime1.OldName = ""
        Me.coDefaultTime1.PrimaryKey = False
        Me.coDefaultTime1.PrimaryKeyIndex = 0
        Me.coDefaultTime1.PrimayKeyList = False
        Me.coDefaultTime1.PrimayKeyListEmptyEntry = False
        Me.coDefaultTime1.ReadOnly = False
        Me.coDefaultTime1.ReducedEditable = False
        Me.coDefaultTime1.ShowHelp = False
        Me.coDefaultTime1.Size = New System.Drawing.Size(65, 21)
        Me.coDefaultTime1.SqlStatement = Nothing
        Me.coDefaultTime1.TabIndex = 1
        Me.coDefaultTime1.TextOnlyEditable = False
        Me.coDefaultTime1.ToolTipText = ""
        '
        'lbDefaultTime4
        '
        Me.lbDefaultTime4.AutoSize = True
        Me.lbDefaultTime4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDefaultTime4.Editable = False
        Me.lbDefaultTime4.FitToGrid = False
        Me.lbDefaultTime4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDefaultTime4.FixLanguage = False
        Me.lbDefaultTime4.Glass = False
        Me.lbDefaultTime4.Heading = False
        Me.lbDefaultTime4.HelpKeyword = Nothing
        Me.lbDefaultTime4.HelpNamespace = Nothing
        Me.lbDefaultTime4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDefaultTime4.HelpString = Nothing
        Me.lbDefaultTime4.Location = New System.Drawing.Point(469, 27)
        Me.lbDefaultTime4.Mark = False
        Me.lbDefaultTime4.Name = "lbDefaultTime4"
        Me.lbDefaultTime4.ReducedEditable = False
        Me.lbDefaultTime4.ShowHelp = False
        Me.lbDefaultTime4.Size = New System.Drawing.Size(64, 13)
        Me.lbDefaultTime4.TabIndex = 6
        Me.lbDefaultTime4.Text = "Ablesezeit 4"
        Me.lbDefaultTime4.TextOnlyEditable = False
        '
        'lbDefaultTime3
        '
        Me.lbDefaultTime3.AutoSize = True
        Me.lbDefaultTime3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDefaultTime3.Editable = False
        Me.lbDefaultTime3.FitToGrid = False
        Me.lbDefaultTime3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDefaultTime3.FixLanguage = False
        Me.lbDefaultTime3.Glass = False
        Me.lbDefaultTime3.Heading = False
        Me.lbDefaultTime3.HelpKeyword = Nothing
        Me.lbDefaultTime3.HelpNamespace = Nothing
        Me.lbDefaultTime3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDefaultTime3.HelpString = Nothing
        Me.lbDefaultTime3.Location = New System.Drawing.Point(313, 27)
        Me.lbDefaultTime3.Mark = False
        Me.lbDefaultTime3.Name = "lbDefaultTime3"
        Me.lbDefaultTime3.ReducedEditable = False
        Me.lbDefaultTime3.ShowHelp = False
        Me.lbDefaultTime3.Size = New System.Drawing.Size(64, 13)
        Me.lbDefaultTime3.TabIndex = 4
        Me.lbDefaultTime3.Text = "Ablesezeit 3"
        Me.lbDefaultTime3.TextOnlyEditable = False
        '
        'coDefaultTime2
        '
        Me.coDefaultTime2.AutoCompleteInList = True
        Me.coDefaultTime2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDefaultTime2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDefaultTime2.BackColor = System.Drawing.SystemColors.Window
        Me.coDefaultTime2.Code = Nothing
        Me.coDefaultTime2.DropDownListAlternativeDrawMode = False
        Me.coDefaultTime2.Editable = False
        Me.coDefaultTime2.FitToGrid = False
        Me.coDefaultTime2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDefaultTime2.FixLanguage = False
        Me.coDefaultTime2.FormattingEnabled = True
        Me.coDefaultTime2.HelpKeyword = Nothing
        Me.coDefaultTime2.HelpNamespace = Nothing
        Me.coDefaultTime2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDefaultTime2.HelpString = Nothing
        Me.coDefaultTime2.LanguageBox = False
        Me.coDefaultTime2.Location = New System.Drawing.Point(235, 23)
        Me.coDefaultTime2.Mark = False
        Me.coDefaultTime2.Name = "coDefaultTime2"
        Me.coDefaultTime2.NoTextSearchPatch = False
        Me.coDefaultTime2.OldName = ""
        Me.coDefaultTime2.PrimaryKey = False
        Me.coDefaultTime2.PrimaryKeyIndex = 0
        Me.coDefaultTime2.PrimayKeyList = False
        Me.coDefaultTime2.PrimayKeyListEmptyEntry = False
        Me.coDefaultTime2.ReadOnly = False
        Me.coDefaultTime2.ReducedEditable = False
        Me.coDefaultTime2.ShowHelp = False
        Me.coDefaultTime2.Size = New System.Drawing.Size(65, 21)
        Me.coDefaultTime2.SqlStatement = Nothing
        Me.coDefaultTime2.TabIndex = 3
        Me.coDefaultTime2.TextOnlyEditable = False
        Me.coDefaultTime2.ToolTipText = ""
        '
        'lbDefaultTime2
        '
        Me.lbDefaultTime2.AutoSize = True
        Me.lbDefaultTime2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDefaultTime2.Editable = False
        Me.lbDefaultTime2.FitToGrid = False
        Me.lbDefaultTime2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDefaultTime2.FixLanguage = False
        Me.lbDefaultTime2.Glass = False
        Me.lbDefaultTime2.Heading = False
        Me.lbDefaultTime2.HelpKeyword = Nothing
        Me.lbDefaultTime2.HelpNamespace = Nothing
        Me.lbDefaultTime2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDefaultTime2.HelpString = Nothing
        Me.lbDefaultTime2.Location = New System.Drawing.Point(159, 27)
        Me.lbDefaultTime2.Mark = False
        Me.lbDefaultTime2.Name = "lbDefaultTime2"
        Me.lbDefaultTime2.ReducedEditable = False
        Me.lbDefaultTime2.ShowHelp = False
        Me.lbDefaultTime2.Size = New System.Drawing.Size(64, 13)
        Me.lbDefaultTime2.TabIndex = 2
        Me.lbDefaultTime2.Text = "Ablesezeit 2"
        Me.lbDefaultTime2.TextOnlyEditable = False
        '
        'coDefaultTime3
        '
        Me.coDefaultTime3.AutoCompleteInList = True
        Me.coDefaultTime3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDefaultTime3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDefaultTime3.BackColor = System.Drawing.SystemColors.Window
        Me.coDefaultTime3.Code = Nothing
        Me.coDefaultTime3.DropDownListAlternativeDrawMode = False
        Me.coDefaultTime3.Editable = False
        Me.coDefaultTime3.FitToGrid = False
        Me.coDefaultTime3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDefaultTime3.FixLanguage = False
        Me.coDefaultTime3.FormattingEnabled = True
        Me.coDefaultTime3.HelpKeyword = Nothing
        Me.coDefaultTime3.HelpNamespace = Nothing
        Me.coDefaultTime3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDefaultTime3.HelpString = Nothing
        Me.coDefaultTime3.LanguageBox = False
        Me.coDefaultTime3.Location = New System.Drawing.Point(389, 23)
        Me.coDefaultTime3.Mark = False
        Me.coDefaultTime3.Name = "coDefaultTime3"
        Me.coDefaultTime3.NoTextSearchPatch = False
        Me.coDefaultTime3.OldName = ""
        Me.coDefaultTime3.PrimaryKey = False
        Me.coDefaultTime3.PrimaryKeyIndex = 0
        Me.coDefaultTime3.PrimayKeyList = False
        Me.coDefaultTime3.PrimayKeyListEmptyEntry = False
        Me.coDefaultTime3.ReadOnly = False
        Me.coDefaultTime3.ReducedEditable = False
        Me.coDefaultTime3.ShowHelp = False
        Me.coDefaultTime3.Size = New System.Drawing.Size(65, 21)
        Me.coDefaultTime3.SqlStatement = Nothing
        Me.coDefaultTime3.TabIndex = 5
        Me.coDefaultTime3.TextOnlyEditable = False
        Me.coDefaultTime3.ToolTipText = ""
        '
        'lbDefaultTime1
        '
        Me.lbDefaultTime1.AutoSize = True
        Me.lbDefaultTime1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDefaultTime1.Editable = False
        Me.lbDefaultTime1.FitToGrid = False
        Me.lbDefaultTime1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDefaultTime1.FixLanguage = False
        Me.lbDefaultTime1.Glass = False
        Me.lbDefaultTime1.Heading = False
        Me.lbDefaultTime1.HelpKeyword = Nothing
        Me.lbDefaultTime1.HelpNamespace = Nothing
        Me.lbDefaultTime1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDefaultTime1.HelpString = Nothing
        Me.lbDefaultTime1.Location = New System.Drawing.Point(12, 26)
        Me.lbDefaultTime1.Mark = False
        Me.lbDefaultTime1.Name = "lbDefaultTime1"
        Me.lbDefaultTime1.ReducedEditable = False
        Me.lbDefaultTime1.ShowHelp = False
        Me.lbDefaultTime1.Size = New System.Drawing.Size(64, 13)
        Me.lbDefaultTime1.TabIndex = 0
        Me.lbDefaultTime1.Text = "Ablesezeit 1"
        Me.lbDefaultTime1.TextOnlyEditable = False
        '
        'coDefaultTime4
        '
        Me.coDefaultTime4.AutoCompleteInList = True
        Me.coDefaultTime4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coDefaultTime4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coDefaultTime4.BackColor = System.Drawing.SystemColors.Window
        Me.coDefaultTime4.Code = Nothing
        Me.coDefaultTime4.DropDownListAlternativeDrawMode = False
        Me.coDefaultTime4.Editable = False
        Me.coDefaultTime4.FitToGrid = False
        Me.coDefaultTime4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDefaultTime4.FixLanguage = False
        Me.coDefaultTime4.FormattingEnabled = True
        Me.coDefaultTime4.HelpKeyword = Nothing
        Me.coDefaultTime4.HelpNamespace = Nothing
        Me.coDefaultTime4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDefaultTime4.HelpString = Nothing
        Me.coDefaultTime4.LanguageBox = False
        Me.coDefaultTime4.Location = New System.Drawing.Point(545, 23)
        Me.coDefaultTime4.Mark = False
        Me.coDefaultTime4.Name = "coDefaultTime4"
        Me.coDefaultTime4.NoTextSearchPatch = False
        Me.coDefaultTime4.OldName = ""
        Me.coDefaultTime4.PrimaryKey = False
        Me.coDefaultTime4.PrimaryKeyIndex = 0
        Me.coDefaultTime4.PrimayKeyList = False
        Me.coDefaultTime4.PrimayKeyListEmptyEntry = False
        Me.coDefaultTime4.ReadOnly = False
        Me.coDefaultTime4.ReducedEditable = False
        Me.coDefaultTime4.ShowHelp = False
        Me.coDefaultTime4.Size = New System.Drawing.Size(65, 21)
        Me.coDefaultTime4.SqlStatement = Nothing
        Me.coDefaultTime4.TabIndex = 7
        Me.coDefaultTime4.TextOnlyEditable = False
        Me.coDefaultTime4.ToolTipText = ""
        '
        'frAnamnese
        '
        Me.frAnamnese.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frAnamnese.Controls.Add(Me.cbRelevanceTree)
        Me.frAnamnese.Controls.Add(Me.cbEccsa)
        Me.frAnamnese.Controls.Add(Me.cbAnamnese2)
        Me.frAnamnese.Cursor = System.Windows.Forms.Cursors.Default
        Me.frAnamnese.Editable = False
        Me.frAnamnese.FitToGrid = False
        Me.frAnamnese.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frAnamnese.FixLanguage = False
        Me.frAnamnese.Glass = False
        Me.frAnamnese.Location = New System.Drawing.Point(14, 108)
        Me.frAnamnese.Mark = False
        Me.frAnamnese.Name = "frAnamnese"
        Me.frAnamnese.ReducedEditable = False
        Me.frAnamnese.Root = False
        Me.frAnamnese.Size = New System.Drawing.Size(740, 94)
        Me.frAnamnese.TabIndex = 1
        Me.frAnamnese.TabStop = False
        Me.frAnamnese.Text = "Anamnese"
        Me.frAnamnese.TextOnlyEditable = False
        Me.frAnamnese.TranslateDeleteQuestion = ""
        '
        'cbRelevanceTree
        '
        Me.cbRelevanceTree.AutoSize = True
        Me.cbRelevanceTree.Code = Nothing
        Me.cbRelevanceTree.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbRelevanceTree.Editable = False
        Me.cbRelevanceTree.FitToGrid = False
        Me.cbRelevanceTree.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbRelevanceTree.FixLanguage = False
        Me.cbRelevanceTree.Glass = False
        Me.cbRelevanceTree.HelpKeyword = Nothing
        Me.cbRelevanceTree.HelpNamespace = Nothing
        Me.cbRelevanceTree.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbRelevanceTree.HelpString = Nothing
        Me.cbRelevanceTree.Location = New System.Drawing.Point(371, 24)
        Me.cbRelevanceTree.Mark = False
        Me.cbRelevanceTree.Name = "cbRelevanceTree"
        Me.cbRelevanceTree.OldName = ""
        Me.cbRelevanceTree.ReducedEditable = False
        Me.cbRelevanceTree.ShowHelp = False
        Me.cbRelevanceTree.Size = New System.Drawing.Size(196, 17)
        Me.cbRelevanceTree.TabIndex = 1
        Me.cbRelevanceTree.Text = "NORVIVEX-RelevanceTree aktivieren ?"
        Me.cbRelevanceTree.TextOnlyEditable = False
        Me.cbRelevanceTree.ToolTipText = ""
        Me.cbRelevanceTree.UseVisualStyleBackColor = True
        '
        'cbEccsa
        '
        Me.cbEccsa.AutoSize = True
        Me.cbEccsa.Code = Nothing
        Me.cbEccsa.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEccsa.Editable = False
        Me.cbEccsa.FitToGrid = False
        Me.cbEccsa.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbEccsa.FixLanguage = False
        Me.cbEccsa.Glass = False
        Me.cbEccsa.HelpKeyword = Nothing
        Me.cbEccsa.HelpNamespace = Nothing
        Me.cbEccsa.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEccsa.HelpString = Nothing
        Me.cbEccsa.Location = New System.Drawing.Point(15, 24)
        Me.cbEccsa.Mark = False
        Me.cbEccsa.Name = "cbEccsa"
        Me.cbEccsa.OldName = ""
        Me.cbEccsa.ReducedEditable = False
        Me.cbEccsa.ShowHelp = False
        Me.cbEccsa.Size = New System.Drawing.Size(212, 17)
        Me.cbEccsa.TabIndex = 0
        Me.cbEccsa.Text = "NORVIVEX-Anamnese (Berufe) aktivieren ?"
        Me.cbEccsa.TextOnlyEditable = False
        Me.cbEccsa.ToolTipText = ""
        Me.cbEccsa.UseVisualStyleBackColor = True
        '
        'cbAnamnese2
        '
        Me.cbAnamnese2.AutoSize = True
        Me.cbAnamnese2.Code = Nothing
        Me.cbAnamnese2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAnamnese2.Editable = False
        Me.cbAnamnese2.Enabled = False
        Me.cbAnamnese2.FitToGrid = False
        Me.cbAnamnese2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbAnamnese2.FixLanguage = False
        Me.cbAnamnese2.Glass = False
        Me.cbAnamnese2.HelpKeyword = Nothing
        Me.cbAnamnese2.HelpNamespace = Nothing
        Me.cbAnamnese2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbAnamnese2.HelpString = Nothing
        Me.cbAnamnese2.Location = New System.Drawing.Point(15, 47)
        Me.cbAnamnese2.Mark = False
        Me.cbAnamnese2.Name = "cbAnamnese2"
        Me.cbAnamnese2.OldName = ""
        Me.cbAnamnese2.ReducedEditable = False
        Me.cbAnamnese2.ShowHelp = False
        Me.cbAnamnese2.Size = New System.Drawing.Size(184, 17)
        Me.cbAnamnese2.TabIndex = 2
        Me.cbAnamnese2.Text = "Erweiterte Anamnese aktivieren ?"
        Me.cbAnamnese2.TextOnlyEditable = False
        Me.cbAnamnese2.ToolTipText = ""
        Me.cbAnamnese2.UseVisualStyleBackColor = True
        '
        'frKeyboard
        '
        Me.frKeyboard.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frKeyboard.Controls.Add(Me.cbTab)
        Me.frKeyboard.Controls.Add(Me.cbHome)
        Me.frKeyboard.Controls.Add(Me.cbEnd)
        Me.frKeyboard.Controls.Add(Me.lbTab)
        Me.frKeyboard.Controls.Add(Me.lbHome)
        Me.frKeyboard.Controls.Add(Me.lbEnd)
        Me.frKeyboard.Cursor = System.Windows.Forms.Cursors.Default
        Me.frKeyboard.Editable = False
        Me.frKeyboard.FitToGrid = False
        Me.frKeyboard.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frKeyboard.FixLanguage = False
        Me.frKeyboard.Glass = False
        Me.frKeyboard.Location = New System.Drawing.Point(14, 6)
        Me.frKeyboard.Mark = False
        Me.frKeyboard.Name = "frKeyboard"
        Me.frKeyboard.ReducedEditable = False
        Me.frKeyboard.Root = False
        Me.frKeyboard.Size = New System.Drawing.Size(740, 93)
        Me.frKeyboard.TabIndex = 0
        Me.frKeyboard.TabStop = False
        Me.frKeyboard.Text = "Tastatur"
        Me.frKeyboard.TextOnlyEditable = False
        Me.frKeyboard.TranslateDeleteQuestion = ""
        '
        'cbTab
        '
        Me.cbTab.AutoSize = True
        Me.cbTab.Code = Nothing
        Me.cbTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTab.Editable = False
        Me.cbTab.FitToGrid = False
        Me.cbTab.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbTab.FixLanguage = False
        Me.cbTab.Glass = False
        Me.cbTab.HelpKeyword = Nothing
        Me.cbTab.HelpNamespace = Nothing
        Me.cbTab.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbTab.HelpString = Nothing
        Me.cbTab.Location = New System.Drawing.Point(15, 22)
        Me.cbTab.Mark = False
        Me.cbTab.Name = "cbTab"
        Me.cbTab.OldName = ""
        Me.cbTab.ReducedEditable = False
        Me.cbTab.ShowHelp = False
        Me.cbTab.Size = New System.Drawing.Size(47, 17)
        Me.cbTab.TabIndex = 0
        Me.cbTab.Text = "TAB"
        Me.cbTab.TextOnlyEditable = False
        Me.cbTab.ToolTipText = ""
        Me.cbTab.UseVisualStyleBackColor = True
        '
        'cbHome
        '
        Me.cbHome.AutoSize = True
        Me.cbHome.Code = Nothing
        Me.cbHome.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbHome.Editable = False
        Me.cbHome.FitToGrid = False
        Me.cbHome.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbHome.FixLanguage = False
        Me.cbHome.Glass = False
        Me.cbHome.HelpKeyword = Nothing
        Me.cbHome.HelpNamespace = Nothing
        Me.cbHome.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbHome.HelpString = Nothing
        Me.cbHome.Location = New System.Drawing.Point(15, 45)
        Me.cbHome.Mark = False
        Me.cbHome.Name = "cbHome"
        Me.cbHome.OldName = ""
        Me.cbHome.ReducedEditable = False
        Me.cbHome.ShowHelp = False
        Me.cbHome.Size = New System.Drawing.Size(91, 17)
        Me.cbHome.TabIndex = 2
        Me.cbHome.Text = "POS1/HOME"
        Me.cbHome.TextOnlyEditable = False
        Me.cbHome.ToolTipText = ""
        Me.cbHome.UseVisualStyleBackColor = True
        '
        'cbEnd
        '
        Me.cbEnd.AutoSize = True
        Me.cbEnd.Code = Nothing
        Me.cbEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEnd.Editable = False
        Me.cbEnd.FitToGrid = False
        Me.cbEnd.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbEnd.FixLanguage = False
        Me.cbEnd.Glass = False
        Me.cbEnd.HelpKeyword = Nothing
        Me.cbEnd.HelpNamespace = Nothing
        Me.cbEnd.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEnd.HelpString = Nothing
        Me.cbEnd.Location = New System.Drawing.Point(15, 68)
        Me.cbEnd.Mark = False
        Me.cbEnd.Name = "cbEnd"
        Me.cbEnd.OldName = ""
        Me.cbEnd.ReducedEditable = False
        Me.cbEnd.ShowHelp = False
        Me.cbEnd.Size = New System.Drawing.Size(56, 17)
        Me.cbEnd.TabIndex = 4
        Me.cbEnd.Text = "ENDE"
        Me.cbEnd.TextOnlyEditable = False
        Me.cbEnd.ToolTipText = ""
        Me.cbEnd.UseVisualStyleBackColor = True
        '
        'lbTab
        '
        Me.lbTab.AutoSize = True
        Me.lbTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTab.Editable = False
        Me.lbTab.FitToGrid = False
        Me.lbTab.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTab.FixLanguage = False
        Me.lbTab.Glass = False
        Me.lbTab.Heading = False
        Me.lbTab.HelpKeyword = Nothing
        Me.lbTab.HelpNamespace = Nothing
        Me.lbTab.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTab.HelpString = Nothing
        Me.lbTab.Location = New System.Drawing.Point(110, 23)
        Me.lbTab.Mark = False
        Me.lbTab.Name = "lbTab"
        Me.lbTab.ReducedEditable = False
        Me.lbTab.ShowHelp = False
        Me.lbTab.Size = New System.Drawing.Size(45, 13)
        Me.lbTab.TabIndex = 1
        Me.lbTab.Text = ": Return"
        Me.lbTab.TextOnlyEditable = False
        '
        'lbHome
        '
        Me.lbHome.AutoSize = True
        Me.lbHome.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbHome.Editable = False
        Me.lbHome.FitToGrid = False
        Me.lbHome.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHome.FixLanguage = False
        Me.lbHome.Glass = False
        Me.lbHome.Heading = False
        Me.lbHome.HelpKeyword = Nothing
        Me.lbHome.HelpNamespace = Nothing
        Me.lbHome.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHome.HelpString = Nothing
        Me.lbHome.Location = New System.Drawing.Point(110, 46)
        Me.lbHome.Mark = False
        Me.lbHome.Name = "lbHome"
        Me.lbHome.ReducedEditable = False
        Me.lbHome.ShowHelp = False
        Me.lbHome.Size = New System.Drawing.Size(127, 13)
        Me.lbHome.TabIndex = 3
        Me.lbHome.Text = ": Speichern und beenden"
        Me.lbHome.TextOnlyEditable = False
        '
        'lbEnd
        '
        Me.lbEnd.AutoSize = True
        Me.lbEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbEnd.Editable = False
        Me.lbEnd.FitToGrid = False
        Me.lbEnd.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbEnd.FixLanguage = False
        Me.lbEnd.Glass = False
        Me.lbEnd.Heading = False
        Me.lbEnd.HelpKeyword = Nothing
        Me.lbEnd.HelpNamespace = Nothing
        Me.lbEnd.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbEnd.HelpString = Nothing
        Me.lbEnd.Location = New System.Drawing.Point(110, 69)
        Me.lbEnd.Mark = False
        Me.lbEnd.Name = "lbEnd"
        Me.lbEnd.ReducedEditable = False
        Me.lbEnd.ShowHelp = False
        Me.lbEnd.Size = New System.Drawing.Size(65, 13)
        Me.lbEnd.TabIndex = 5
        Me.lbEnd.Text = ": Abbrechen"
        Me.lbEnd.TextOnlyEditable = False
        '
        'tpDataTransmission
        '
        Me.tpDataTransmission.Controls.Add(Me.frProxy)
        Me.tpDataTransmission.Controls.Add(Me.frIntranetUpdate)
        Me.tpDataTransmission.Controls.Add(Me.frTransfer)
        Me.tpDataTransmission.Controls.Add(Me.frSmtp)
        Me.tpDataTransmission.Location = New System.Drawing.Point(4, 22)
        Me.tpDataTransmission.Name = "tpDataTransmission"
        Me.tpDataTransmission.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDataTransmission.Size = New System.Drawing.Size(765, 521)
        Me.tpDataTransmission.TabIndex = 5
        Me.tpDataTransmission.Text = "Datenübertragung"
        Me.tpDataTransmission.UseVisualStyleBackColor = True
        '
        'frProxy
        '
        Me.frProxy.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frProxy.Controls.Add(Me.dfProxy)
        Me.frProxy.Controls.Add(Me.udProxyPort)
        Me.frProxy.Controls.Add(Me.lbProxyPort)
        Me.frProxy.Controls.Add(Me.lbProxy)
        Me.frProxy.Cursor = System.Windows.Forms.Cursors.Default
        Me.frProxy.Editable = False
        Me.frProxy.FitToGrid = False
        Me.frProxy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frProxy.FixLanguage = False
        Me.frProxy.Glass = False
        Me.frProxy.Location = New System.Drawing.Point(12, 368)
        Me.frProxy.Mark = False
        Me.frProxy.Name = "frProxy"
        Me.frProxy.ReducedEditable = False
        Me.frProxy.Root = False
        Me.frProxy.Size = New System.Drawing.Size(753, 70)
        Me.frProxy.TabIndex = 2
        Me.frProxy.TabStop = False
        Me.frProxy.Text = "Internetupdate"
        Me.frProxy.TextOnlyEditable = False
        Me.frProxy.TranslateDeleteQuestion = ""
        '
        'dfProxy
        '
        Me.dfProxy.AutoTime = False
        Me.dfProxy.BackColor = System.Drawing.SystemColors.Window
        Me.dfProxy.Code = Nothing
        Me.dfProxy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfProxy.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfProxy.Editable = False
        Me.dfProxy.ErrorProvider = True
        Me.dfProxy.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfProxy.FitToGrid = False
        Me.dfProxy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfProxy.FixLanguage = False
        Me.dfProxy.Format = ""
        Me.dfProxy.HelpKeyword = Nothing
        Me.dfProxy.HelpNamespace = Nothing
        Me.dfProxy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfProxy.HelpString = Nothing
        Me.dfProxy.Location = New System.Drawing.Point(203, 17)
        Me.dfProxy.Mark = False
        Me.dfProxy.Mask = ""
        Me.dfProxy.MaxValue = 0.0R
        Me.dfProxy.MinValue = 0.0R
        Me.dfProxy.Name = "dfProxy"
        Me.dfProxy.OldName = ""
        Me.dfProxy.PrimaryKey = False
        Me.dfProxy.PrimaryKeyIndex = 0
        Me.dfProxy.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfProxy.ReadOnlyField = False
        Me.dfProxy.ReducedEditable = False
        Me.dfProxy.ShowHelp = False
        Me.dfProxy.Size = New System.Drawing.Size(132, 20)
        Me.dfProxy.SubMask = ""
        Me.dfProxy.TabIndex = 19
        Me.dfProxy.TextOnlyEditable = False
        Me.dfProxy.ToolTipText = ""
        Me.dfProxy.Valence = 0
        Me.dfProxy.Value = ""
        '
        'udProxyPort
        '
        Me.udProxyPort.Location = New System.Drawing.Point(441, 17)
        Me.udProxyPort.Maximum = New Decimal(New Integer() {64000, 0, 0, 0})
        Me.udProxyPort.Name = "udProxyPort"
        Me.udProxyPort.Size = New System.Drawing.Size(132, 20)
        Me.udProxyPort.TabIndex = 12
        Me.udProxyPort.Value = New Decimal(New Integer() {80, 0, 0, 0})
        '
        'lbProxyPort
        '
        Me.lbProxyPort.AutoSize = True
        Me.lbProxyPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProxyPort.Editable = False
        Me.lbProxyPort.FitToGrid = False
        Me.lbProxyPort.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProxyPort.FixLanguage = False
        Me.lbProxyPort.Glass = False
        Me.lbProxyPort.Heading = False
        Me.lbProxyPort.HelpKeyword = Nothing
        Me.lbProxyPort.HelpNamespace = Nothing
        Me.lbProxyPort.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProxyPort.HelpString = Nothing
        Me.lbProxyPort.Location = New System.Drawing.Point(351, 20)
        Me.lbProxyPort.Mark = False
        Me.lbProxyPort.Name = "lbProxyPort"
        Me.lbProxyPort.ReducedEditable = False
        Me.lbProxyPort.ShowHelp = False
        Me.lbProxyPort.Size = New System.Drawing.Size(26, 13)
        Me.lbProxyPort.TabIndex = 11
        Me.lbProxyPort.Text = "Port"
        Me.lbProxyPort.TextOnlyEditable = False
        '
        'lbProxy
        '
        Me.lbProxy.AutoSize = True
        Me.lbProxy.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbProxy.Editable = False
        Me.lbProxy.FitToGrid = False
        Me.lbProxy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProxy.FixLanguage = False
        Me.lbProxy.Glass = False
        Me.lbProxy.Heading = False
        Me.lbProxy.HelpKeyword = Nothing
        Me.lbProxy.HelpNamespace = Nothing
        Me.lbProxy.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProxy.HelpString = Nothing
        Me.lbProxy.Location = New System.Drawing.Point(20, 19)
        Me.lbProxy.Mark = False
        Me.lbProxy.Name = "lbProxy"
        Me.lbProxy.ReducedEditable = False
        Me.lbProxy.ShowHelp = False
        Me.lbProxy.Size = New System.Drawing.Size(79, 13)
        Me.lbProxy.TabIndex = 0
        Me.lbProxy.Text = "Proxy-Name/IP"
        Me.lbProxy.TextOnlyEditable = False
        '
        'frIntranetUpdate
        '
        Me.frIntranetUpdate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frIntranetUpdate.Controls.Add(Me.pbIntranetUpdateDelete)
        Me.frIntranetUpdate.Controls.Add(Me.pbIntranetUpdate)
        Me.frIntranetUpdate.Controls.Add(Me.lbIntranetUpdate)
        Me.frIntranetUpdate.Controls.Add(Me.dfIntranetUpdate)
        Me.frIntranetUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.frIntranetUpdate.Editable = False
        Me.frIntranetUpdate.FitToGrid = False
        Me.frIntranetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frIntranetUpdate.FixLanguage = False
        Me.frIntranetUpdate.Glass = False
        Me.frIntranetUpdate.Location = New System.Drawing.Point(9, 444)
        Me.frIntranetUpdate.Mark = False
        Me.frIntranetUpdate.Name = "frIntranetUpdate"
        Me.frIntranetUpdate.ReducedEditable = False
        Me.frIntranetUpdate.Root = False
        Me.frIntranetUpdate.Size = New System.Drawing.Size(753, 71)
        Me.frIntranetUpdate.TabIndex = 4
        Me.frIntranetUpdate.TabStop = False
        Me.frIntranetUpdate.Text = "Intranet-Update"
        Me.frIntranetUpdate.TextOnlyEditable = False
        Me.frIntranetUpdate.TranslateDeleteQuestion = ""
        '
        'pbIntranetUpdateDelete
        '
        Me.pbIntranetUpdateDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbIntranetUpdateDelete.AutoEllipsis = True
        Me.pbIntranetUpdateDelete.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbIntranetUpdateDelete.Code = Nothing
        Me.pbIntranetUpdateDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbIntranetUpdateDelete.Editable = False
        Me.pbIntranetUpdateDelete.File = Nothing
        Me.pbIntranetUpdateDelete.FileFilter = Nothing
        Me.pbIntranetUpdateDelete.FitToGrid = False
        Me.pbIntranetUpdateDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbIntranetUpdateDelete.FixLanguage = False
        Me.pbIntranetUpdateDelete.HelpKeyword = Nothing
        Me.pbIntranetUpdateDelete.HelpNamespace = Nothing
        Me.pbIntranetUpdateDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbIntranetUpdateDelete.HelpString = Nothing
        Me.pbIntranetUpdateDelete.Image = CType(resources.GetObject("pbIntranetUpdateDelete.Image"), System.Drawing.Image)
        Me.pbIntranetUpdateDelete.Location = New System.Drawing.Point(521, 14)
        Me.pbIntranetUpdateDelete.Mark = False
        Me.pbIntranetUpdateDelete.Name = "pbIntranetUpdateDelete"
        Me.pbIntranetUpdateDelete.Picture = Controls1.PushButton.ePicture.Delete
        Me.pbIntranetUpdateDelete.ReducedEditable = False
        Me.pbIntranetUpdateDelete.Report = Nothing
        Me.pbIntranetUpdateDelete.ShowHelp = False
        Me.pbIntranetUpdateDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbIntranetUpdateDelete.TabIndex = 2
        Me.pbIntranetUpdateDelete.TextOnlyEditable = False
        Me.pbIntranetUpdateDelete.ToolTipText = "Pfad löschen"
        Me.pbIntranetUpdateDelete.TransparentColor = "#D4D0C8"
        Me.pbIntranetUpdateDelete.UserdefindPicture = Nothing
        Me.pbIntranetUpdateDelete.UseVisualStyleBackColor = True
        Me.pbIntranetUpdateDelete.Valence = 0
        '
        'pbIntranetUpdate
        '
        Me.pbIntranetUpdate.AutoEllipsis = True
        Me.pbIntranetUpdate.ButtonType = Controls1.PushButton.eButtonType.Standard
        Me.pbIntranetUpdate.Code = Nothing
        Me.pbIntranetUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbIntranetUpdate.Editable = False
        Me.pbIntranetUpdate.File = Nothing
        Me.pbIntranetUpdate.FileFilter = Nothing
        Me.pbIntranetUpdate.FitToGrid = False
        Me.pbIntranetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbIntranetUpdate.FixLanguage = False
        Me.pbIntranetUpdate.HelpKeyword = Nothing
        Me.pbIntranetUpdate.HelpNamespace = Nothing
        Me.pbIntranetUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbIntranetUpdate.HelpString = Nothing
        Me.pbIntranetUpdate.Image = CType(resources.GetObject("pbIntranetUpdate.Image"), System.Drawing.Image)
        Me.pbIntranetUpdate.Location = New System.Drawing.Point(549, 14)
        Me.pbIntranetUpdate.Mark = False
        Me.pbIntranetUpdate.Name = "pbIntranetUpdate"
        Me.pbIntranetUpdate.Picture = Controls1.PushButton.ePicture.FolderOpen
        Me.pbIntranetUpdate.ReducedEditable = False
        Me.pbIntranetUpdate.Report = Nothing
        Me.pbIntranetUpdate.ShowHelp = False
        Me.pbIntranetUpdate.Size = New System.Drawing.Size(24, 24)
        Me.pbIntranetUpdate.TabIndex = 3
        Me.pbIntranetUpdate.TextOnlyEditable = False
        Me.pbIntranetUpdate.ToolTipText = ""
        Me.pbIntranetUpdate.TransparentColor = "#D4D0C8"
        Me.pbIntranetUpdate.UserdefindPicture = Nothing
        Me.pbIntranetUpdate.UseVisualStyleBackColor = True
        Me.pbIntranetUpdate.Valence = 0
        '
        'lbIntranetUpdate
        '
        Me.lbIntranetUpdate.AutoSize = True
        Me.lbIntranetUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbIntranetUpdate.Editable = False
        Me.lbIntranetUpdate.FitToGrid = False
        Me.lbIntranetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIntranetUpdate.FixLanguage = False
        Me.lbIntranetUpdate.Glass = False
        Me.lbIntranetUpdate.Heading = False
        Me.lbIntranetUpdate.HelpKeyword = Nothing
        Me.lbIntranetUpdate.HelpNamespace = Nothing
        Me.lbIntranetUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIntranetUpdate.HelpString = Nothing
        Me.lbIntranetUpdate.Location = New System.Drawing.Point(20, 20)
        Me.lbIntranetUpdate.Mark = False
        Me.lbIntranetUpdate.Name = "lbIntranetUpdate"
        Me.lbIntranetUpdate.ReducedEditable = False
        Me.lbIntranetUpdate.ShowHelp = False
        Me.lbIntranetUpdate.Size = New System.Drawing.Size(119, 13)
        Me.lbIntranetUpdate.TabIndex = 0
        Me.lbIntranetUpdate.Text = "Globaler Update-Ordner"
        Me.lbIntranetUpdate.TextOnlyEditable = False
        '
        'dfIntranetUpdate
        '
        Me.dfIntranetUpdate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfIntranetUpdate.AutoTime = False
        Me.dfIntranetUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.dfIntranetUpdate.Code = Nothing
        Me.dfIntranetUpdate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfIntranetUpdate.DataFieldType = Controls1.DataField.eFieldType.Standard
        Me.dfIntranetUpdate.Editable = False
        Me.dfIntranetUpdate.ErrorProvider = True
        Me.dfIntranetUpdate.FieldType = Controls1.DataField.eFieldType2.Standard
        Me.dfIntranetUpdate.FitToGrid = False
        Me.dfIntranetUpdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfIntranetUpdate.FixLanguage = False
        Me.dfIntranetUpdate.Format = ""
        Me.dfIntranetUpdate.HelpKeyword = Nothing
        Me.dfIntranetUpdate.HelpNamespace = Nothing
        Me.dfIntranetUpdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfIntranetUpdate.HelpString = Nothing
        Me.dfIntranetUpdate.Location = New System.Drawing.Point(203, 17)
        Me.dfIntranetUpdate.Mark = False
        Me.dfIntranetUpdate.Mask = ""
        Me.dfIntranetUpdate.MaxValue = 0.0R
        Me.dfIntranetUpdate.MinValue = 0.0R
        Me.dfIntranetUpdate.Name = "dfIntranetUpdate"
        Me.dfIntranetUpdate.OldName = ""
        Me.dfIntranetUpdate.PrimaryKey = False
        Me.dfIntranetUpdate.PrimaryKeyIndex = 0
        Me.dfIntranetUpdate.ReadOnly = True
        Me.dfIntranetUpdate.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfIntranetUpdate.ReadOnlyField = True
        Me.dfIntranetUpdate.ReducedEditable = False
        Me.dfIntranetUpdate.ShowHelp = False
        Me.dfIntranetUpdate.Size = New System.Drawing.Size(309, 20)
        Me.dfIntranetUpdate.SubMask = ""
        Me.dfIntranetUpdate.TabIndex = 1
        Me.dfIntranetUpdate.TextOnlyEditable = False
        Me.dfIntranetUpdate.ToolTipText = ""
        Me.dfIntranetUpdate.Valence = 0
        Me.dfIntranetUpdate.Value = ""
        '
        'frTransfer
        '
        Me.frTransfer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frTransfer.Controls.Add(Me.cbDataExportVersion2)
        Me.frTransfer.Controls.Add(Me.lbTransferNext)
        Me.frTransfer.Controls.Add(Me.nudTransferNext)
        Me.frTransfer.Controls.Add(Me.coSubject)
        Me.frTransfer.Controls.Add(Me.pbTransferDelete)
        Me.frTransfer.Controls.Add(Me.lbTransfer)
        Me.frTransfer.Controls.Add(Me.pbTransfer)
        Me.frTransfer.Controls.Add(Me.dfTransfer)
        Me.frTransfer.Controls.Add(Me.lbSubject)
        Me.frTransfer.Controls.Add(Me.rbOther)
        Me.frTransfer.Controls.Add(Me.rbSmtp)
        Me.frTransfer.Cursor = System.Windows.Forms.Cursors.Default
        Me.frTransfer.Editable = False
        Me.frTransfer.FitToGrid = False
        Me.frTransfer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frTransfer.FixLanguage = False
        Me.frTransfer.Glass = False
        Me.frTransfer.Location = New System.Drawing.Point(9, 6)
        Me.frTransfer.Mark = False
        Me.frTransfer.Name = "frTransfer"
        Me.frTransfer.ReducedEditable = False
        Me.frTransfer.Root = False
        Me.frTransfer.Size = New System.Drawing.Size(753, 125)
        Me.frTransfer.TabIndex = 0
        Me.frTransfer.TabStop = False
        Me.frTransfer.Text = "Datenübertragung"
        Me.frTransfer.TextOnlyEditable = False
        Me.frTransfer.TranslateDeleteQuestion = ""
        '
        'cbDataExportVersion2
        '
        Me.cbDataExportVersion2.AutoSize = True
        Me.cbDataExportVersion2.Code = Nothing
        Me.cbDataExportVersion2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDataExportVersion2.Editable = False
        Me.cbDataExportVersion2.FitToGrid = False
        Me.cbDataExportVersion2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDataExportVersion2.FixLanguage = False
        Me.cbDataExportVersion2.Glass = False
        Me.cbDataExportVersion2.HelpKeyword = Nothing
        Me.cbDataExportVersion2.HelpNamespace = Nothing
        Me.cbDataExportVersion2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDataExportVersion2.HelpString = Nothing
        Me.cbDataExportVersion2.Location = New System.Drawing.Point(391, 19)
        Me.cbDataExportVersion2.Mark = False
        Me.cbDataExportVersion2.Name = "cbDataExportVersion2"
        Me.cbDataExportVersion2.OldName = ""
        Me.cbDataExportVersion2.ReducedEditable = False
        Me.cbDataExportVersion2.ShowHelp = False
        Me.cbDataExportVersion2.Size = New System.Drawing.Size(176, 17)
        Me.cbDataExportVersion2.TabIndex = 11
        Me.cbDataExportVersion2.Text = "Veraltete Datenverschlüsselung"
        Me.cbDataExportVersion2.TextOnlyEditable = False
        Me.cbDataExportVersion2.ToolTipText = "Mailservern blockieren ggf. verschlüsseltes Archiv"
        Me.cbDataExportVersion2.UseVisualStyleBackColor = True
        '
        'lbTransferNext
        '
        Me.lbTransferNext.AutoSize = True
        Me.lbTransferNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbTransferNext.Editable = False
        Me.lbTransferNext.FitToGrid = False
        Me.lbTransferNext.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTransferNext.FixLanguage = False
        Me.lbTransferNext.Glass = False
        Me.lbTransferNext.Heading = False
        Me.lbTransferNext.HelpKeyword = Nothing
        Me.lbTransferNext.HelpNamespace = Nothing
        Me.lbTransferNext.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTransferNext.HelpString = Nothing
        Me.lbTransferNext.Location = New System.Drawing.Point(200, 102)
        Me.lbTransferNext.Mark = False
        Me.lbTransferNext.Name = "lbTransferNext"
        Me.lbTransferNext.ReducedEditable = False
        Me.lbTransferNext.ShowHelp = False
        Me.lbTransferNext.Size = New System.Drawing.Size(473, 13)
        Me.lbTransferNext.TabIndex = 10
        Me.lbTransferNext.Text = "Anzahl der Tage die zwischen einer Datenübertragung liegen müssen (IVDK Empfehlun" & _
            "g: 14 Tage)"
        Me.lbTransferNext.TextOnlyEditable = False
        '
        'nudTransferNext
        '
        Me.nudTransferNext.Code = Nothing
        Me.nudTransferNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.nudTransferNext.Editable = False
        Me.nudTransferNext.FitToGrid = False
        Me.nudTransferNext.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nudTransferNext.FixLanguage = False
        Me.nudTransferNext.HelpKeyword = Nothing
        Me.nudTransferNext.HelpNamespace = Nothing
        Me.nudTransferNext.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nudTransferNext.HelpString = Nothing
        Me.nudTransferNext.LanguageBox = False
        Me.nudTransferNext.Location = New System.Drawing.Point(25, 98)
        Me.nudTransferNext.Mark = False
        Me.nudTransferNext.Maximum = New Decimal(New Integer() {250, 0, 0, 0})
        Me.nudTransferNext.Name = "nudTransferNext"
        Me.nudTransferNext.OldName = ""
        Me.nudTransferNext.ReducedEditable = False
        Me.nudTransferNext.SelectedText = ""
        Me.nudTransferNext.SelectionLength = 0
        Me.nudTransferNext.SelectionStart = 0
        Me.nudTransferNext.ShowHelp = False
        Me.nudTransferNext.Size = New System.Drawing.Size(65, 20)
        Me.nudTransferNext.TabIndex = 9
        Me.nudTransferNext.TextOnlyEditable = False
        Me.nudTransferNext.ToolTipText = ""
        Me.nudTransferNext.Value = New Decimal(New Integer() {14, 0, 0, 0})
        '
        'coSubject
        '
        Me.coSubject.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.coSubject.AutoCompleteInList = True
        Me.coSubject.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.coSubject.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.coSubject.BackColor = System.Drawing.SystemColors.Window
        Me.coSubject.Code = Nothing
        Me.coSubject.DropDownListAlternativeDrawMode = False
        Me.coSubject.Editable = False
        Me.coSubject.FitToGrid = False
        Me.coSubject.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coSubject.FixLanguage = False
        Me.coSubject.FormattingEnabled = True
        Me.coSubject.HelpKeyword = Nothing

    End Sub

End Class
