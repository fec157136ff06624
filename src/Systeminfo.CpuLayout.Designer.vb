Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.dfBiosName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBiosName.FixLanguage = False
        Me.dfBiosName.Format = ""
        Me.dfBiosName.HelpKeyword = Nothing
        Me.dfBiosName.HelpNamespace = Nothing
        Me.dfBiosName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBiosName.HelpString = Nothing
        Me.dfBiosName.Location = New System.Drawing.Point(155, 88)
        Me.dfBiosName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBiosName.Mark = False
        Me.dfBiosName.Mask = ""
        Me.dfBiosName.MaxValue = 0.0R
        Me.dfBiosName.MinValue = 0.0R
        Me.dfBiosName.Name = "dfBiosName"
        Me.dfBiosName.OldName = ""
        Me.dfBiosName.PrimaryKey = False
        Me.dfBiosName.PrimaryKeyIndex = 0
        Me.dfBiosName.ReadOnly = True
        Me.dfBiosName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBiosName.ReadOnlyField = True
        Me.dfBiosName.ReducedEditable = False
        Me.dfBiosName.ShowHelp = False
        Me.dfBiosName.Size = New System.Drawing.Size(322, 23)
        Me.dfBiosName.SubMask = ""
        Me.dfBiosName.TabIndex = 5
        Me.dfBiosName.TabStop = False
        Me.dfBiosName.TextOnlyEditable = False
        Me.dfBiosName.ToolTipText = ""
        Me.dfBiosName.Valence = 0
        Me.dfBiosName.Value = ""
        '
        'frPorts
        '
        Me.frPorts.Controls.Add(Me.cbIsMouseWeel)
        Me.frPorts.Controls.Add(Me.lbParallelPorts)
        Me.frPorts.Controls.Add(Me.lbIsMouseWeel)
        Me.frPorts.Controls.Add(Me.coParallelPorts)
        Me.frPorts.Controls.Add(Me.coSerialPorts)
        Me.frPorts.Controls.Add(Me.lbSerialPorts)
        Me.frPorts.Controls.Add(Me.coOpticalDrives)
        Me.frPorts.Controls.Add(Me.lbOpticalDrives)
        Me.frPorts.Controls.Add(Me.coDrives)
        Me.frPorts.Controls.Add(Me.lbDrives)
        Me.frPorts.Editable = False
        Me.frPorts.FitToGrid = False
        Me.frPorts.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPorts.FixLanguage = False
        Me.frPorts.Glass = False
        Me.frPorts.Location = New System.Drawing.Point(6, 415)
        Me.frPorts.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPorts.Mark = False
        Me.frPorts.Name = "frPorts"
        Me.frPorts.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPorts.ReducedEditable = False
        Me.frPorts.Root = False
        Me.frPorts.Size = New System.Drawing.Size(980, 93)
        Me.frPorts.TabIndex = 2
        Me.frPorts.TabStop = False
        Me.frPorts.Text = "Ports und Speichermedien"
        Me.frPorts.TextOnlyEditable = False
        Me.frPorts.TranslateDeleteQuestion = ""
        '
        'cbIsMouseWeel
        '
        Me.cbIsMouseWeel.AutoCheck = False
        Me.cbIsMouseWeel.AutoSize = True
        Me.cbIsMouseWeel.Code = Nothing
        Me.cbIsMouseWeel.Editable = False
        Me.cbIsMouseWeel.FitToGrid = False
        Me.cbIsMouseWeel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbIsMouseWeel.FixLanguage = False
        Me.cbIsMouseWeel.Glass = False
        Me.cbIsMouseWeel.HelpKeyword = Nothing
        Me.cbIsMouseWeel.HelpNamespace = Nothing
        Me.cbIsMouseWeel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbIsMouseWeel.HelpString = Nothing
        Me.cbIsMouseWeel.Location = New System.Drawing.Point(329, 32)
        Me.cbIsMouseWeel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbIsMouseWeel.Mark = False
        Me.cbIsMouseWeel.Name = "cbIsMouseWeel"
        Me.cbIsMouseWeel.OldName = ""
        Me.cbIsMouseWeel.ReducedEditable = False
        Me.cbIsMouseWeel.ShowHelp = False
        Me.cbIsMouseWeel.Size = New System.Drawing.Size(15, 14)
        Me.cbIsMouseWeel.TabIndex = 5
        Me.cbIsMouseWeel.TextOnlyEditable = False
        Me.cbIsMouseWeel.ToolTipText = ""
        Me.cbIsMouseWeel.UseVisualStyleBackColor = True
        '
        'lbIsMouseWeel
        '
        Me.lbIsMouseWeel.Editable = False
        Me.lbIsMouseWeel.FitToGrid = False
        Me.lbIsMouseWeel.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIsMouseWeel.FixLanguage = False
        Me.lbIsMouseWeel.Glass = False
        Me.lbIsMouseWeel.Heading = False
        Me.lbIsMouseWeel.HelpKeyword = Nothing
        Me.lbIsMouseWeel.HelpNamespace = Nothing
        Me.lbIsMouseWeel.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIsMouseWeel.HelpString = Nothing
        Me.lbIsMouseWeel.Location = New System.Drawing.Point(255, 32)
        Me.lbIsMouseWeel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbIsMouseWeel.Mark = False
        Me.lbIsMouseWeel.Name = "lbIsMouseWeel"
        Me.lbIsMouseWeel.ReducedEditable = False
        Me.lbIsMouseWeel.ShowHelp = False
        Me.lbIsMouseWeel.Size = New System.Drawing.Size(62, 18)
        Me.lbIsMouseWeel.TabIndex = 4
        Me.lbIsMouseWeel.Text = "Mausrad"
        Me.lbIsMouseWeel.TextOnlyEditable = False
        '
        'frCpu
        '
        Me.frCpu.Controls.Add(Me.dfHTCpu)
        Me.frCpu.Controls.Add(Me.lbHTCpu)
        Me.frCpu.Controls.Add(Me.dfRealCPU)
        Me.frCpu.Controls.Add(Me.lbRealCPU)
        Me.frCpu.Controls.Add(Me.lbCPUCoreCount)
        Me.frCpu.Controls.Add(Me.dfCPUCoreCount)
        Me.frCpu.Controls.Add(Me.lbCPUCount)
        Me.frCpu.Controls.Add(Me.coSocketDesignation)
        Me.frCpu.Controls.Add(Me.dfCPUCount)
        Me.frCpu.Controls.Add(Me.lbSocketDesignation)
        Me.frCpu.Controls.Add(Me.coCurrentClockSpeed)
        Me.frCpu.Controls.Add(Me.lbCurrentClockSpeed)
        Me.frCpu.Controls.Add(Me.coMaxClockSpeed)
        Me.frCpu.Controls.Add(Me.lbMaxClockSpeed)
        Me.frCpu.Controls.Add(Me.coProcessorId)
        Me.frCpu.Controls.Add(Me.lbProcessorId)
        Me.frCpu.Controls.Add(Me.coProcessorManufacturer)
        Me.frCpu.Controls.Add(Me.lbProcessorManufacturer)
        Me.frCpu.Controls.Add(Me.coProcessorDescription)
        Me.frCpu.Controls.Add(Me.lbProcessorDescription)
        Me.frCpu.Controls.Add(Me.coProcessorName)
        Me.frCpu.Controls.Add(Me.lbProcessorName)
        Me.frCpu.Editable = False
        Me.frCpu.FitToGrid = False
        Me.frCpu.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frCpu.FixLanguage = False
        Me.frCpu.Glass = False
        Me.frCpu.Location = New System.Drawing.Point(6, 252)
        Me.frCpu.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCpu.Mark = False
        Me.frCpu.Name = "frCpu"
        Me.frCpu.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frCpu.ReducedEditable = False
        Me.frCpu.Root = False
        Me.frCpu.Size = New System.Drawing.Size(980, 157)
        Me.frCpu.TabIndex = 1
        Me.frCpu.TabStop = False
        Me.frCpu.Text = "Prozessor"
        Me.frCpu.TextOnlyEditable = False
        Me.frCpu.TranslateDeleteQuestion = ""
        '
        'dfHTCpu
        '
        Me.dfHTCpu.AutoTime = False
        Me.dfHTCpu.BackColor = System.Drawing.SystemColors.Control
        Me.dfHTCpu.Code = Nothing
        Me.dfHTCpu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfHTCpu.DataFieldType = Controls1.DataField.eFieldType.IntegerNumber
        Me.dfHTCpu.Editable = False
        Me.dfHTCpu.ErrorProvider = True
        Me.dfHTCpu.FieldType = Controls1.DataField.eFieldType2.IntegerNumber
        Me.dfHTCpu.FitToGrid = False
        Me.dfHTCpu.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfHTCpu.FixLanguage = False
        Me.dfHTCpu.Format = ""
        Me.dfHTCpu.HelpKeyword = Nothing
        Me.dfHTCpu.HelpNamespace = Nothing
        Me.dfHTCpu.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfHTCpu.HelpString = Nothing
        Me.dfHTCpu.Location = New System.Drawing.Point(438, 22)
        Me.dfHTCpu.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfHTCpu.Mark = False
        Me.dfHTCpu.Mask = ""
        Me.dfHTCpu.MaxValue = 0.0R
        Me.dfHTCpu.MinValue = 0.0R
        Me.dfHTCpu.Name = "dfHTCpu"
        Me.dfHTCpu.OldName = ""
        Me.dfHTCpu.PrimaryKey = False
        Me.dfHTCpu.PrimaryKeyIndex = 0
        Me.dfHTCpu.ReadOnly = True
        Me.dfHTCpu.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfHTCpu.ReadOnlyField = True
        Me.dfHTCpu.ReducedEditable = False
        Me.dfHTCpu.ShowHelp = False
        Me.dfHTCpu.Size = New System.Drawing.Size(40, 23)
        Me.dfHTCpu.SubMask = ""
        Me.dfHTCpu.TabIndex = 7
        Me.dfHTCpu.TabStop = False
        Me.dfHTCpu.TextOnlyEditable = False
        Me.dfHTCpu.ToolTipText = ""
        Me.dfHTCpu.Valence = 0
        Me.dfHTCpu.Value = ""
        '
        'lbHTCpu
        '
        Me.lbHTCpu.Editable = False
        Me.lbHTCpu.FitToGrid = False
        Me.lbHTCpu.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHTCpu.FixLanguage = False
        Me.lbHTCpu.Glass = False
        Me.lbHTCpu.Heading = False
        Me.lbHTCpu.HelpKeyword = Nothing
        Me.lbHTCpu.HelpNamespace = Nothing
        Me.lbHTCpu.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHTCpu.HelpString = Nothing
        Me.lbHTCpu.Location = New System.Drawing.Point(401, 24)
        Me.lbHTCpu.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbHTCpu.Mark = False
        Me.lbHTCpu.Name = "lbHTCpu"
        Me.lbHTCpu.ReducedEditable = False
        Me.lbHTCpu.ShowHelp = False
        Me.lbHTCpu.Size = New System.Drawing.Size(29, 18)
        Me.lbHTCpu.TabIndex = 6
        Me.lbHTCpu.Text = "HT"
        Me.lbHTCpu.TextOnlyEditable = False
        '
        'dfRealCPU
        '
        Me.dfRealCPU.AutoTime = False
        Me.dfRealCPU.BackColor = System.Drawing.SystemColors.Control
        Me.dfRealCPU.Code = Nothing
        Me.dfRealCPU.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfRealCPU.DataFieldType = Controls1.DataField.eFieldType.IntegerNumber
        Me.dfRealCPU.Editable = False
        Me.dfRealCPU.ErrorProvider = True
        Me.dfRealCPU.FieldType = Controls1.DataField.eFieldType2.IntegerNumber
        Me.dfRealCPU.FitToGrid = False
        Me.dfRealCPU.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfRealCPU.FixLanguage = False
        Me.dfRealCPU.Format = ""
        Me.dfRealCPU.HelpKeyword = Nothing
        Me.dfRealCPU.HelpNamespace = Nothing
        Me.dfRealCPU.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfRealCPU.HelpString = Nothing
        Me.dfRealCPU.Location = New System.Drawing.Point(354, 22)
        Me.dfRealCPU.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfRealCPU.Mark = False
        Me.dfRealCPU.Mask = ""
        Me.dfRealCPU.MaxValue = 0.0R
        Me.dfRealCPU.MinValue = 0.0R
        Me.dfRealCPU.Name = "dfRealCPU"
        Me.dfRealCPU.OldName = ""
        Me.dfRealCPU.PrimaryKey = False
        Me.dfRealCPU.PrimaryKeyIndex = 0
        Me.dfRealCPU.ReadOnly = True
        Me.dfRealCPU.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfRealCPU.ReadOnlyField = True
        Me.dfRealCPU.ReducedEditable = False
        Me.dfRealCPU.ShowHelp = False
        Me.dfRealCPU.Size = New System.Drawing.Size(40, 23)
        Me.dfRealCPU.SubMask = ""
        Me.dfRealCPU.TabIndex = 5
        Me.dfRealCPU.TabStop = False
        Me.dfRealCPU.TextOnlyEditable = False
        Me.dfRealCPU.ToolTipText = ""
        Me.dfRealCPU.Valence = 0
        Me.dfRealCPU.Value = ""
        '
        'lbRealCPU
        '
        Me.lbRealCPU.Editable = False
        Me.lbRealCPU.FitToGrid = False
        Me.lbRealCPU.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbRealCPU.FixLanguage = False
        Me.lbRealCPU.Glass = False
        Me.lbRealCPU.Heading = False
        Me.lbRealCPU.HelpKeyword = Nothing
        Me.lbRealCPU.HelpNamespace = Nothing
        Me.lbRealCPU.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbRealCPU.HelpString = Nothing
        Me.lbRealCPU.Location = New System.Drawing.Point(308, 24)
        Me.lbRealCPU.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbRealCPU.Mark = False
        Me.lbRealCPU.Name = "lbRealCPU"
        Me.lbRealCPU.ReducedEditable = False
        Me.lbRealCPU.ShowHelp = False
        Me.lbRealCPU.Size = New System.Drawing.Size(38, 18)
        Me.lbRealCPU.TabIndex = 4
        Me.lbRealCPU.Text = "Real"
        Me.lbRealCPU.TextOnlyEditable = False
        '
        'lbCPUCoreCount
        '
        Me.lbCPUCoreCount.Editable = False
        Me.lbCPUCoreCount.FitToGrid = False
        Me.lbCPUCoreCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCPUCoreCount.FixLanguage = False
        Me.lbCPUCoreCount.Glass = False
        Me.lbCPUCoreCount.Heading = False
        Me.lbCPUCoreCount.HelpKeyword = Nothing
        Me.lbCPUCoreCount.HelpNamespace = Nothing
        Me.lbCPUCoreCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCPUCoreCount.HelpString = Nothing
        Me.lbCPUCoreCount.Location = New System.Drawing.Point(203, 24)
        Me.lbCPUCoreCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCPUCoreCount.Mark = False
        Me.lbCPUCoreCount.Name = "lbCPUCoreCount"
        Me.lbCPUCoreCount.ReducedEditable = False
        Me.lbCPUCoreCount.ShowHelp = False
        Me.lbCPUCoreCount.Size = New System.Drawing.Size(48, 18)
        Me.lbCPUCoreCount.TabIndex = 2
        Me.lbCPUCoreCount.Text = "Kerne"
        Me.lbCPUCoreCount.TextOnlyEditable = False
        '
        'dfCPUCoreCount
        '
        Me.dfCPUCoreCount.AutoTime = False
        Me.dfCPUCoreCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfCPUCoreCount.Code = Nothing
        Me.dfCPUCoreCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCPUCoreCount.DataFieldType = Controls1.DataField.eFieldType.IntegerNumber
        Me.dfCPUCoreCount.Editable = False
        Me.dfCPUCoreCount.ErrorProvider = True
        Me.dfCPUCoreCount.FieldType = Controls1.DataField.eFieldType2.IntegerNumber
        Me.dfCPUCoreCount.FitToGrid = False
        Me.dfCPUCoreCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCPUCoreCount.FixLanguage = False
        Me.dfCPUCoreCount.Format = ""
        Me.dfCPUCoreCount.HelpKeyword = Nothing
        Me.dfCPUCoreCount.HelpNamespace = Nothing
        Me.dfCPUCoreCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCPUCoreCount.HelpString = Nothing
        Me.dfCPUCoreCount.Location = New System.Drawing.Point(258, 22)
        Me.dfCPUCoreCount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCPUCoreCount.Mark = False
        Me.dfCPUCoreCount.Mask = ""
        Me.dfCPUCoreCount.MaxValue = 0.0R
        Me.dfCPUCoreCount.MinValue = 0.0R
        Me.dfCPUCoreCount.Name = "dfCPUCoreCount"
        Me.dfCPUCoreCount.OldName = ""
        Me.dfCPUCoreCount.PrimaryKey = False
        Me.dfCPUCoreCount.PrimaryKeyIndex = 0
        Me.dfCPUCoreCount.ReadOnly = True
        Me.dfCPUCoreCount.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCPUCoreCount.ReadOnlyField = True
        Me.dfCPUCoreCount.ReducedEditable = False
        Me.dfCPUCoreCount.ShowHelp = False
        Me.dfCPUCoreCount.Size = New System.Drawing.Size(40, 23)
        Me.dfCPUCoreCount.SubMask = ""
        Me.dfCPUCoreCount.TabIndex = 3
        Me.dfCPUCoreCount.TabStop = False
        Me.dfCPUCoreCount.TextOnlyEditable = False
        Me.dfCPUCoreCount.ToolTipText = ""
        Me.dfCPUCoreCount.Valence = 0
        Me.dfCPUCoreCount.Value = ""
        '
        'lbCPUCount
        '
        Me.lbCPUCount.Editable = False
        Me.lbCPUCount.FitToGrid = False
        Me.lbCPUCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCPUCount.FixLanguage = False
        Me.lbCPUCount.Glass = False
        Me.lbCPUCount.Heading = False
        Me.lbCPUCount.HelpKeyword = Nothing
        Me.lbCPUCount.HelpNamespace = Nothing
        Me.lbCPUCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCPUCount.HelpString = Nothing
        Me.lbCPUCount.Location = New System.Drawing.Point(8, 24)
        Me.lbCPUCount.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCPUCount.Mark = False
        Me.lbCPUCount.Name = "lbCPUCount"
        Me.lbCPUCount.ReducedEditable = False
        Me.lbCPUCount.ShowHelp = False
        Me.lbCPUCount.Size = New System.Drawing.Size(141, 18)
        Me.lbCPUCount.TabIndex = 0
        Me.lbCPUCount.Text = "Anzahl"
        Me.lbCPUCount.TextOnlyEditable = False
        '
        'coSocketDesignation
        '
        Me.coSocketDesignation.AutoCompleteInList = False
        Me.coSocketDesignation.BackColor = System.Drawing.SystemColors.Window
        Me.coSocketDesignation.Code = Nothing
        Me.coSocketDesignation.DropDownListAlternativeDrawMode = False
        Me.coSocketDesignation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coSocketDesignation.Editable = False
        Me.coSocketDesignation.FitToGrid = False
        Me.coSocketDesignation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coSocketDesignation.FixLanguage = False
        Me.coSocketDesignation.HelpKeyword = Nothing
        Me.coSocketDesignation.HelpNamespace = Nothing
        Me.coSocketDesignation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coSocketDesignation.HelpString = Nothing
        Me.coSocketDesignation.LanguageBox = False
        Me.coSocketDesignation.Location = New System.Drawing.Point(650, 59)
        Me.coSocketDesignation.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coSocketDesignation.Mark = False
        Me.coSocketDesignation.Name = "coSocketDesignation"
        Me.coSocketDesignation.NoTextSearchPatch = False
        Me.coSocketDesignation.OldName = ""
        Me.coSocketDesignation.PrimaryKey = False
        Me.coSocketDesignation.PrimaryKeyIndex = 0
        Me.coSocketDesignation.PrimayKeyList = False
        Me.coSocketDesignation.PrimayKeyListEmptyEntry = False
        Me.coSocketDesignation.ReadOnly = False
        Me.coSocketDesignation.ReducedEditable = False
        Me.coSocketDesignation.ShowHelp = False
        Me.coSocketDesignation.Size = New System.Drawing.Size(322, 23)
        Me.coSocketDesignation.SqlStatement = Nothing
        Me.coSocketDesignation.TabIndex = 17
        Me.coSocketDesignation.TextOnlyEditable = False
        Me.coSocketDesignation.ToolTipText = ""
        '
        'dfCPUCount
        '
        Me.dfCPUCount.AutoTime = False
        Me.dfCPUCount.BackColor = System.Drawing.SystemColors.Control
        Me.dfCPUCount.Code = Nothing
        Me.dfCPUCount.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCPUCount.DataFieldType = Controls1.DataField.eFieldType.IntegerNumber
        Me.dfCPUCount.Editable = False
        Me.dfCPUCount.ErrorProvider = True
        Me.dfCPUCount.FieldType = Controls1.DataField.eFieldType2.IntegerNumber
        Me.dfCPUCount.FitToGrid = False
        Me.dfCPUCount.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCPUCount.FixLanguage = False
        Me.dfCPUCount.Format = ""
        Me.dfCPUCount.HelpKeyword = Nothing
        Me.dfCPUCount.HelpNamespace = Nothing
        Me.dfCPUCount.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCPUCount.HelpString = Nothing
        Me.dfCPUCount.Location = New System.Drawing.Point(155, 22)
        Me.dfCPUCount.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCPUCount.Mark = False
        Me.dfCPUCount.Mask = ""
        Me.dfCPUCount.MaxValue = 0.0R
        Me.dfCPUCount.MinValue = 0.0R
        Me.dfCPUCount.Name = "dfCPUCount"
        Me.dfCPUCount.OldName = ""
        Me.dfCPUCount.PrimaryKey = False
        Me.dfCPUCount.PrimaryKeyIndex = 0
        Me.dfCPUCount.ReadOnly = True
        Me.dfCPUCount.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCPUCount.ReadOnlyField = True
        Me.dfCPUCount.ReducedEditable = False
        Me.dfCPUCount.ShowHelp = False
        Me.dfCPUCount.Size = New System.Drawing.Size(40, 23)
        Me.dfCPUCount.SubMask = ""
        Me.dfCPUCount.TabIndex = 1
        Me.dfCPUCount.TabStop = False
        Me.dfCPUCount.TextOnlyEditable = False
        Me.dfCPUCount.ToolTipText = ""
        Me.dfCPUCount.Valence = 0
        Me.dfCPUCount.Value = ""
        '
        'lbSocketDesignation
        '
        Me.lbSocketDesignation.Editable = False
        Me.lbSocketDesignation.FitToGrid = False
        Me.lbSocketDesignation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSocketDesignation.FixLanguage = False
        Me.lbSocketDesignation.Glass = False
        Me.lbSocketDesignation.Heading = False
        Me.lbSocketDesignation.HelpKeyword = Nothing
        Me.lbSocketDesignation.HelpNamespace = Nothing
        Me.lbSocketDesignation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSocketDesignation.HelpString = Nothing
        Me.lbSocketDesignation.Location = New System.Drawing.Point(499, 61)
        Me.lbSocketDesignation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbSocketDesignation.Mark = False
        Me.lbSocketDesignation.Name = "lbSocketDesignation"
        Me.lbSocketDesignation.ReducedEditable = False
        Me.lbSocketDesignation.ShowHelp = False
        Me.lbSocketDesignation.Size = New System.Drawing.Size(108, 18)
        Me.lbSocketDesignation.TabIndex = 16
        Me.lbSocketDesignation.Text = "Sockel"
        Me.lbSocketDesignation.TextOnlyEditable = False
        '
        'coCurrentClockSpeed
        '
        Me.coCurrentClockSpeed.AutoCompleteInList = False
        Me.coCurrentClockSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.coCurrentClockSpeed.Code = Nothing
        Me.coCurrentClockSpeed.DropDownListAlternativeDrawMode = False
        Me.coCurrentClockSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coCurrentClockSpeed.Editable = False
        Me.coCurrentClockSpeed.FitToGrid = False
        Me.coCurrentClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coCurrentClockSpeed.FixLanguage = False
        Me.coCurrentClockSpeed.HelpKeyword = Nothing
        Me.coCurrentClockSpeed.HelpNamespace = Nothing
        Me.coCurrentClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coCurrentClockSpeed.HelpString = Nothing
        Me.coCurrentClockSpeed.LanguageBox = False
        Me.coCurrentClockSpeed.Location = New System.Drawing.Point(650, 126)
        Me.coCurrentClockSpeed.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coCurrentClockSpeed.Mark = False
        Me.coCurrentClockSpeed.Name = "coCurrentClockSpeed"
        Me.coCurrentClockSpeed.NoTextSearchPatch = False
        Me.coCurrentClockSpeed.OldName = ""
        Me.coCurrentClockSpeed.PrimaryKey = False
        Me.coCurrentClockSpeed.PrimaryKeyIndex = 0
        Me.coCurrentClockSpeed.PrimayKeyList = False
        Me.coCurrentClockSpeed.PrimayKeyListEmptyEntry = False
        Me.coCurrentClockSpeed.ReadOnly = False
        Me.coCurrentClockSpeed.ReducedEditable = False
        Me.coCurrentClockSpeed.ShowHelp = False
        Me.coCurrentClockSpeed.Size = New System.Drawing.Size(322, 23)
        Me.coCurrentClockSpeed.SqlStatement = Nothing
        Me.coCurrentClockSpeed.TabIndex = 21
        Me.coCurrentClockSpeed.TextOnlyEditable = False
        Me.coCurrentClockSpeed.ToolTipText = ""
        '
        'lbCurrentClockSpeed
        '
        Me.lbCurrentClockSpeed.Editable = False
        Me.lbCurrentClockSpeed.FitToGrid = False
        Me.lbCurrentClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCurrentClockSpeed.FixLanguage = False
        Me.lbCurrentClockSpeed.Glass = False
        Me.lbCurrentClockSpeed.Heading = False
        Me.lbCurrentClockSpeed.HelpKeyword = Nothing
        Me.lbCurrentClockSpeed.HelpNamespace = Nothing
        Me.lbCurrentClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCurrentClockSpeed.HelpString = Nothing
        Me.lbCurrentClockSpeed.Location = New System.Drawing.Point(499, 128)
        Me.lbCurrentClockSpeed.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCurrentClockSpeed.Mark = False
        Me.lbCurrentClockSpeed.Name = "lbCurrentClockSpeed"
        Me.lbCurrentClockSpeed.ReducedEditable = False
        Me.lbCurrentClockSpeed.ShowHelp = False
        Me.lbCurrentClockSpeed.Size = New System.Drawing.Size(144, 22)
        Me.lbCurrentClockSpeed.TabIndex = 20
        Me.lbCurrentClockSpeed.Text = "Aktuelle Taktfrequenzen"
        Me.lbCurrentClockSpeed.TextOnlyEditable = False
        '
        'coMaxClockSpeed
        '
        Me.coMaxClockSpeed.AutoCompleteInList = False
        Me.coMaxClockSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.coMaxClockSpeed.Code = Nothing
        Me.coMaxClockSpeed.DropDownListAlternativeDrawMode = False
        Me.coMaxClockSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coMaxClockSpeed.Editable = False
        Me.coMaxClockSpeed.FitToGrid = False
        Me.coMaxClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coMaxClockSpeed.FixLanguage = False
        Me.coMaxClockSpeed.HelpKeyword = Nothing
        Me.coMaxClockSpeed.HelpNamespace = Nothing
        Me.coMaxClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coMaxClockSpeed.HelpString = Nothing
        Me.coMaxClockSpeed.LanguageBox = False
        Me.coMaxClockSpeed.Location = New System.Drawing.Point(155, 126)
        Me.coMaxClockSpeed.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coMaxClockSpeed.Mark = False
        Me.coMaxClockSpeed.Name = "coMaxClockSpeed"
        Me.coMaxClockSpeed.NoTextSearchPatch = False
        Me.coMaxClockSpeed.OldName = ""
        Me.coMaxClockSpeed.PrimaryKey = False
        Me.coMaxClockSpeed.PrimaryKeyIndex = 0
        Me.coMaxClockSpeed.PrimayKeyList = False
        Me.coMaxClockSpeed.PrimayKeyListEmptyEntry = False
        Me.coMaxClockSpeed.ReadOnly = False
        Me.coMaxClockSpeed.ReducedEditable = False
        Me.coMaxClockSpeed.ShowHelp = False
        Me.coMaxClockSpeed.Size = New System.Drawing.Size(322, 23)
        Me.coMaxClockSpeed.SqlStatement = Nothing
        Me.coMaxClockSpeed.TabIndex = 13
        Me.coMaxClockSpeed.TextOnlyEditable = False
        Me.coMaxClockSpeed.ToolTipText = ""
        '
        'lbMaxClockSpeed
        '
        Me.lbMaxClockSpeed.Editable = False
        Me.lbMaxClockSpeed.FitToGrid = False
        Me.lbMaxClockSpeed.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMaxClockSpeed.FixLanguage = False
        Me.lbMaxClockSpeed.Glass = False
        Me.lbMaxClockSpeed.Heading = False
        Me.lbMaxClockSpeed.HelpKeyword = Nothing
        Me.lbMaxClockSpeed.HelpNamespace = Nothing
        Me.lbMaxClockSpeed.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMaxClockSpeed.HelpString = Nothing
        Me.lbMaxClockSpeed.Location = New System.Drawing.Point(7, 128)
        Me.lbMaxClockSpeed.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMaxClockSpeed.Mark = False
        Me.lbMaxClockSpeed.Name = "lbMaxClockSpeed"
        Me.lbMaxClockSpeed.ReducedEditable = False
        Me.lbMaxClockSpeed.ShowHelp = False
        Me.lbMaxClockSpeed.Size = New System.Drawing.Size(141, 18)
        Me.lbMaxClockSpeed.TabIndex = 12
        Me.lbMaxClockSpeed.Text = "Taktfrequenzen"
        Me.lbMaxClockSpeed.TextOnlyEditable = False
        '
        'coProcessorId
        '
        Me.coProcessorId.AutoCompleteInList = False
        Me.coProcessorId.BackColor = System.Drawing.SystemColors.Window
        Me.coProcessorId.Code = Nothing
        Me.coProcessorId.DropDownListAlternativeDrawMode = False
        Me.coProcessorId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorId.Editable = False
        Me.coProcessorId.FitToGrid = False
        Me.coProcessorId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorId.FixLanguage = False
        Me.coProcessorId.HelpKeyword = Nothing
        Me.coProcessorId.HelpNamespace = Nothing
        Me.coProcessorId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorId.HelpString = Nothing
        Me.coProcessorId.LanguageBox = False
        Me.coProcessorId.Location = New System.Drawing.Point(650, 92)
        Me.coProcessorId.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coProcessorId.Mark = False
        Me.coProcessorId.Name = "coProcessorId"
        Me.coProcessorId.NoTextSearchPatch = False
        Me.coProcessorId.OldName = ""
        Me.coProcessorId.PrimaryKey = False
        Me.coProcessorId.PrimaryKeyIndex = 0
        Me.coProcessorId.PrimayKeyList = False
        Me.coProcessorId.PrimayKeyListEmptyEntry = False
        Me.coProcessorId.ReadOnly = False
        Me.coProcessorId.ReducedEditable = False
        Me.coProcessorId.ShowHelp = False
        Me.coProcessorId.Size = New System.Drawing.Size(322, 23)
        Me.coProcessorId.SqlStatement = Nothing
        Me.coProcessorId.TabIndex = 19
        Me.coProcessorId.TextOnlyEditable = False
        Me.coProcessorId.ToolTipText = ""
        '
        'lbProcessorId
        '
        Me.lbProcessorId.Editable = False
        Me.lbProcessorId.FitToGrid = False
        Me.lbProcessorId.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorId.FixLanguage = False
        Me.lbProcessorId.Glass = False
        Me.lbProcessorId.Heading = False
        Me.lbProcessorId.HelpKeyword = Nothing
        Me.lbProcessorId.HelpNamespace = Nothing
        Me.lbProcessorId.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorId.HelpString = Nothing
        Me.lbProcessorId.Location = New System.Drawing.Point(499, 95)
        Me.lbProcessorId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbProcessorId.Mark = False
        Me.lbProcessorId.Name = "lbProcessorId"
        Me.lbProcessorId.ReducedEditable = False
        Me.lbProcessorId.ShowHelp = False
        Me.lbProcessorId.Size = New System.Drawing.Size(108, 18)
        Me.lbProcessorId.TabIndex = 18
        Me.lbProcessorId.Text = "Seriennummern"
        Me.lbProcessorId.TextOnlyEditable = False
        '
        'coProcessorManufacturer
        '
        Me.coProcessorManufacturer.AutoCompleteInList = False
        Me.coProcessorManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.coProcessorManufacturer.Code = Nothing
        Me.coProcessorManufacturer.DropDownListAlternativeDrawMode = False
        Me.coProcessorManufacturer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorManufacturer.Editable = False
        Me.coProcessorManufacturer.FitToGrid = False
        Me.coProcessorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorManufacturer.FixLanguage = False
        Me.coProcessorManufacturer.HelpKeyword = Nothing
        Me.coProcessorManufacturer.HelpNamespace = Nothing
        Me.coProcessorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorManufacturer.HelpString = Nothing
        Me.coProcessorManufacturer.LanguageBox = False
        Me.coProcessorManufacturer.Location = New System.Drawing.Point(155, 92)
        Me.coProcessorManufacturer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coProcessorManufacturer.Mark = False
        Me.coProcessorManufacturer.Name = "coProcessorManufacturer"
        Me.coProcessorManufacturer.NoTextSearchPatch = False
        Me.coProcessorManufacturer.OldName = ""
        Me.coProcessorManufacturer.PrimaryKey = False
        Me.coProcessorManufacturer.PrimaryKeyIndex = 0
        Me.coProcessorManufacturer.PrimayKeyList = False
        Me.coProcessorManufacturer.PrimayKeyListEmptyEntry = False
        Me.coProcessorManufacturer.ReadOnly = False
        Me.coProcessorManufacturer.ReducedEditable = False
        Me.coProcessorManufacturer.ShowHelp = False
        Me.coProcessorManufacturer.Size = New System.Drawing.Size(322, 23)
        Me.coProcessorManufacturer.SqlStatement = Nothing
        Me.coProcessorManufacturer.TabIndex = 11
        Me.coProcessorManufacturer.TextOnlyEditable = False
        Me.coProcessorManufacturer.ToolTipText = ""
        '
        'lbProcessorManufacturer
        '
        Me.lbProcessorManufacturer.Editable = False
        Me.lbProcessorManufacturer.FitToGrid = False
        Me.lbProcessorManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorManufacturer.FixLanguage = False
        Me.lbProcessorManufacturer.Glass = False
        Me.lbProcessorManufacturer.Heading = False
        Me.lbProcessorManufacturer.HelpKeyword = Nothing
        Me.lbProcessorManufacturer.HelpNamespace = Nothing
        Me.lbProcessorManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorManufacturer.HelpString = Nothing
        Me.lbProcessorManufacturer.Location = New System.Drawing.Point(7, 95)
        Me.lbProcessorManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbProcessorManufacturer.Mark = False
        Me.lbProcessorManufacturer.Name = "lbProcessorManufacturer"
        Me.lbProcessorManufacturer.ReducedEditable = False
        Me.lbProcessorManufacturer.ShowHelp = False
        Me.lbProcessorManufacturer.Size = New System.Drawing.Size(108, 18)
        Me.lbProcessorManufacturer.TabIndex = 10
        Me.lbProcessorManufacturer.Text = "Hersteller"
        Me.lbProcessorManufacturer.TextOnlyEditable = False
        '
        'coProcessorDescription
        '
        Me.coProcessorDescription.AutoCompleteInList = False
        Me.coProcessorDescription.BackColor = System.Drawing.SystemColors.Window
        Me.coProcessorDescription.Code = Nothing
        Me.coProcessorDescription.DropDownListAlternativeDrawMode = False
        Me.coProcessorDescription.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorDescription.Editable = False
        Me.coProcessorDescription.FitToGrid = False
        Me.coProcessorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorDescription.FixLanguage = False
        Me.coProcessorDescription.HelpKeyword = Nothing
        Me.coProcessorDescription.HelpNamespace = Nothing
        Me.coProcessorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorDescription.HelpString = Nothing
        Me.coProcessorDescription.LanguageBox = False
        Me.coProcessorDescription.Location = New System.Drawing.Point(155, 59)
        Me.coProcessorDescription.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coProcessorDescription.Mark = False
        Me.coProcessorDescription.Name = "coProcessorDescription"
        Me.coProcessorDescription.NoTextSearchPatch = False
        Me.coProcessorDescription.OldName = ""
        Me.coProcessorDescription.PrimaryKey = False
        Me.coProcessorDescription.PrimaryKeyIndex = 0
        Me.coProcessorDescription.PrimayKeyList = False
        Me.coProcessorDescription.PrimayKeyListEmptyEntry = False
        Me.coProcessorDescription.ReadOnly = False
        Me.coProcessorDescription.ReducedEditable = False
        Me.coProcessorDescription.ShowHelp = False
        Me.coProcessorDescription.Size = New System.Drawing.Size(322, 23)
        Me.coProcessorDescription.SqlStatement = Nothing
        Me.coProcessorDescription.TabIndex = 9
        Me.coProcessorDescription.TextOnlyEditable = False
        Me.coProcessorDescription.ToolTipText = ""
        '
        'lbProcessorDescription
        '
        Me.lbProcessorDescription.Editable = False
        Me.lbProcessorDescription.FitToGrid = False
        Me.lbProcessorDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorDescription.FixLanguage = False
        Me.lbProcessorDescription.Glass = False
        Me.lbProcessorDescription.Heading = False
        Me.lbProcessorDescription.HelpKeyword = Nothing
        Me.lbProcessorDescription.HelpNamespace = Nothing
        Me.lbProcessorDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorDescription.HelpString = Nothing
        Me.lbProcessorDescription.Location = New System.Drawing.Point(8, 61)
        Me.lbProcessorDescription.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbProcessorDescription.Mark = False
        Me.lbProcessorDescription.Name = "lbProcessorDescription"
        Me.lbProcessorDescription.ReducedEditable = False
        Me.lbProcessorDescription.ShowHelp = False
        Me.lbProcessorDescription.Size = New System.Drawing.Size(108, 18)
        Me.lbProcessorDescription.TabIndex = 8
        Me.lbProcessorDescription.Text = "Modelle"
        Me.lbProcessorDescription.TextOnlyEditable = False
        '
        'coProcessorName
        '
        Me.coProcessorName.AutoCompleteInList = False
        Me.coProcessorName.BackColor = System.Drawing.SystemColors.Window
        Me.coProcessorName.Code = Nothing
        Me.coProcessorName.DropDownListAlternativeDrawMode = False
        Me.coProcessorName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coProcessorName.Editable = False
        Me.coProcessorName.FitToGrid = False
        Me.coProcessorName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coProcessorName.FixLanguage = False
        Me.coProcessorName.HelpKeyword = Nothing
        Me.coProcessorName.HelpNamespace = Nothing
        Me.coProcessorName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coProcessorName.HelpString = Nothing
        Me.coProcessorName.LanguageBox = False
        Me.coProcessorName.Location = New System.Drawing.Point(650, 22)
        Me.coProcessorName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coProcessorName.Mark = False
        Me.coProcessorName.Name = "coProcessorName"
        Me.coProcessorName.NoTextSearchPatch = False
        Me.coProcessorName.OldName = ""
        Me.coProcessorName.PrimaryKey = False
        Me.coProcessorName.PrimaryKeyIndex = 0
        Me.coProcessorName.PrimayKeyList = False
        Me.coProcessorName.PrimayKeyListEmptyEntry = False
        Me.coProcessorName.ReadOnly = False
        Me.coProcessorName.ReducedEditable = False
        Me.coProcessorName.ShowHelp = False
        Me.coProcessorName.Size = New System.Drawing.Size(322, 23)
        Me.coProcessorName.SqlStatement = Nothing
        Me.coProcessorName.TabIndex = 15
        Me.coProcessorName.TextOnlyEditable = False
        Me.coProcessorName.ToolTipText = ""
        '
        'lbProcessorName
        '
        Me.lbProcessorName.Editable = False
        Me.lbProcessorName.FitToGrid = False
        Me.lbProcessorName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbProcessorName.FixLanguage = False
        Me.lbProcessorName.Glass = False
        Me.lbProcessorName.Heading = False
        Me.lbProcessorName.HelpKeyword = Nothing
        Me.lbProcessorName.HelpNamespace = Nothing
        Me.lbProcessorName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbProcessorName.HelpString = Nothing
        Me.lbProcessorName.Location = New System.Drawing.Point(499, 24)
        Me.lbProcessorName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbProcessorName.Mark = False
        Me.lbProcessorName.Name = "lbProcessorName"
        Me.lbProcessorName.ReducedEditable = False
        Me.lbProcessorName.ShowHelp = False
        Me.lbProcessorName.Size = New System.Drawing.Size(108, 18)
        Me.lbProcessorName.TabIndex = 14
        Me.lbProcessorName.Text = "Prozessoren"
        Me.lbProcessorName.TextOnlyEditable = False
        '
        'tpGraphic
        '
        Me.tpGraphic.Controls.Add(Me.frMonitor)
        Me.tpGraphic.Controls.Add(Me.frGpu)
        Me.tpGraphic.Location = New System.Drawing.Point(4, 24)
        Me.tpGraphic.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpGraphic.Name = "tpGraphic"
        Me.tpGraphic.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpGraphic.Size = New System.Drawing.Size(992, 518)
        Me.tpGraphic.TabIndex = 3
        Me.tpGraphic.Text = "Grafik"
        Me.tpGraphic.UseVisualStyleBackColor = True
        '
        'frMonitor
        '
        Me.frMonitor.Controls.Add(Me.lbZoom)
        Me.frMonitor.Controls.Add(Me.dfZoom)
        Me.frMonitor.Controls.Add(Me.dfMode)
        Me.frMonitor.Controls.Add(Me.lbMode)
        Me.frMonitor.Controls.Add(Me.lbDesktop)
        Me.frMonitor.Controls.Add(Me.coDesktop)
        Me.frMonitor.Controls.Add(Me.lbFontCount)
        Me.frMonitor.Controls.Add(Me.dfFontCount)
        Me.frMonitor.Controls.Add(Me.lbFonts)
        Me.frMonitor.Controls.Add(Me.coFonts)
        Me.frMonitor.Controls.Add(Me.cbGlass)
        Me.frMonitor.Controls.Add(Me.lbGlass)
        Me.frMonitor.Controls.Add(Me.dfPixelPerYLogicalInch)
        Me.frMonitor.Controls.Add(Me.lbPixelPerYLogicalInch)
        Me.frMonitor.Controls.Add(Me.dfPixelPerXLogicalInch)
        Me.frMonitor.Controls.Add(Me.lbPixelPerXLogicalInch)
        Me.frMonitor.Controls.Add(Me.dfMonitorManufacturer)
        Me.frMonitor.Controls.Add(Me.lbMonitorManufacturer)
        Me.frMonitor.Controls.Add(Me.dfMonitorType)
        Me.frMonitor.Controls.Add(Me.lbMonitorType)
        Me.frMonitor.Controls.Add(Me.dfMonitorDescription)
        Me.frMonitor.Controls.Add(Me.lbMonitorDescription)
        Me.frMonitor.Controls.Add(Me.dfDisplayFormat)
        Me.frMonitor.Controls.Add(Me.lbDisplayFormat)
        Me.frMonitor.Controls.Add(Me.lbVideoMode)
        Me.frMonitor.Controls.Add(Me.dfVideoMode)
        Me.frMonitor.Controls.Add(Me.cbWidthscreen)
        Me.frMonitor.Controls.Add(Me.lbWidthscreen)
        Me.frMonitor.Controls.Add(Me.cbEffects)
        Me.frMonitor.Controls.Add(Me.lbEffects)
        Me.frMonitor.Controls.Add(Me.cbFont)
        Me.frMonitor.Controls.Add(Me.lbFont)
        Me.frMonitor.Controls.Add(Me.cbHighContrast)
        Me.frMonitor.Controls.Add(Me.lbHighContrast)
        Me.frMonitor.Controls.Add(Me.dfVirtual)
        Me.frMonitor.Controls.Add(Me.lbVirtual)
        Me.frMonitor.Controls.Add(Me.dfMonitorCount)
        Me.frMonitor.Controls.Add(Me.lbMonitorCount)
        Me.frMonitor.Editable = False
        Me.frMonitor.FitToGrid = False
        Me.frMonitor.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frMonitor.FixLanguage = False
        Me.frMonitor.Glass = False
        Me.frMonitor.Location = New System.Drawing.Point(6, 265)
        Me.frMonitor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMonitor.Mark = False
        Me.frMonitor.Name = "frMonitor"
        Me.frMonitor.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frMonitor.ReducedEditable = False
        Me.frMonitor.Root = False
        Me.frMonitor.Size = New System.Drawing.Size(980, 243)
        Me.frMonitor.TabIndex = 1
        Me.frMonitor.TabStop = False
        Me.frMonitor.Text = "Monitor und Grafikeinstellungen"
        Me.frMonitor.TextOnlyEditable = False
        Me.frMonitor.TranslateDeleteQuestion = ""
        '
        'lbZoom
        '
        Me.lbZoom.Editable = False
        Me.lbZoom.FitToGrid = False
        Me.lbZoom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbZoom.FixLanguage = False
        Me.lbZoom.Glass = False
        Me.lbZoom.Heading = False
        Me.lbZoom.HelpKeyword = Nothing
        Me.lbZoom.HelpNamespace = Nothing
        Me.lbZoom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbZoom.HelpString = Nothing
        Me.lbZoom.Location = New System.Drawing.Point(780, 215)
        Me.lbZoom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbZoom.Mark = False
        Me.lbZoom.Name = "lbZoom"
        Me.lbZoom.ReducedEditable = False
        Me.lbZoom.ShowHelp = False
        Me.lbZoom.Size = New System.Drawing.Size(98, 18)
        Me.lbZoom.TabIndex = 36
        Me.lbZoom.Text = "Bildschirmzoom"
        Me.lbZoom.TextOnlyEditable = False
        '
        'dfZoom
        '
        Me.dfZoom.AutoTime = False
        Me.dfZoom.BackColor = System.Drawing.SystemColors.Control
        Me.dfZoom.Code = Nothing
        Me.dfZoom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfZoom.DataFieldType = Controls1.DataField.eFieldType.IntegerNumber
        Me.dfZoom.Editable = False
        Me.dfZoom.ErrorProvider = True
        Me.dfZoom.FieldType = Controls1.DataField.eFieldType2.IntegerNumber
        Me.dfZoom.FitToGrid = False
        Me.dfZoom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfZoom.FixLanguage = False
        Me.dfZoom.Format = ""
        Me.dfZoom.HelpKeyword = Nothing
        Me.dfZoom.HelpNamespace = Nothing
        Me.dfZoom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfZoom.HelpString = Nothing
        Me.dfZoom.Location = New System.Drawing.Point(890, 210)
        Me.dfZoom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfZoom.Mark = False
        Me.dfZoom.Mask = ""
        Me.dfZoom.MaxValue = 0.0R
        Me.dfZoom.MinValue = 0.0R
        Me.dfZoom.Name = "dfZoom"
        Me.dfZoom.OldName = ""
        Me.dfZoom.PrimaryKey = False
        Me.dfZoom.PrimaryKeyIndex = 0
        Me.dfZoom.ReadOnly = True
        Me.dfZoom.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfZoom.ReadOnlyField = True
        Me.dfZoom.ReducedEditable = False
        Me.dfZoom.ShowHelp = False
        Me.dfZoom.Size = New System.Drawing.Size(82, 23)
        Me.dfZoom.SubMask = ""
        Me.dfZoom.TabIndex = 37
        Me.dfZoom.TabStop = False
        Me.dfZoom.TextOnlyEditable = False
        Me.dfZoom.ToolTipText = ""
        Me.dfZoom.Valence = 0
        Me.dfZoom.Value = ""
        '
        'dfMode
        '
        Me.dfMode.AutoTime = False
        Me.dfMode.BackColor = System.Drawing.SystemColors.Control
        Me.dfMode.Code = Nothing
        Me.dfMode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfMode.DataFieldType = Controls1.DataField.eFieldType.IntegerNumber
        Me.dfMode.Editable = False
        Me.dfMode.ErrorProvider = True
        Me.dfMode.FieldType = Controls1.DataField.eFieldType2.IntegerNumber
        Me.dfMode.FitToGrid = False
        Me.dfMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfMode.FixLanguage = False
        Me.dfMode.Format = ""
        Me.dfMode.HelpKeyword = Nothing
        Me.dfMode.HelpNamespace = Nothing
        Me.dfMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfMode.HelpString = Nothing
        Me.dfMode.Location = New System.Drawing.Point(650, 212)
        Me.dfMode.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfMode.Mark = False
        Me.dfMode.Mask = ""
        Me.dfMode.MaxValue = 0.0R
        Me.dfMode.MinValue = 0.0R
        Me.dfMode.Name = "dfMode"
        Me.dfMode.OldName = ""
        Me.dfMode.PrimaryKey = False
        Me.dfMode.PrimaryKeyIndex = 0
        Me.dfMode.ReadOnly = True
        Me.dfMode.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfMode.ReadOnlyField = True
        Me.dfMode.ReducedEditable = False
        Me.dfMode.ShowHelp = False
        Me.dfMode.Size = New System.Drawing.Size(123, 23)
        Me.dfMode.SubMask = ""
        Me.dfMode.TabIndex = 35
        Me.dfMode.TabStop = False
        Me.dfMode.TextOnlyEditable = False
        Me.dfMode.ToolTipText = ""
        Me.dfMode.Valence = 0
        Me.dfMode.Value = ""
        '
        'lbMode
        '
        Me.lbMode.Editable = False
        Me.lbMode.FitToGrid = False
        Me.lbMode.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbMode.FixLanguage = False
        Me.lbMode.Glass = False
        Me.lbMode.Heading = False
        Me.lbMode.HelpKeyword = Nothing
        Me.lbMode.HelpNamespace = Nothing
        Me.lbMode.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbMode.HelpString = Nothing
        Me.lbMode.Location = New System.Drawing.Point(499, 215)
        Me.lbMode.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbMode.Mark = False
        Me.lbMode.Name = "lbMode"
        Me.lbMode.ReducedEditable = False
        Me.lbMode.ShowHelp = False
        Me.lbMode.Size = New System.Drawing.Size(141, 18)
        Me.lbMode.TabIndex = 34
        Me.lbMode.Text = "Betriebsmodus"
        Me.lbMode.TextOnlyEditable = False
        '
        'lbDesktop
        '
        Me.lbDesktop.Editable = False
        Me.lbDesktop.FitToGrid = False
        Me.lbDesktop.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDesktop.FixLanguage = False
        Me.lbDesktop.Glass = False
        Me.lbDesktop.Heading = False
        Me.lbDesktop.HelpKeyword = Nothing
        Me.lbDesktop.HelpNamespace = Nothing
        Me.lbDesktop.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDesktop.HelpString = Nothing
        Me.lbDesktop.Location = New System.Drawing.Point(7, 215)
        Me.lbDesktop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDesktop.Mark = False
        Me.lbDesktop.Name = "lbDesktop"
        Me.lbDesktop.ReducedEditable = False
        Me.lbDesktop.ShowHelp = False
        Me.lbDesktop.Size = New System.Drawing.Size(141, 18)
        Me.lbDesktop.TabIndex = 16
        Me.lbDesktop.Text = "Monitor-Anordnung"
        Me.lbDesktop.TextOnlyEditable = False
        '
        'coDesktop
        '
        Me.coDesktop.AutoCompleteInList = False
        Me.coDesktop.BackColor = System.Drawing.SystemColors.Window
        Me.coDesktop.Code = Nothing
        Me.coDesktop.DropDownListAlternativeDrawMode = False
        Me.coDesktop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDesktop.Editable = False
        Me.coDesktop.FitToGrid = False
    End Sub

End Class
