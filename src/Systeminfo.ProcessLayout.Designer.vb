Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart15()
        Me.coThreads.Mark = False
        Me.coThreads.Name = "coThreads"
        Me.coThreads.NoTextSearchPatch = False
        Me.coThreads.OldName = ""
        Me.coThreads.PrimaryKey = False
        Me.coThreads.PrimaryKeyIndex = 0
        Me.coThreads.PrimayKeyList = False
        Me.coThreads.PrimayKeyListEmptyEntry = False
        Me.coThreads.ReadOnly = False
        Me.coThreads.ReducedEditable = False
        Me.coThreads.ShowHelp = False
        Me.coThreads.Size = New System.Drawing.Size(254, 23)
        Me.coThreads.SqlStatement = Nothing
        Me.coThreads.TabIndex = 22
        Me.coThreads.TextOnlyEditable = False
        Me.coThreads.ToolTipText = ""
        '
        'coModules
        '
        Me.coModules.AutoCompleteInList = False
        Me.coModules.BackColor = System.Drawing.SystemColors.Window
        Me.coModules.Code = Nothing
        Me.coModules.DropDownListAlternativeDrawMode = False
        Me.coModules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coModules.Editable = False
        Me.coModules.FitToGrid = False
        Me.coModules.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coModules.FixLanguage = False
        Me.coModules.HelpKeyword = Nothing
        Me.coModules.HelpNamespace = Nothing
        Me.coModules.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coModules.HelpString = Nothing
        Me.coModules.LanguageBox = False
        Me.coModules.Location = New System.Drawing.Point(10, 291)
        Me.coModules.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coModules.Mark = False
        Me.coModules.Name = "coModules"
        Me.coModules.NoTextSearchPatch = False
        Me.coModules.OldName = ""
        Me.coModules.PrimaryKey = False
        Me.coModules.PrimaryKeyIndex = 0
        Me.coModules.PrimayKeyList = False
        Me.coModules.PrimayKeyListEmptyEntry = False
        Me.coModules.ReadOnly = False
        Me.coModules.ReducedEditable = False
        Me.coModules.ShowHelp = False
        Me.coModules.Size = New System.Drawing.Size(254, 23)
        Me.coModules.SqlStatement = Nothing
        Me.coModules.TabIndex = 18
        Me.coModules.TextOnlyEditable = False
        Me.coModules.ToolTipText = ""
        '
        'dfUserProcessorTime
        '
        Me.dfUserProcessorTime.AutoTime = False
        Me.dfUserProcessorTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfUserProcessorTime.Code = Nothing
        Me.dfUserProcessorTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfUserProcessorTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfUserProcessorTime.Editable = False
        Me.dfUserProcessorTime.ErrorProvider = True
        Me.dfUserProcessorTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfUserProcessorTime.FitToGrid = False
        Me.dfUserProcessorTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfUserProcessorTime.FixLanguage = False
        Me.dfUserProcessorTime.Format = ""
        Me.dfUserProcessorTime.HelpKeyword = Nothing
        Me.dfUserProcessorTime.HelpNamespace = Nothing
        Me.dfUserProcessorTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfUserProcessorTime.HelpString = Nothing
        Me.dfUserProcessorTime.Location = New System.Drawing.Point(159, 172)
        Me.dfUserProcessorTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfUserProcessorTime.Mark = False
        Me.dfUserProcessorTime.Mask = ""
        Me.dfUserProcessorTime.MaxValue = 0.0R
        Me.dfUserProcessorTime.MinValue = 0.0R
        Me.dfUserProcessorTime.Name = "dfUserProcessorTime"
        Me.dfUserProcessorTime.OldName = ""
        Me.dfUserProcessorTime.PrimaryKey = False
        Me.dfUserProcessorTime.PrimaryKeyIndex = 0
        Me.dfUserProcessorTime.ReadOnly = True
        Me.dfUserProcessorTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfUserProcessorTime.ReadOnlyField = True
        Me.dfUserProcessorTime.ReducedEditable = False
        Me.dfUserProcessorTime.ShowHelp = False
        Me.dfUserProcessorTime.Size = New System.Drawing.Size(140, 23)
        Me.dfUserProcessorTime.SubMask = ""
        Me.dfUserProcessorTime.TabIndex = 11
        Me.dfUserProcessorTime.TabStop = False
        Me.dfUserProcessorTime.TextOnlyEditable = False
        Me.dfUserProcessorTime.ToolTipText = ""
        Me.dfUserProcessorTime.Valence = 0
        Me.dfUserProcessorTime.Value = ""
        '
        'lbUserProcessorTime
        '
        Me.lbUserProcessorTime.Editable = False
        Me.lbUserProcessorTime.FitToGrid = False
        Me.lbUserProcessorTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbUserProcessorTime.FixLanguage = False
        Me.lbUserProcessorTime.Glass = False
        Me.lbUserProcessorTime.Heading = False
        Me.lbUserProcessorTime.HelpKeyword = Nothing
        Me.lbUserProcessorTime.HelpNamespace = Nothing
        Me.lbUserProcessorTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbUserProcessorTime.HelpString = Nothing
        Me.lbUserProcessorTime.Location = New System.Drawing.Point(7, 174)
        Me.lbUserProcessorTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbUserProcessorTime.Mark = False
        Me.lbUserProcessorTime.Name = "lbUserProcessorTime"
        Me.lbUserProcessorTime.ReducedEditable = False
        Me.lbUserProcessorTime.ShowHelp = False
        Me.lbUserProcessorTime.Size = New System.Drawing.Size(141, 18)
        Me.lbUserProcessorTime.TabIndex = 10
        Me.lbUserProcessorTime.Text = "Benutzerprozessorzeit "
        Me.lbUserProcessorTime.TextOnlyEditable = False
        '
        'cbPriorityBoostEnabled
        '
        Me.cbPriorityBoostEnabled.AutoCheck = False
        Me.cbPriorityBoostEnabled.AutoSize = True
        Me.cbPriorityBoostEnabled.Code = Nothing
        Me.cbPriorityBoostEnabled.Editable = False
        Me.cbPriorityBoostEnabled.FitToGrid = False
        Me.cbPriorityBoostEnabled.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPriorityBoostEnabled.FixLanguage = False
        Me.cbPriorityBoostEnabled.Glass = False
        Me.cbPriorityBoostEnabled.HelpKeyword = Nothing
        Me.cbPriorityBoostEnabled.HelpNamespace = Nothing
        Me.cbPriorityBoostEnabled.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPriorityBoostEnabled.HelpString = Nothing
        Me.cbPriorityBoostEnabled.Location = New System.Drawing.Point(159, 234)
        Me.cbPriorityBoostEnabled.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbPriorityBoostEnabled.Mark = False
        Me.cbPriorityBoostEnabled.Name = "cbPriorityBoostEnabled"
        Me.cbPriorityBoostEnabled.OldName = ""
        Me.cbPriorityBoostEnabled.ReducedEditable = False
        Me.cbPriorityBoostEnabled.ShowHelp = False
        Me.cbPriorityBoostEnabled.Size = New System.Drawing.Size(15, 14)
        Me.cbPriorityBoostEnabled.TabIndex = 15
        Me.cbPriorityBoostEnabled.TextOnlyEditable = False
        Me.cbPriorityBoostEnabled.ToolTipText = ""
        Me.cbPriorityBoostEnabled.UseVisualStyleBackColor = True
        '
        'lbPriorityBoostEnabled
        '
        Me.lbPriorityBoostEnabled.Editable = False
        Me.lbPriorityBoostEnabled.FitToGrid = False
        Me.lbPriorityBoostEnabled.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPriorityBoostEnabled.FixLanguage = False
        Me.lbPriorityBoostEnabled.Glass = False
        Me.lbPriorityBoostEnabled.Heading = False
        Me.lbPriorityBoostEnabled.HelpKeyword = Nothing
        Me.lbPriorityBoostEnabled.HelpNamespace = Nothing
        Me.lbPriorityBoostEnabled.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPriorityBoostEnabled.HelpString = Nothing
        Me.lbPriorityBoostEnabled.Location = New System.Drawing.Point(7, 232)
        Me.lbPriorityBoostEnabled.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPriorityBoostEnabled.Mark = False
        Me.lbPriorityBoostEnabled.Name = "lbPriorityBoostEnabled"
        Me.lbPriorityBoostEnabled.ReducedEditable = False
        Me.lbPriorityBoostEnabled.ShowHelp = False
        Me.lbPriorityBoostEnabled.Size = New System.Drawing.Size(141, 18)
        Me.lbPriorityBoostEnabled.TabIndex = 14
        Me.lbPriorityBoostEnabled.Text = "Prioritäts-Boost"
        Me.lbPriorityBoostEnabled.TextOnlyEditable = False
        '
        'dfPriorityClass
        '
        Me.dfPriorityClass.AutoTime = False
        Me.dfPriorityClass.BackColor = System.Drawing.SystemColors.Control
        Me.dfPriorityClass.Code = Nothing
        Me.dfPriorityClass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPriorityClass.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfPriorityClass.Editable = False
        Me.dfPriorityClass.ErrorProvider = True
        Me.dfPriorityClass.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfPriorityClass.FitToGrid = False
        Me.dfPriorityClass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPriorityClass.FixLanguage = False
        Me.dfPriorityClass.Format = ""
        Me.dfPriorityClass.HelpKeyword = Nothing
        Me.dfPriorityClass.HelpNamespace = Nothing
        Me.dfPriorityClass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPriorityClass.HelpString = Nothing
        Me.dfPriorityClass.Location = New System.Drawing.Point(159, 201)
        Me.dfPriorityClass.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPriorityClass.Mark = False
        Me.dfPriorityClass.Mask = ""
        Me.dfPriorityClass.MaxValue = 0.0R
        Me.dfPriorityClass.MinValue = 0.0R
        Me.dfPriorityClass.Name = "dfPriorityClass"
        Me.dfPriorityClass.OldName = ""
        Me.dfPriorityClass.PrimaryKey = False
        Me.dfPriorityClass.PrimaryKeyIndex = 0
        Me.dfPriorityClass.ReadOnly = True
        Me.dfPriorityClass.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPriorityClass.ReadOnlyField = True
        Me.dfPriorityClass.ReducedEditable = False
        Me.dfPriorityClass.ShowHelp = False
        Me.dfPriorityClass.Size = New System.Drawing.Size(140, 23)
        Me.dfPriorityClass.SubMask = ""
        Me.dfPriorityClass.TabIndex = 13
        Me.dfPriorityClass.TabStop = False
        Me.dfPriorityClass.TextOnlyEditable = False
        Me.dfPriorityClass.ToolTipText = ""
        Me.dfPriorityClass.Valence = 0
        Me.dfPriorityClass.Value = ""
        '
        'lbPriorityClass
        '
        Me.lbPriorityClass.Editable = False
        Me.lbPriorityClass.FitToGrid = False
        Me.lbPriorityClass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPriorityClass.FixLanguage = False
        Me.lbPriorityClass.Glass = False
        Me.lbPriorityClass.Heading = False
        Me.lbPriorityClass.HelpKeyword = Nothing
        Me.lbPriorityClass.HelpNamespace = Nothing
        Me.lbPriorityClass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPriorityClass.HelpString = Nothing
        Me.lbPriorityClass.Location = New System.Drawing.Point(7, 203)
        Me.lbPriorityClass.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPriorityClass.Mark = False
        Me.lbPriorityClass.Name = "lbPriorityClass"
        Me.lbPriorityClass.ReducedEditable = False
        Me.lbPriorityClass.ShowHelp = False
        Me.lbPriorityClass.Size = New System.Drawing.Size(141, 18)
        Me.lbPriorityClass.TabIndex = 12
        Me.lbPriorityClass.Text = "Prioritätskategorie"
        Me.lbPriorityClass.TextOnlyEditable = False
        '
        'dfSessionId
        '
        Me.dfSessionId.AutoTime = False
        Me.dfSessionId.BackColor = System.Drawing.SystemColors.Control
        Me.dfSessionId.Code = Nothing
        Me.dfSessionId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSessionId.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfSessionId.Editable = False
        Me.dfSessionId.ErrorProvider = True
        Me.dfSessionId.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfSessionId.FitToGrid = False
        Me.dfSessionId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSessionId.FixLanguage = False
        Me.dfSessionId.Format = ""
        Me.dfSessionId.HelpKeyword = Nothing
        Me.dfSessionId.HelpNamespace = Nothing
        Me.dfSessionId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSessionId.HelpString = Nothing
        Me.dfSessionId.Location = New System.Drawing.Point(159, 85)
        Me.dfSessionId.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfSessionId.Mark = False
        Me.dfSessionId.Mask = ""
        Me.dfSessionId.MaxValue = 0.0R
        Me.dfSessionId.MinValue = 0.0R
        Me.dfSessionId.Name = "dfSessionId"
        Me.dfSessionId.OldName = ""
        Me.dfSessionId.PrimaryKey = False
        Me.dfSessionId.PrimaryKeyIndex = 0
        Me.dfSessionId.ReadOnly = True
        Me.dfSessionId.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSessionId.ReadOnlyField = True
        Me.dfSessionId.ReducedEditable = False
        Me.dfSessionId.ShowHelp = False
        Me.dfSessionId.Size = New System.Drawing.Size(140, 23)
        Me.dfSessionId.SubMask = ""
        Me.dfSessionId.TabIndex = 5
        Me.dfSessionId.TabStop = False
        Me.dfSessionId.TextOnlyEditable = False
        Me.dfSessionId.ToolTipText = ""
        Me.dfSessionId.Valence = 0
        Me.dfSessionId.Value = ""
        '
        'lbSessionId
        '
        Me.lbSessionId.Editable = False
        Me.lbSessionId.FitToGrid = False
        Me.lbSessionId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSessionId.FixLanguage = False
        Me.lbSessionId.Glass = False
        Me.lbSessionId.Heading = False
        Me.lbSessionId.HelpKeyword = Nothing
        Me.lbSessionId.HelpNamespace = Nothing
        Me.lbSessionId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSessionId.HelpString = Nothing
        Me.lbSessionId.Location = New System.Drawing.Point(7, 87)
        Me.lbSessionId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSessionId.Mark = False
        Me.lbSessionId.Name = "lbSessionId"
        Me.lbSessionId.ReducedEditable = False
        Me.lbSessionId.ShowHelp = False
        Me.lbSessionId.Size = New System.Drawing.Size(141, 18)
        Me.lbSessionId.TabIndex = 4
        Me.lbSessionId.Text = "Sitzungs-ID"
        Me.lbSessionId.TextOnlyEditable = False
        '
        'lbId
        '
        Me.lbId.Editable = False
        Me.lbId.FitToGrid = False
        Me.lbId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbId.FixLanguage = False
        Me.lbId.Glass = False
        Me.lbId.Heading = False
        Me.lbId.HelpKeyword = Nothing
        Me.lbId.HelpNamespace = Nothing
        Me.lbId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbId.HelpString = Nothing
        Me.lbId.Location = New System.Drawing.Point(7, 58)
        Me.lbId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbId.Mark = False
        Me.lbId.Name = "lbId"
        Me.lbId.ReducedEditable = False
        Me.lbId.ShowHelp = False
        Me.lbId.Size = New System.Drawing.Size(141, 18)
        Me.lbId.TabIndex = 2
        Me.lbId.Text = "ID"
        Me.lbId.TextOnlyEditable = False
        '
        'dfId
        '
        Me.dfId.AutoTime = False
        Me.dfId.BackColor = System.Drawing.SystemColors.Control
        Me.dfId.Code = Nothing
        Me.dfId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfId.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfId.Editable = False
        Me.dfId.ErrorProvider = True
        Me.dfId.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfId.FitToGrid = False
        Me.dfId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfId.FixLanguage = False
        Me.dfId.Format = ""
        Me.dfId.HelpKeyword = Nothing
        Me.dfId.HelpNamespace = Nothing
        Me.dfId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfId.HelpString = Nothing
        Me.dfId.Location = New System.Drawing.Point(159, 56)
        Me.dfId.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfId.Mark = False
        Me.dfId.Mask = ""
        Me.dfId.MaxValue = 0.0R
        Me.dfId.MinValue = 0.0R
        Me.dfId.Name = "dfId"
        Me.dfId.OldName = ""
        Me.dfId.PrimaryKey = False
        Me.dfId.PrimaryKeyIndex = 0
        Me.dfId.ReadOnly = True
        Me.dfId.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfId.ReadOnlyField = True
        Me.dfId.ReducedEditable = False
        Me.dfId.ShowHelp = False
        Me.dfId.Size = New System.Drawing.Size(140, 23)
        Me.dfId.SubMask = ""
        Me.dfId.TabIndex = 3
        Me.dfId.TabStop = False
        Me.dfId.TextOnlyEditable = False
        Me.dfId.ToolTipText = ""
        Me.dfId.Valence = 0
        Me.dfId.Value = ""
        '
        'dfHandleCount
        '
        Me.dfHandleCount.AutoTime = False
        Me.dfHandleCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfHandleCount.Code = Nothing
        Me.dfHandleCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfHandleCount.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfHandleCount.Editable = False
        Me.dfHandleCount.ErrorProvider = True
        Me.dfHandleCount.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfHandleCount.FitToGrid = False
        Me.dfHandleCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfHandleCount.FixLanguage = False
        Me.dfHandleCount.Format = ""
        Me.dfHandleCount.HelpKeyword = Nothing
        Me.dfHandleCount.HelpNamespace = Nothing
        Me.dfHandleCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfHandleCount.HelpString = Nothing
        Me.dfHandleCount.Location = New System.Drawing.Point(159, 384)
        Me.dfHandleCount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfHandleCount.Mark = False
        Me.dfHandleCount.Mask = ""
        Me.dfHandleCount.MaxValue = 0.0R
        Me.dfHandleCount.MinValue = 0.0R
        Me.dfHandleCount.Name = "dfHandleCount"
        Me.dfHandleCount.OldName = ""
        Me.dfHandleCount.PrimaryKey = False
        Me.dfHandleCount.PrimaryKeyIndex = 0
        Me.dfHandleCount.ReadOnly = True
        Me.dfHandleCount.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfHandleCount.ReadOnlyField = True
        Me.dfHandleCount.ReducedEditable = False
        Me.dfHandleCount.ShowHelp = False
        Me.dfHandleCount.Size = New System.Drawing.Size(140, 23)
        Me.dfHandleCount.SubMask = ""
        Me.dfHandleCount.TabIndex = 25
        Me.dfHandleCount.TabStop = False
        Me.dfHandleCount.TextOnlyEditable = False
        Me.dfHandleCount.ToolTipText = ""
        Me.dfHandleCount.Valence = 0
        Me.dfHandleCount.Value = ""
        '
        'lbHandleCount
        '
        Me.lbHandleCount.Editable = False
        Me.lbHandleCount.FitToGrid = False
        Me.lbHandleCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHandleCount.FixLanguage = False
        Me.lbHandleCount.Glass = False
        Me.lbHandleCount.Heading = False
        Me.lbHandleCount.HelpKeyword = Nothing
        Me.lbHandleCount.HelpNamespace = Nothing
        Me.lbHandleCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHandleCount.HelpString = Nothing
        Me.lbHandleCount.Location = New System.Drawing.Point(7, 388)
        Me.lbHandleCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbHandleCount.Mark = False
        Me.lbHandleCount.Name = "lbHandleCount"
        Me.lbHandleCount.ReducedEditable = False
        Me.lbHandleCount.ShowHelp = False
        Me.lbHandleCount.Size = New System.Drawing.Size(141, 18)
        Me.lbHandleCount.TabIndex = 24
        Me.lbHandleCount.Text = "Handles"
        Me.lbHandleCount.TextOnlyEditable = False
        '
        'dfThreads
        '
        Me.dfThreads.AutoTime = False
        Me.dfThreads.BackColor = System.Drawing.SystemColors.Control
        Me.dfThreads.Code = Nothing
        Me.dfThreads.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfThreads.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfThreads.Editable = False
        Me.dfThreads.ErrorProvider = True
        Me.dfThreads.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfThreads.FitToGrid = False
        Me.dfThreads.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfThreads.FixLanguage = False
        Me.dfThreads.Format = ""
        Me.dfThreads.HelpKeyword = Nothing
        Me.dfThreads.HelpNamespace = Nothing
        Me.dfThreads.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfThreads.HelpString = Nothing
        Me.dfThreads.Location = New System.Drawing.Point(159, 323)
        Me.dfThreads.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfThreads.Mark = False
        Me.dfThreads.Mask = ""
        Me.dfThreads.MaxValue = 0.0R
        Me.dfThreads.MinValue = 0.0R
        Me.dfThreads.Name = "dfThreads"
        Me.dfThreads.OldName = ""
        Me.dfThreads.PrimaryKey = False
        Me.dfThreads.PrimaryKeyIndex = 0
        Me.dfThreads.ReadOnly = True
        Me.dfThreads.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfThreads.ReadOnlyField = True
        Me.dfThreads.ReducedEditable = False
        Me.dfThreads.ShowHelp = False
        Me.dfThreads.Size = New System.Drawing.Size(140, 23)
        Me.dfThreads.SubMask = ""
        Me.dfThreads.TabIndex = 21
        Me.dfThreads.TabStop = False
        Me.dfThreads.TextOnlyEditable = False
        Me.dfThreads.ToolTipText = ""
        Me.dfThreads.Valence = 0
        Me.dfThreads.Value = ""
        '
        'dfTotalProcessorTime
        '
        Me.dfTotalProcessorTime.AutoTime = False
        Me.dfTotalProcessorTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfTotalProcessorTime.Code = Nothing
        Me.dfTotalProcessorTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfTotalProcessorTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfTotalProcessorTime.Editable = False
        Me.dfTotalProcessorTime.ErrorProvider = True
        Me.dfTotalProcessorTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfTotalProcessorTime.FitToGrid = False
        Me.dfTotalProcessorTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfTotalProcessorTime.FixLanguage = False
        Me.dfTotalProcessorTime.Format = ""
        Me.dfTotalProcessorTime.HelpKeyword = Nothing
        Me.dfTotalProcessorTime.HelpNamespace = Nothing
        Me.dfTotalProcessorTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfTotalProcessorTime.HelpString = Nothing
        Me.dfTotalProcessorTime.Location = New System.Drawing.Point(159, 143)
        Me.dfTotalProcessorTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfTotalProcessorTime.Mark = False
        Me.dfTotalProcessorTime.Mask = ""
        Me.dfTotalProcessorTime.MaxValue = 0.0R
        Me.dfTotalProcessorTime.MinValue = 0.0R
        Me.dfTotalProcessorTime.Name = "dfTotalProcessorTime"
        Me.dfTotalProcessorTime.OldName = ""
        Me.dfTotalProcessorTime.PrimaryKey = False
        Me.dfTotalProcessorTime.PrimaryKeyIndex = 0
        Me.dfTotalProcessorTime.ReadOnly = True
        Me.dfTotalProcessorTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfTotalProcessorTime.ReadOnlyField = True
        Me.dfTotalProcessorTime.ReducedEditable = False
        Me.dfTotalProcessorTime.ShowHelp = False
        Me.dfTotalProcessorTime.Size = New System.Drawing.Size(140, 23)
        Me.dfTotalProcessorTime.SubMask = ""
        Me.dfTotalProcessorTime.TabIndex = 9
        Me.dfTotalProcessorTime.TabStop = False
        Me.dfTotalProcessorTime.TextOnlyEditable = False
        Me.dfTotalProcessorTime.ToolTipText = ""
        Me.dfTotalProcessorTime.Valence = 0
        Me.dfTotalProcessorTime.Value = ""
        '
        'lbThreads
        '
        Me.lbThreads.Editable = False
        Me.lbThreads.FitToGrid = False
        Me.lbThreads.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbThreads.FixLanguage = False
        Me.lbThreads.Glass = False
        Me.lbThreads.Heading = False
        Me.lbThreads.HelpKeyword = Nothing
        Me.lbThreads.HelpNamespace = Nothing
        Me.lbThreads.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbThreads.HelpString = Nothing
        Me.lbThreads.Location = New System.Drawing.Point(7, 327)
        Me.lbThreads.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbThreads.Mark = False
        Me.lbThreads.Name = "lbThreads"
        Me.lbThreads.ReducedEditable = False
        Me.lbThreads.ShowHelp = False
        Me.lbThreads.Size = New System.Drawing.Size(141, 18)
        Me.lbThreads.TabIndex = 20
        Me.lbThreads.Text = "Threads"
        Me.lbThreads.TextOnlyEditable = False
        '
        'lbTotalProcessorTime
        '
        Me.lbTotalProcessorTime.Editable = False
        Me.lbTotalProcessorTime.FitToGrid = False
        Me.lbTotalProcessorTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbTotalProcessorTime.FixLanguage = False
        Me.lbTotalProcessorTime.Glass = False
        Me.lbTotalProcessorTime.Heading = False
        Me.lbTotalProcessorTime.HelpKeyword = Nothing
        Me.lbTotalProcessorTime.HelpNamespace = Nothing
        Me.lbTotalProcessorTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbTotalProcessorTime.HelpString = Nothing
        Me.lbTotalProcessorTime.Location = New System.Drawing.Point(7, 145)
        Me.lbTotalProcessorTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbTotalProcessorTime.Mark = False
        Me.lbTotalProcessorTime.Name = "lbTotalProcessorTime"
        Me.lbTotalProcessorTime.ReducedEditable = False
        Me.lbTotalProcessorTime.ShowHelp = False
        Me.lbTotalProcessorTime.Size = New System.Drawing.Size(141, 18)
        Me.lbTotalProcessorTime.TabIndex = 8
        Me.lbTotalProcessorTime.Text = "Prozessorzeit "
        Me.lbTotalProcessorTime.TextOnlyEditable = False
        '
        'dfProcessName
        '
        Me.dfProcessName.AutoTime = False
        Me.dfProcessName.BackColor = System.Drawing.SystemColors.Control
        Me.dfProcessName.Code = Nothing
        Me.dfProcessName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfProcessName.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfProcessName.Editable = False
        Me.dfProcessName.ErrorProvider = True
        Me.dfProcessName.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfProcessName.FitToGrid = False
        Me.dfProcessName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfProcessName.FixLanguage = False
        Me.dfProcessName.Format = ""
        Me.dfProcessName.HelpKeyword = Nothing
        Me.dfProcessName.HelpNamespace = Nothing
        Me.dfProcessName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfProcessName.HelpString = Nothing
        Me.dfProcessName.Location = New System.Drawing.Point(159, 27)
        Me.dfProcessName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfProcessName.Mark = False
        Me.dfProcessName.Mask = ""
        Me.dfProcessName.MaxValue = 0.0R
        Me.dfProcessName.MinValue = 0.0R
        Me.dfProcessName.Name = "dfProcessName"
        Me.dfProcessName.OldName = ""
        Me.dfProcessName.PrimaryKey = False
        Me.dfProcessName.PrimaryKeyIndex = 0
        Me.dfProcessName.ReadOnly = True
        Me.dfProcessName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfProcessName.ReadOnlyField = True
        Me.dfProcessName.ReducedEditable = False
        Me.dfProcessName.ShowHelp = False
        Me.dfProcessName.Size = New System.Drawing.Size(140, 23)
        Me.dfProcessName.SubMask = ""
        Me.dfProcessName.TabIndex = 1
        Me.dfProcessName.TabStop = False
        Me.dfProcessName.TextOnlyEditable = False
        Me.dfProcessName.ToolTipText = ""
        Me.dfProcessName.Valence = 0
        Me.dfProcessName.Value = ""
        '
        'lbStartTime
        '
        Me.lbStartTime.Editable = False
        Me.lbStartTime.FitToGrid = False
        Me.lbStartTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbStartTime.FixLanguage = False
        Me.lbStartTime.Glass = False
        Me.lbStartTime.Heading = False
        Me.lbStartTime.HelpKeyword = Nothing
        Me.lbStartTime.HelpNamespace = Nothing
        Me.lbStartTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbStartTime.HelpString = Nothing
        Me.lbStartTime.Location = New System.Drawing.Point(7, 116)
        Me.lbStartTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbStartTime.Mark = False
        Me.lbStartTime.Name = "lbStartTime"
        Me.lbStartTime.ReducedEditable = False
        Me.lbStartTime.ShowHelp = False
        Me.lbStartTime.Size = New System.Drawing.Size(141, 18)
        Me.lbStartTime.TabIndex = 6
        Me.lbStartTime.Text = "Startzeit"
        Me.lbStartTime.TextOnlyEditable = False
        '
        'lbProcessName
        '
        Me.lbProcessName.Editable = False
        Me.lbProcessName.FitToGrid = False
        Me.lbProcessName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessName.FixLanguage = False
        Me.lbProcessName.Glass = False
        Me.lbProcessName.Heading = False
        Me.lbProcessName.HelpKeyword = Nothing
        Me.lbProcessName.HelpNamespace = Nothing
        Me.lbProcessName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessName.HelpString = Nothing
        Me.lbProcessName.Location = New System.Drawing.Point(7, 29)
        Me.lbProcessName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbProcessName.Mark = False
        Me.lbProcessName.Name = "lbProcessName"
        Me.lbProcessName.ReducedEditable = False
        Me.lbProcessName.ShowHelp = False
        Me.lbProcessName.Size = New System.Drawing.Size(141, 18)
        Me.lbProcessName.TabIndex = 0
        Me.lbProcessName.Text = "Prozess"
        Me.lbProcessName.TextOnlyEditable = False
        '
        'dfStartTime
        '
        Me.dfStartTime.AutoTime = False
        Me.dfStartTime.BackColor = System.Drawing.SystemColors.Control
        Me.dfStartTime.Code = Nothing
        Me.dfStartTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfStartTime.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfStartTime.Editable = False
        Me.dfStartTime.ErrorProvider = True
        Me.dfStartTime.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfStartTime.FitToGrid = False
        Me.dfStartTime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfStartTime.FixLanguage = False
        Me.dfStartTime.Format = ""
        Me.dfStartTime.HelpKeyword = Nothing
        Me.dfStartTime.HelpNamespace = Nothing
        Me.dfStartTime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfStartTime.HelpString = Nothing
        Me.dfStartTime.Location = New System.Drawing.Point(159, 114)
        Me.dfStartTime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfStartTime.Mark = False
        Me.dfStartTime.Mask = ""
        Me.dfStartTime.MaxValue = 0.0R
        Me.dfStartTime.MinValue = 0.0R
        Me.dfStartTime.Name = "dfStartTime"
        Me.dfStartTime.OldName = ""
        Me.dfStartTime.PrimaryKey = False
        Me.dfStartTime.PrimaryKeyIndex = 0
        Me.dfStartTime.ReadOnly = True
        Me.dfStartTime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfStartTime.ReadOnlyField = True
        Me.dfStartTime.ReducedEditable = False
        Me.dfStartTime.ShowHelp = False
        Me.dfStartTime.Size = New System.Drawing.Size(140, 23)
        Me.dfStartTime.SubMask = ""
        Me.dfStartTime.TabIndex = 7
        Me.dfStartTime.TabStop = False
        Me.dfStartTime.TextOnlyEditable = False
        Me.dfStartTime.ToolTipText = ""
        Me.dfStartTime.Valence = 0
        Me.dfStartTime.Value = ""
        '
        'dfModules
        '
        Me.dfModules.AutoTime = False
        Me.dfModules.BackColor = System.Drawing.SystemColors.Control
        Me.dfModules.Code = Nothing
        Me.dfModules.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfModules.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfModules.Editable = False
        Me.dfModules.ErrorProvider = True
        Me.dfModules.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfModules.FitToGrid = False
        Me.dfModules.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfModules.FixLanguage = False
        Me.dfModules.Format = ""
        Me.dfModules.HelpKeyword = Nothing
        Me.dfModules.HelpNamespace = Nothing
        Me.dfModules.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfModules.HelpString = Nothing
        Me.dfModules.Location = New System.Drawing.Point(159, 259)
        Me.dfModules.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfModules.Mark = False
        Me.dfModules.Mask = ""
        Me.dfModules.MaxValue = 0.0R
        Me.dfModules.MinValue = 0.0R
        Me.dfModules.Name = "dfModules"
        Me.dfModules.OldName = ""
        Me.dfModules.PrimaryKey = False
        Me.dfModules.PrimaryKeyIndex = 0
        Me.dfModules.ReadOnly = True
        Me.dfModules.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfModules.ReadOnlyField = True
        Me.dfModules.ReducedEditable = False
        Me.dfModules.ShowHelp = False
        Me.dfModules.Size = New System.Drawing.Size(140, 23)
        Me.dfModules.SubMask = ""
        Me.dfModules.TabIndex = 17
        Me.dfModules.TabStop = False
        Me.dfModules.TextOnlyEditable = False
        Me.dfModules.ToolTipText = ""
        Me.dfModules.Valence = 0
        Me.dfModules.Value = ""
        '
        'lbModules
        '
        Me.lbModules.Editable = False
        Me.lbModules.FitToGrid = False
        Me.lbModules.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbModules.FixLanguage = False
        Me.lbModules.Glass = False
        Me.lbModules.Heading = False
        Me.lbModules.HelpKeyword = Nothing
        Me.lbModules.HelpNamespace = Nothing
        Me.lbModules.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbModules.HelpString = Nothing
        Me.lbModules.Location = New System.Drawing.Point(7, 261)
        Me.lbModules.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbModules.Mark = False
        Me.lbModules.Name = "lbModules"
        Me.lbModules.ReducedEditable = False
        Me.lbModules.ShowHelp = False
        Me.lbModules.Size = New System.Drawing.Size(141, 18)
        Me.lbModules.TabIndex = 16
        Me.lbModules.Text = "Module"
        Me.lbModules.TextOnlyEditable = False
        '
        'frMemory
        '
        Me.frMemory.Controls.Add(Me.dfMaxWorkingSet)
        Me.frMemory.Controls.Add(Me.lbMaxWorkingSet)
        Me.frMemory.Controls.Add(Me.dfPrivateMemorySize)
        Me.frMemory.Controls.Add(Me.lbPrivateMemorySize)
        Me.frMemory.Controls.Add(Me.dfPagedMemorySizeMax)
        Me.frMemory.Controls.Add(Me.lbPagedMemorySizeMax)
        Me.frMemory.Controls.Add(Me.dfVirtualMemorySizeMax)
        Me.frMemory.Controls.Add(Me.lbVirtualMemorySizeMax)
        Me.frMemory.Controls.Add(Me.dfWorkingSetMax)
        Me.frMemory.Controls.Add(Me.lbWorkingSetMax)
        Me.frMemory.Controls.Add(Me.dfWorkingSetMin)
        Me.frMemory.Controls.Add(Me.lbWorkingSetMin)
        Me.frMemory.Controls.Add(Me.dfPagedSystemMemorySize)
        Me.frMemory.Controls.Add(Me.lbPagedSystemMemorySize)
        Me.frMemory.Controls.Add(Me.dfPagedMemorySize)
        Me.frMemory.Controls.Add(Me.lbPagedMemorySize)
        Me.frMemory.Controls.Add(Me.dfNonpagedSystemMemorySize)
        Me.frMemory.Controls.Add(Me.lbNonpagedSystemMemorySize)
        Me.frMemory.Controls.Add(Me.dfWorkingSet)
        Me.frMemory.Controls.Add(Me.lbWorkingSet)
        Me.frMemory.Controls.Add(Me.dfVirtualMemorySize)
        Me.frMemory.Controls.Add(Me.lbVirtualMemorySize)
        Me.frMemory.Editable = False
        Me.frMemory.FitToGrid = False
        Me.frMemory.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMemory.FixLanguage = False
        Me.frMemory.Glass = False
        Me.frMemory.Location = New System.Drawing.Point(336, 7)
        Me.frMemory.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMemory.Mark = False
        Me.frMemory.Name = "frMemory"
        Me.frMemory.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMemory.ReducedEditable = False
        Me.frMemory.Root = False
        Me.frMemory.Size = New System.Drawing.Size(313, 500)
        Me.frMemory.TabIndex = 1
        Me.frMemory.TabStop = False
        Me.frMemory.Text = "Speicher"
        Me.frMemory.TextOnlyEditable = False
        Me.frMemory.TranslateDeleteQuestion = ""
        '
        'dfMaxWorkingSet
        '
        Me.dfMaxWorkingSet.AutoTime = False
        Me.dfMaxWorkingSet.BackColor = System.Drawing.SystemColors.Control
        Me.dfMaxWorkingSet.Code = Nothing
        Me.dfMaxWorkingSet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMaxWorkingSet.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfMaxWorkingSet.Editable = False
        Me.dfMaxWorkingSet.ErrorProvider = True
        Me.dfMaxWorkingSet.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfMaxWorkingSet.FitToGrid = False
        Me.dfMaxWorkingSet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMaxWorkingSet.FixLanguage = False
        Me.dfMaxWorkingSet.Format = ""
        Me.dfMaxWorkingSet.HelpKeyword = Nothing
        Me.dfMaxWorkingSet.HelpNamespace = Nothing
        Me.dfMaxWorkingSet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMaxWorkingSet.HelpString = Nothing
        Me.dfMaxWorkingSet.Location = New System.Drawing.Point(159, 317)
        Me.dfMaxWorkingSet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMaxWorkingSet.Mark = False
        Me.dfMaxWorkingSet.Mask = ""
        Me.dfMaxWorkingSet.MaxValue = 0.0R
        Me.dfMaxWorkingSet.MinValue = 0.0R
        Me.dfMaxWorkingSet.Name = "dfMaxWorkingSet"
        Me.dfMaxWorkingSet.OldName = ""
        Me.dfMaxWorkingSet.PrimaryKey = False
        Me.dfMaxWorkingSet.PrimaryKeyIndex = 0
        Me.dfMaxWorkingSet.ReadOnly = True
        Me.dfMaxWorkingSet.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMaxWorkingSet.ReadOnlyField = True
        Me.dfMaxWorkingSet.ReducedEditable = False
        Me.dfMaxWorkingSet.ShowHelp = False
        Me.dfMaxWorkingSet.Size = New System.Drawing.Size(140, 23)
        Me.dfMaxWorkingSet.SubMask = ""
        Me.dfMaxWorkingSet.TabIndex = 21
        Me.dfMaxWorkingSet.TabStop = False
        Me.dfMaxWorkingSet.TextOnlyEditable = False
        Me.dfMaxWorkingSet.ToolTipText = ""
        Me.dfMaxWorkingSet.Valence = 0
        Me.dfMaxWorkingSet.Value = ""
        '
        'lbMaxWorkingSet
        '
        Me.lbMaxWorkingSet.Editable = False
        Me.lbMaxWorkingSet.FitToGrid = False
        Me.lbMaxWorkingSet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxWorkingSet.FixLanguage = False
        Me.lbMaxWorkingSet.Glass = False
        Me.lbMaxWorkingSet.Heading = False
        Me.lbMaxWorkingSet.HelpKeyword = Nothing
        Me.lbMaxWorkingSet.HelpNamespace = Nothing
        Me.lbMaxWorkingSet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxWorkingSet.HelpString = Nothing
        Me.lbMaxWorkingSet.Location = New System.Drawing.Point(7, 319)
        Me.lbMaxWorkingSet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMaxWorkingSet.Mark = False
        Me.lbMaxWorkingSet.Name = "lbMaxWorkingSet"
        Me.lbMaxWorkingSet.ReducedEditable = False
        Me.lbMaxWorkingSet.ShowHelp = False
        Me.lbMaxWorkingSet.Size = New System.Drawing.Size(145, 18)
        Me.lbMaxWorkingSet.TabIndex = 20
        Me.lbMaxWorkingSet.Text = "Maximaler Arbeitssatz"
        Me.lbMaxWorkingSet.TextOnlyEditable = False
        '
        'dfPrivateMemorySize
        '
        Me.dfPrivateMemorySize.AutoTime = False
        Me.dfPrivateMemorySize.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrivateMemorySize.Code = Nothing
        Me.dfPrivateMemorySize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrivateMemorySize.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfPrivateMemorySize.Editable = False
        Me.dfPrivateMemorySize.ErrorProvider = True
        Me.dfPrivateMemorySize.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfPrivateMemorySize.FitToGrid = False
        Me.dfPrivateMemorySize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrivateMemorySize.FixLanguage = False
        Me.dfPrivateMemorySize.Format = ""
        Me.dfPrivateMemorySize.HelpKeyword = Nothing
        Me.dfPrivateMemorySize.HelpNamespace = Nothing
        Me.dfPrivateMemorySize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrivateMemorySize.HelpString = Nothing
        Me.dfPrivateMemorySize.Location = New System.Drawing.Point(159, 143)
        Me.dfPrivateMemorySize.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrivateMemorySize.Mark = False
        Me.dfPrivateMemorySize.Mask = ""
        Me.dfPrivateMemorySize.MaxValue = 0.0R
        Me.dfPrivateMemorySize.MinValue = 0.0R
        Me.dfPrivateMemorySize.Name = "dfPrivateMemorySize"
        Me.dfPrivateMemorySize.OldName = ""
        Me.dfPrivateMemorySize.PrimaryKey = False
        Me.dfPrivateMemorySize.PrimaryKeyIndex = 0
        Me.dfPrivateMemorySize.ReadOnly = True
        Me.dfPrivateMemorySize.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrivateMemorySize.ReadOnlyField = True
        Me.dfPrivateMemorySize.ReducedEditable = False
        Me.dfPrivateMemorySize.ShowHelp = False
        Me.dfPrivateMemorySize.Size = New System.Drawing.Size(140, 23)
        Me.dfPrivateMemorySize.SubMask = ""
        Me.dfPrivateMemorySize.TabIndex = 9
        Me.dfPrivateMemorySize.TabStop = False
        Me.dfPrivateMemorySize.TextOnlyEditable = False
        Me.dfPrivateMemorySize.ToolTipText = ""
        Me.dfPrivateMemorySize.Valence = 0
        Me.dfPrivateMemorySize.Value = ""
        '
        'lbPrivateMemorySize
        '
        Me.lbPrivateMemorySize.Editable = False
        Me.lbPrivateMemorySize.FitToGrid = False
        Me.lbPrivateMemorySize.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPrivateMemorySize.FixLanguage = False
        Me.lbPrivateMemorySize.Glass = False
        Me.lbPrivateMemorySize.Heading = False
        Me.lbPrivateMemorySize.HelpKeyword = Nothing
        Me.lbPrivateMemorySize.HelpNamespace = Nothing
        Me.lbPrivateMemorySize.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPrivateMemorySize.HelpString = Nothing
        Me.lbPrivateMemorySize.Location = New System.Drawing.Point(7, 145)
        Me.lbPrivateMemorySize.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPrivateMemorySize.Mark = False
        Me.lbPrivateMemorySize.Name = "lbPrivateMemorySize"
        Me.lbPrivateMemorySize.ReducedEditable = False
        Me.lbPrivateMemorySize.ShowHelp = False
        Me.lbPrivateMemorySize.Size = New System.Drawing.Size(141, 18)
        Me.lbPrivateMemorySize.TabIndex = 8
        Me.lbPrivateMemorySize.Text = "Privat"
        Me.lbPrivateMemorySize.TextOnlyEditable = False
        '
        'dfPagedMemorySizeMax
        '
        Me.dfPagedMemorySizeMax.AutoTime = False
        Me.dfPagedMemorySizeMax.BackColor = System.Drawing.SystemColors.Control
        Me.dfPagedMemorySizeMax.Code = Nothing
        Me.dfPagedMemorySizeMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPagedMemorySizeMax.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfPagedMemorySizeMax.Editable = False
        Me.dfPagedMemorySizeMax.ErrorProvider = True
        Me.dfPagedMemorySizeMax.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfPagedMemorySizeMax.FitToGrid = False
        Me.dfPagedMemorySizeMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPagedMemorySizeMax.FixLanguage = False
        Me.dfPagedMemorySizeMax.Format = ""
        Me.dfPagedMemorySizeMax.HelpKeyword = Nothing
        Me.dfPagedMemorySizeMax.HelpNamespace = Nothing
        Me.dfPagedMemorySizeMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPagedMemorySizeMax.HelpString = Nothing
        Me.dfPagedMemorySizeMax.Location = New System.Drawing.Point(159, 201)
        Me.dfPagedMemorySizeMax.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPagedMemorySizeMax.Mark = False
        Me.dfPagedMemorySizeMax.Mask = ""
        Me.dfPagedMemorySizeMax.MaxValue = 0.0R
        Me.dfPagedMemorySizeMax.MinValue = 0.0R
        Me.dfPagedMemorySizeMax.Name = "dfPagedMemorySizeMax"
        Me.dfPagedMemorySizeMax.OldName = ""
        Me.dfPagedMemorySizeMax.PrimaryKey = False
        Me.dfPagedMemorySizeMax.PrimaryKeyIndex = 0
        Me.dfPagedMemorySizeMax.ReadOnly = True
        Me.dfPagedMemorySizeMax.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPagedMemorySizeMax.ReadOnlyField = True
        Me.dfPagedMemorySizeMax.ReducedEditable = False
        Me.dfPagedMemorySizeMax.ShowHelp = False
        Me.dfPagedMemorySizeMax.Size = New System.Drawing.Size(140, 23)
        Me.dfPagedMemorySizeMax.SubMask = ""
        Me.dfPagedMemorySizeMax.TabIndex = 13
        Me.dfPagedMemorySizeMax.TabStop = False
        Me.dfPagedMemorySizeMax.TextOnlyEditable = False
        Me.dfPagedMemorySizeMax.ToolTipText = ""
        Me.dfPagedMemorySizeMax.Valence = 0
        Me.dfPagedMemorySizeMax.Value = ""
        '
        'lbPagedMemorySizeMax
        '
        Me.lbPagedMemorySizeMax.Editable = False
        Me.lbPagedMemorySizeMax.FitToGrid = False
        Me.lbPagedMemorySizeMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPagedMemorySizeMax.FixLanguage = False
        Me.lbPagedMemorySizeMax.Glass = False
        Me.lbPagedMemorySizeMax.Heading = False
        Me.lbPagedMemorySizeMax.HelpKeyword = Nothing
        Me.lbPagedMemorySizeMax.HelpNamespace = Nothing
        Me.lbPagedMemorySizeMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPagedMemorySizeMax.HelpString = Nothing
        Me.lbPagedMemorySizeMax.Location = New System.Drawing.Point(7, 203)
        Me.lbPagedMemorySizeMax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPagedMemorySizeMax.Mark = False
        Me.lbPagedMemorySizeMax.Name = "lbPagedMemorySizeMax"
        Me.lbPagedMemorySizeMax.ReducedEditable = False
        Me.lbPagedMemorySizeMax.ShowHelp = False
        Me.lbPagedMemorySizeMax.Size = New System.Drawing.Size(141, 18)
        Me.lbPagedMemorySizeMax.TabIndex = 12
        Me.lbPagedMemorySizeMax.Text = "Ausgelagert Maximum"
        Me.lbPagedMemorySizeMax.TextOnlyEditable = False
        '
        'dfVirtualMemorySizeMax
        '
        Me.dfVirtualMemorySizeMax.AutoTime = False
        Me.dfVirtualMemorySizeMax.BackColor = System.Drawing.SystemColors.Control
        Me.dfVirtualMemorySizeMax.Code = Nothing
        Me.dfVirtualMemorySizeMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfVirtualMemorySizeMax.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfVirtualMemorySizeMax.Editable = False
        Me.dfVirtualMemorySizeMax.ErrorProvider = True
        Me.dfVirtualMemorySizeMax.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfVirtualMemorySizeMax.FitToGrid = False
        Me.dfVirtualMemorySizeMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfVirtualMemorySizeMax.FixLanguage = False
        Me.dfVirtualMemorySizeMax.Format = ""
        Me.dfVirtualMemorySizeMax.HelpKeyword = Nothing
        Me.dfVirtualMemorySizeMax.HelpNamespace = Nothing
        Me.dfVirtualMemorySizeMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfVirtualMemorySizeMax.HelpString = Nothing
        Me.dfVirtualMemorySizeMax.Location = New System.Drawing.Point(159, 114)
        Me.dfVirtualMemorySizeMax.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfVirtualMemorySizeMax.Mark = False
        Me.dfVirtualMemorySizeMax.Mask = ""
        Me.dfVirtualMemorySizeMax.MaxValue = 0.0R
        Me.dfVirtualMemorySizeMax.MinValue = 0.0R
        Me.dfVirtualMemorySizeMax.Name = "dfVirtualMemorySizeMax"
        Me.dfVirtualMemorySizeMax.OldName = ""
        Me.dfVirtualMemorySizeMax.PrimaryKey = False
        Me.dfVirtualMemorySizeMax.PrimaryKeyIndex = 0
        Me.dfVirtualMemorySizeMax.ReadOnly = True
        Me.dfVirtualMemorySizeMax.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfVirtualMemorySizeMax.ReadOnlyField = True
        Me.dfVirtualMemorySizeMax.ReducedEditable = False
        Me.dfVirtualMemorySizeMax.ShowHelp = False
        Me.dfVirtualMemorySizeMax.Size = New System.Drawing.Size(140, 23)
        Me.dfVirtualMemorySizeMax.SubMask = ""
        Me.dfVirtualMemorySizeMax.TabIndex = 7
        Me.dfVirtualMemorySizeMax.TabStop = False
        Me.dfVirtualMemorySizeMax.TextOnlyEditable = False
        Me.dfVirtualMemorySizeMax.ToolTipText = ""
        Me.dfVirtualMemorySizeMax.Valence = 0
        Me.dfVirtualMemorySizeMax.Value = ""
        '
        'lbVirtualMemorySizeMax
        '
        Me.lbVirtualMemorySizeMax.Editable = False
        Me.lbVirtualMemorySizeMax.FitToGrid = False
        Me.lbVirtualMemorySizeMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbVirtualMemorySizeMax.FixLanguage = False
        Me.lbVirtualMemorySizeMax.Glass = False
        Me.lbVirtualMemorySizeMax.Heading = False
        Me.lbVirtualMemorySizeMax.HelpKeyword = Nothing
        Me.lbVirtualMemorySizeMax.HelpNamespace = Nothing
        Me.lbVirtualMemorySizeMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbVirtualMemorySizeMax.HelpString = Nothing
        Me.lbVirtualMemorySizeMax.Location = New System.Drawing.Point(7, 116)
        Me.lbVirtualMemorySizeMax.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbVirtualMemorySizeMax.Mark = False
        Me.lbVirtualMemorySizeMax.Name = "lbVirtualMemorySizeMax"
        Me.lbVirtualMemorySizeMax.ReducedEditable = False
        Me.lbVirtualMemorySizeMax.ShowHelp = False
        Me.lbVirtualMemorySizeMax.Size = New System.Drawing.Size(141, 18)
        Me.lbVirtualMemorySizeMax.TabIndex = 6
        Me.lbVirtualMemorySizeMax.Text = "Virtuell Maximum"
        Me.lbVirtualMemorySizeMax.TextOnlyEditable = False
        '
        'dfWorkingSetMax
        '
        Me.dfWorkingSetMax.AutoTime = False
        Me.dfWorkingSetMax.BackColor = System.Drawing.SystemColors.Control
        Me.dfWorkingSetMax.Code = Nothing
        Me.dfWorkingSetMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfWorkingSetMax.DataFieldType = CType(0, Controls1.DataField.eFieldType)
        Me.dfWorkingSetMax.Editable = False
        Me.dfWorkingSetMax.ErrorProvider = True
        Me.dfWorkingSetMax.FieldType = CType(0, Controls1.DataField.eFieldType2)
        Me.dfWorkingSetMax.FitToGrid = False
        Me.dfWorkingSetMax.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfWorkingSetMax.FixLanguage = False
        Me.dfWorkingSetMax.Format = ""
        Me.dfWorkingSetMax.HelpKeyword = Nothing
        Me.dfWorkingSetMax.HelpNamespace = Nothing
        Me.dfWorkingSetMax.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfWorkingSetMax.HelpString = Nothing
        Me.dfWorkingSetMax.Location = New System.Drawing.Point(159, 56)
        Me.dfWorkingSetMax.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
    End Sub

End Class
