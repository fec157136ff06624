Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.dfFirewall.BackColor = System.Drawing.SystemColors.Control
        Me.dfFirewall.Code = Nothing
        Me.dfFirewall.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfFirewall.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfFirewall.Editable = False
        Me.dfFirewall.ErrorProvider = True
        Me.dfFirewall.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfFirewall.FitToGrid = False
        Me.dfFirewall.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfFirewall.FixLanguage = False
        Me.dfFirewall.Format = ""
        Me.dfFirewall.HelpKeyword = Nothing
        Me.dfFirewall.HelpNamespace = Nothing
        Me.dfFirewall.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfFirewall.HelpString = Nothing
        Me.dfFirewall.Location = New System.Drawing.Point(650, 119)
        Me.dfFirewall.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfFirewall.Mark = False
        Me.dfFirewall.Mask = ""
        Me.dfFirewall.MaxValue = 0.0R
        Me.dfFirewall.MinValue = 0.0R
        Me.dfFirewall.Name = "dfFirewall"
        Me.dfFirewall.OldName = ""
        Me.dfFirewall.PrimaryKey = False
        Me.dfFirewall.PrimaryKeyIndex = 0
        Me.dfFirewall.ReadOnly = True
        Me.dfFirewall.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfFirewall.ReadOnlyField = True
        Me.dfFirewall.ReducedEditable = False
        Me.dfFirewall.ShowHelp = False
        Me.dfFirewall.Size = New System.Drawing.Size(322, 23)
        Me.dfFirewall.SubMask = ""
        Me.dfFirewall.TabIndex = 15
        Me.dfFirewall.TabStop = False
        Me.dfFirewall.TextOnlyEditable = False
        Me.dfFirewall.ToolTipText = ""
        Me.dfFirewall.Valence = 0
        Me.dfFirewall.Value = ""
        '
        'lbFirewall
        '
        Me.lbFirewall.Editable = False
        Me.lbFirewall.FitToGrid = False
        Me.lbFirewall.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFirewall.FixLanguage = False
        Me.lbFirewall.Glass = False
        Me.lbFirewall.Heading = False
        Me.lbFirewall.HelpKeyword = Nothing
        Me.lbFirewall.HelpNamespace = Nothing
        Me.lbFirewall.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFirewall.HelpString = Nothing
        Me.lbFirewall.Location = New System.Drawing.Point(499, 122)
        Me.lbFirewall.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbFirewall.Mark = False
        Me.lbFirewall.Name = "lbFirewall"
        Me.lbFirewall.ReducedEditable = False
        Me.lbFirewall.ShowHelp = False
        Me.lbFirewall.Size = New System.Drawing.Size(141, 18)
        Me.lbFirewall.TabIndex = 14
        Me.lbFirewall.Text = "Windows Firewall"
        Me.lbFirewall.TextOnlyEditable = False
        '
        'cbActiveNetwork
        '
        Me.cbActiveNetwork.AutoCheck = False
        Me.cbActiveNetwork.AutoSize = True
        Me.cbActiveNetwork.Code = Nothing
        Me.cbActiveNetwork.Editable = False
        Me.cbActiveNetwork.FitToGrid = False
        Me.cbActiveNetwork.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbActiveNetwork.FixLanguage = False
        Me.cbActiveNetwork.Glass = False
        Me.cbActiveNetwork.HelpKeyword = Nothing
        Me.cbActiveNetwork.HelpNamespace = Nothing
        Me.cbActiveNetwork.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbActiveNetwork.HelpString = Nothing
        Me.cbActiveNetwork.Location = New System.Drawing.Point(650, 28)
        Me.cbActiveNetwork.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbActiveNetwork.Mark = False
        Me.cbActiveNetwork.Name = "cbActiveNetwork"
        Me.cbActiveNetwork.OldName = ""
        Me.cbActiveNetwork.ReducedEditable = False
        Me.cbActiveNetwork.ShowHelp = False
        Me.cbActiveNetwork.Size = New System.Drawing.Size(15, 14)
        Me.cbActiveNetwork.TabIndex = 9
        Me.cbActiveNetwork.TextOnlyEditable = False
        Me.cbActiveNetwork.ToolTipText = ""
        Me.cbActiveNetwork.UseVisualStyleBackColor = True
        '
        'coNAIPAddress
        '
        Me.coNAIPAddress.AutoCompleteInList = False
        Me.coNAIPAddress.BackColor = System.Drawing.SystemColors.Window
        Me.coNAIPAddress.Code = Nothing
        Me.coNAIPAddress.DropDownListAlternativeDrawMode = False
        Me.coNAIPAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNAIPAddress.Editable = False
        Me.coNAIPAddress.FitToGrid = False
        Me.coNAIPAddress.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNAIPAddress.FixLanguage = False
        Me.coNAIPAddress.HelpKeyword = Nothing
        Me.coNAIPAddress.HelpNamespace = Nothing
        Me.coNAIPAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNAIPAddress.HelpString = Nothing
        Me.coNAIPAddress.LanguageBox = False
        Me.coNAIPAddress.Location = New System.Drawing.Point(155, 87)
        Me.coNAIPAddress.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coNAIPAddress.Mark = False
        Me.coNAIPAddress.Name = "coNAIPAddress"
        Me.coNAIPAddress.NoTextSearchPatch = False
        Me.coNAIPAddress.OldName = ""
        Me.coNAIPAddress.PrimaryKey = False
        Me.coNAIPAddress.PrimaryKeyIndex = 0
        Me.coNAIPAddress.PrimayKeyList = False
        Me.coNAIPAddress.PrimayKeyListEmptyEntry = False
        Me.coNAIPAddress.ReadOnly = False
        Me.coNAIPAddress.ReducedEditable = False
        Me.coNAIPAddress.ShowHelp = False
        Me.coNAIPAddress.Size = New System.Drawing.Size(322, 23)
        Me.coNAIPAddress.SqlStatement = Nothing
        Me.coNAIPAddress.TabIndex = 5
        Me.coNAIPAddress.TextOnlyEditable = False
        Me.coNAIPAddress.ToolTipText = ""
        '
        'lbNAIPAddress
        '
        Me.lbNAIPAddress.Editable = False
        Me.lbNAIPAddress.FitToGrid = False
        Me.lbNAIPAddress.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNAIPAddress.FixLanguage = False
        Me.lbNAIPAddress.Glass = False
        Me.lbNAIPAddress.Heading = False
        Me.lbNAIPAddress.HelpKeyword = Nothing
        Me.lbNAIPAddress.HelpNamespace = Nothing
        Me.lbNAIPAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNAIPAddress.HelpString = Nothing
        Me.lbNAIPAddress.Location = New System.Drawing.Point(7, 92)
        Me.lbNAIPAddress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNAIPAddress.Mark = False
        Me.lbNAIPAddress.Name = "lbNAIPAddress"
        Me.lbNAIPAddress.ReducedEditable = False
        Me.lbNAIPAddress.ShowHelp = False
        Me.lbNAIPAddress.Size = New System.Drawing.Size(141, 18)
        Me.lbNAIPAddress.TabIndex = 4
        Me.lbNAIPAddress.Text = "IP-Adressen"
        Me.lbNAIPAddress.TextOnlyEditable = False
        '
        'lbActiveNetwork
        '
        Me.lbActiveNetwork.Editable = False
        Me.lbActiveNetwork.FitToGrid = False
        Me.lbActiveNetwork.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbActiveNetwork.FixLanguage = False
        Me.lbActiveNetwork.Glass = False
        Me.lbActiveNetwork.Heading = False
        Me.lbActiveNetwork.HelpKeyword = Nothing
        Me.lbActiveNetwork.HelpNamespace = Nothing
        Me.lbActiveNetwork.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbActiveNetwork.HelpString = Nothing
        Me.lbActiveNetwork.Location = New System.Drawing.Point(499, 28)
        Me.lbActiveNetwork.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbActiveNetwork.Mark = False
        Me.lbActiveNetwork.Name = "lbActiveNetwork"
        Me.lbActiveNetwork.ReducedEditable = False
        Me.lbActiveNetwork.ShowHelp = False
        Me.lbActiveNetwork.Size = New System.Drawing.Size(141, 18)
        Me.lbActiveNetwork.TabIndex = 8
        Me.lbActiveNetwork.Text = "Aktive Verbindung"
        Me.lbActiveNetwork.TextOnlyEditable = False
        '
        'coNAMACAddress
        '
        Me.coNAMACAddress.AutoCompleteInList = False
        Me.coNAMACAddress.BackColor = System.Drawing.SystemColors.Window
        Me.coNAMACAddress.Code = Nothing
        Me.coNAMACAddress.DropDownListAlternativeDrawMode = False
        Me.coNAMACAddress.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNAMACAddress.Editable = False
        Me.coNAMACAddress.FitToGrid = False
        Me.coNAMACAddress.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNAMACAddress.FixLanguage = False
        Me.coNAMACAddress.HelpKeyword = Nothing
        Me.coNAMACAddress.HelpNamespace = Nothing
        Me.coNAMACAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNAMACAddress.HelpString = Nothing
        Me.coNAMACAddress.LanguageBox = False
        Me.coNAMACAddress.Location = New System.Drawing.Point(650, 87)
        Me.coNAMACAddress.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coNAMACAddress.Mark = False
        Me.coNAMACAddress.Name = "coNAMACAddress"
        Me.coNAMACAddress.NoTextSearchPatch = False
        Me.coNAMACAddress.OldName = ""
        Me.coNAMACAddress.PrimaryKey = False
        Me.coNAMACAddress.PrimaryKeyIndex = 0
        Me.coNAMACAddress.PrimayKeyList = False
        Me.coNAMACAddress.PrimayKeyListEmptyEntry = False
        Me.coNAMACAddress.ReadOnly = False
        Me.coNAMACAddress.ReducedEditable = False
        Me.coNAMACAddress.ShowHelp = False
        Me.coNAMACAddress.Size = New System.Drawing.Size(322, 23)
        Me.coNAMACAddress.SqlStatement = Nothing
        Me.coNAMACAddress.TabIndex = 13
        Me.coNAMACAddress.TextOnlyEditable = False
        Me.coNAMACAddress.ToolTipText = ""
        '
        'lbNAMACAddress
        '
        Me.lbNAMACAddress.Editable = False
        Me.lbNAMACAddress.FitToGrid = False
        Me.lbNAMACAddress.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNAMACAddress.FixLanguage = False
        Me.lbNAMACAddress.Glass = False
        Me.lbNAMACAddress.Heading = False
        Me.lbNAMACAddress.HelpKeyword = Nothing
        Me.lbNAMACAddress.HelpNamespace = Nothing
        Me.lbNAMACAddress.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNAMACAddress.HelpString = Nothing
        Me.lbNAMACAddress.Location = New System.Drawing.Point(499, 90)
        Me.lbNAMACAddress.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNAMACAddress.Mark = False
        Me.lbNAMACAddress.Name = "lbNAMACAddress"
        Me.lbNAMACAddress.ReducedEditable = False
        Me.lbNAMACAddress.ShowHelp = False
        Me.lbNAMACAddress.Size = New System.Drawing.Size(108, 18)
        Me.lbNAMACAddress.TabIndex = 12
        Me.lbNAMACAddress.Text = "MAC-Adressen"
        Me.lbNAMACAddress.TextOnlyEditable = False
        '
        'coNAAdapterType
        '
        Me.coNAAdapterType.AutoCompleteInList = False
        Me.coNAAdapterType.BackColor = System.Drawing.SystemColors.Window
        Me.coNAAdapterType.Code = Nothing
        Me.coNAAdapterType.DropDownListAlternativeDrawMode = False
        Me.coNAAdapterType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNAAdapterType.Editable = False
        Me.coNAAdapterType.FitToGrid = False
        Me.coNAAdapterType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNAAdapterType.FixLanguage = False
        Me.coNAAdapterType.HelpKeyword = Nothing
        Me.coNAAdapterType.HelpNamespace = Nothing
        Me.coNAAdapterType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNAAdapterType.HelpString = Nothing
        Me.coNAAdapterType.LanguageBox = False
        Me.coNAAdapterType.Location = New System.Drawing.Point(155, 55)
        Me.coNAAdapterType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coNAAdapterType.Mark = False
        Me.coNAAdapterType.Name = "coNAAdapterType"
        Me.coNAAdapterType.NoTextSearchPatch = False
        Me.coNAAdapterType.OldName = ""
        Me.coNAAdapterType.PrimaryKey = False
        Me.coNAAdapterType.PrimaryKeyIndex = 0
        Me.coNAAdapterType.PrimayKeyList = False
        Me.coNAAdapterType.PrimayKeyListEmptyEntry = False
        Me.coNAAdapterType.ReadOnly = False
        Me.coNAAdapterType.ReducedEditable = False
        Me.coNAAdapterType.ShowHelp = False
        Me.coNAAdapterType.Size = New System.Drawing.Size(322, 23)
        Me.coNAAdapterType.SqlStatement = Nothing
        Me.coNAAdapterType.TabIndex = 3
        Me.coNAAdapterType.TextOnlyEditable = False
        Me.coNAAdapterType.ToolTipText = ""
        '
        'lbNAAdapterType
        '
        Me.lbNAAdapterType.Editable = False
        Me.lbNAAdapterType.FitToGrid = False
        Me.lbNAAdapterType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNAAdapterType.FixLanguage = False
        Me.lbNAAdapterType.Glass = False
        Me.lbNAAdapterType.Heading = False
        Me.lbNAAdapterType.HelpKeyword = Nothing
        Me.lbNAAdapterType.HelpNamespace = Nothing
        Me.lbNAAdapterType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNAAdapterType.HelpString = Nothing
        Me.lbNAAdapterType.Location = New System.Drawing.Point(7, 61)
        Me.lbNAAdapterType.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNAAdapterType.Mark = False
        Me.lbNAAdapterType.Name = "lbNAAdapterType"
        Me.lbNAAdapterType.ReducedEditable = False
        Me.lbNAAdapterType.ShowHelp = False
        Me.lbNAAdapterType.Size = New System.Drawing.Size(108, 18)
        Me.lbNAAdapterType.TabIndex = 2
        Me.lbNAAdapterType.Text = "Typen"
        Me.lbNAAdapterType.TextOnlyEditable = False
        '
        'coNAManufacturer
        '
        Me.coNAManufacturer.AutoCompleteInList = False
        Me.coNAManufacturer.BackColor = System.Drawing.SystemColors.Window
        Me.coNAManufacturer.Code = Nothing
        Me.coNAManufacturer.DropDownListAlternativeDrawMode = False
        Me.coNAManufacturer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNAManufacturer.Editable = False
        Me.coNAManufacturer.FitToGrid = False
        Me.coNAManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNAManufacturer.FixLanguage = False
        Me.coNAManufacturer.HelpKeyword = Nothing
        Me.coNAManufacturer.HelpNamespace = Nothing
        Me.coNAManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNAManufacturer.HelpString = Nothing
        Me.coNAManufacturer.LanguageBox = False
        Me.coNAManufacturer.Location = New System.Drawing.Point(650, 55)
        Me.coNAManufacturer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coNAManufacturer.Mark = False
        Me.coNAManufacturer.Name = "coNAManufacturer"
        Me.coNAManufacturer.NoTextSearchPatch = False
        Me.coNAManufacturer.OldName = ""
        Me.coNAManufacturer.PrimaryKey = False
        Me.coNAManufacturer.PrimaryKeyIndex = 0
        Me.coNAManufacturer.PrimayKeyList = False
        Me.coNAManufacturer.PrimayKeyListEmptyEntry = False
        Me.coNAManufacturer.ReadOnly = False
        Me.coNAManufacturer.ReducedEditable = False
        Me.coNAManufacturer.ShowHelp = False
        Me.coNAManufacturer.Size = New System.Drawing.Size(322, 23)
        Me.coNAManufacturer.SqlStatement = Nothing
        Me.coNAManufacturer.TabIndex = 11
        Me.coNAManufacturer.TextOnlyEditable = False
        Me.coNAManufacturer.ToolTipText = ""
        '
        'lbNAManufacturer
        '
        Me.lbNAManufacturer.Editable = False
        Me.lbNAManufacturer.FitToGrid = False
        Me.lbNAManufacturer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNAManufacturer.FixLanguage = False
        Me.lbNAManufacturer.Glass = False
        Me.lbNAManufacturer.Heading = False
        Me.lbNAManufacturer.HelpKeyword = Nothing
        Me.lbNAManufacturer.HelpNamespace = Nothing
        Me.lbNAManufacturer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNAManufacturer.HelpString = Nothing
        Me.lbNAManufacturer.Location = New System.Drawing.Point(499, 59)
        Me.lbNAManufacturer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNAManufacturer.Mark = False
        Me.lbNAManufacturer.Name = "lbNAManufacturer"
        Me.lbNAManufacturer.ReducedEditable = False
        Me.lbNAManufacturer.ShowHelp = False
        Me.lbNAManufacturer.Size = New System.Drawing.Size(108, 18)
        Me.lbNAManufacturer.TabIndex = 10
        Me.lbNAManufacturer.Text = "Hersteller"
        Me.lbNAManufacturer.TextOnlyEditable = False
        '
        'coNAProductName
        '
        Me.coNAProductName.AutoCompleteInList = False
        Me.coNAProductName.BackColor = System.Drawing.SystemColors.Window
        Me.coNAProductName.Code = Nothing
        Me.coNAProductName.DropDownListAlternativeDrawMode = False
        Me.coNAProductName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNAProductName.Editable = False
        Me.coNAProductName.FitToGrid = False
        Me.coNAProductName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNAProductName.FixLanguage = False
        Me.coNAProductName.HelpKeyword = Nothing
        Me.coNAProductName.HelpNamespace = Nothing
        Me.coNAProductName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNAProductName.HelpString = Nothing
        Me.coNAProductName.LanguageBox = False
        Me.coNAProductName.Location = New System.Drawing.Point(155, 24)
        Me.coNAProductName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coNAProductName.Mark = False
        Me.coNAProductName.Name = "coNAProductName"
        Me.coNAProductName.NoTextSearchPatch = False
        Me.coNAProductName.OldName = ""
        Me.coNAProductName.PrimaryKey = False
        Me.coNAProductName.PrimaryKeyIndex = 0
        Me.coNAProductName.PrimayKeyList = False
        Me.coNAProductName.PrimayKeyListEmptyEntry = False
        Me.coNAProductName.ReadOnly = False
        Me.coNAProductName.ReducedEditable = False
        Me.coNAProductName.ShowHelp = False
        Me.coNAProductName.Size = New System.Drawing.Size(322, 23)
        Me.coNAProductName.SqlStatement = Nothing
        Me.coNAProductName.TabIndex = 1
        Me.coNAProductName.TextOnlyEditable = False
        Me.coNAProductName.ToolTipText = ""
        '
        'lbNAProductName
        '
        Me.lbNAProductName.Editable = False
        Me.lbNAProductName.FitToGrid = False
        Me.lbNAProductName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNAProductName.FixLanguage = False
        Me.lbNAProductName.Glass = False
        Me.lbNAProductName.Heading = False
        Me.lbNAProductName.HelpKeyword = Nothing
        Me.lbNAProductName.HelpNamespace = Nothing
        Me.lbNAProductName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNAProductName.HelpString = Nothing
        Me.lbNAProductName.Location = New System.Drawing.Point(7, 30)
        Me.lbNAProductName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNAProductName.Mark = False
        Me.lbNAProductName.Name = "lbNAProductName"
        Me.lbNAProductName.ReducedEditable = False
        Me.lbNAProductName.ShowHelp = False
        Me.lbNAProductName.Size = New System.Drawing.Size(108, 18)
        Me.lbNAProductName.TabIndex = 0
        Me.lbNAProductName.Text = "Netzwerkkarten"
        Me.lbNAProductName.TextOnlyEditable = False
        '
        'dfDomain
        '
        Me.dfDomain.AutoTime = False
        Me.dfDomain.BackColor = System.Drawing.SystemColors.Control
        Me.dfDomain.Code = Nothing
        Me.dfDomain.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDomain.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfDomain.Editable = False
        Me.dfDomain.ErrorProvider = True
        Me.dfDomain.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfDomain.FitToGrid = False
        Me.dfDomain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDomain.FixLanguage = False
        Me.dfDomain.Format = ""
        Me.dfDomain.HelpKeyword = Nothing
        Me.dfDomain.HelpNamespace = Nothing
        Me.dfDomain.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDomain.HelpString = Nothing
        Me.dfDomain.Location = New System.Drawing.Point(155, 119)
        Me.dfDomain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDomain.Mark = False
        Me.dfDomain.Mask = ""
        Me.dfDomain.MaxValue = 0.0R
        Me.dfDomain.MinValue = 0.0R
        Me.dfDomain.Name = "dfDomain"
        Me.dfDomain.OldName = ""
        Me.dfDomain.PrimaryKey = False
        Me.dfDomain.PrimaryKeyIndex = 0
        Me.dfDomain.ReadOnly = True
        Me.dfDomain.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDomain.ReadOnlyField = True
        Me.dfDomain.ReducedEditable = False
        Me.dfDomain.ShowHelp = False
        Me.dfDomain.Size = New System.Drawing.Size(322, 23)
        Me.dfDomain.SubMask = ""
        Me.dfDomain.TabIndex = 7
        Me.dfDomain.TabStop = False
        Me.dfDomain.TextOnlyEditable = False
        Me.dfDomain.ToolTipText = ""
        Me.dfDomain.Valence = 0
        Me.dfDomain.Value = ""
        '
        'lbDomain
        '
        Me.lbDomain.Editable = False
        Me.lbDomain.FitToGrid = False
        Me.lbDomain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDomain.FixLanguage = False
        Me.lbDomain.Glass = False
        Me.lbDomain.Heading = False
        Me.lbDomain.HelpKeyword = Nothing
        Me.lbDomain.HelpNamespace = Nothing
        Me.lbDomain.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDomain.HelpString = Nothing
        Me.lbDomain.Location = New System.Drawing.Point(7, 122)
        Me.lbDomain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDomain.Mark = False
        Me.lbDomain.Name = "lbDomain"
        Me.lbDomain.ReducedEditable = False
        Me.lbDomain.ShowHelp = False
        Me.lbDomain.Size = New System.Drawing.Size(144, 18)
        Me.lbDomain.TabIndex = 0
        Me.lbDomain.Text = "Domain"
        Me.lbDomain.TextOnlyEditable = False
        '
        'dfNetworkSend6
        '
        Me.dfNetworkSend6.AutoTime = False
        Me.dfNetworkSend6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkSend6.Code = Nothing
        Me.dfNetworkSend6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkSend6.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfNetworkSend6.Editable = False
        Me.dfNetworkSend6.ErrorProvider = True
        Me.dfNetworkSend6.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfNetworkSend6.FitToGrid = False
        Me.dfNetworkSend6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkSend6.FixLanguage = False
        Me.dfNetworkSend6.Format = ""
        Me.dfNetworkSend6.HelpKeyword = Nothing
        Me.dfNetworkSend6.HelpNamespace = Nothing
        Me.dfNetworkSend6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkSend6.HelpString = Nothing
        Me.dfNetworkSend6.Location = New System.Drawing.Point(155, 50)
        Me.dfNetworkSend6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkSend6.Mark = False
        Me.dfNetworkSend6.Mask = ""
        Me.dfNetworkSend6.MaxValue = 0.0R
        Me.dfNetworkSend6.MinValue = 0.0R
        Me.dfNetworkSend6.Name = "dfNetworkSend6"
        Me.dfNetworkSend6.OldName = ""
        Me.dfNetworkSend6.PrimaryKey = False
        Me.dfNetworkSend6.PrimaryKeyIndex = 0
        Me.dfNetworkSend6.ReadOnly = True
        Me.dfNetworkSend6.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkSend6.ReadOnlyField = True
        Me.dfNetworkSend6.ReducedEditable = False
        Me.dfNetworkSend6.ShowHelp = False
        Me.dfNetworkSend6.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkSend6.SubMask = ""
        Me.dfNetworkSend6.TabIndex = 5
        Me.dfNetworkSend6.TabStop = False
        Me.dfNetworkSend6.TextOnlyEditable = False
        Me.dfNetworkSend6.ToolTipText = ""
        Me.dfNetworkSend6.Valence = 0
        Me.dfNetworkSend6.Value = ""
        '
        'dfNetworkReceived6
        '
        Me.dfNetworkReceived6.AutoTime = False
        Me.dfNetworkReceived6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkReceived6.Code = Nothing
        Me.dfNetworkReceived6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkReceived6.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfNetworkReceived6.Editable = False
        Me.dfNetworkReceived6.ErrorProvider = True
        Me.dfNetworkReceived6.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfNetworkReceived6.FitToGrid = False
        Me.dfNetworkReceived6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkReceived6.FixLanguage = False
        Me.dfNetworkReceived6.Format = ""
        Me.dfNetworkReceived6.HelpKeyword = Nothing
        Me.dfNetworkReceived6.HelpNamespace = Nothing
        Me.dfNetworkReceived6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkReceived6.HelpString = Nothing
        Me.dfNetworkReceived6.Location = New System.Drawing.Point(155, 20)
        Me.dfNetworkReceived6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkReceived6.Mark = False
        Me.dfNetworkReceived6.Mask = ""
        Me.dfNetworkReceived6.MaxValue = 0.0R
        Me.dfNetworkReceived6.MinValue = 0.0R
        Me.dfNetworkReceived6.Name = "dfNetworkReceived6"
        Me.dfNetworkReceived6.OldName = ""
        Me.dfNetworkReceived6.PrimaryKey = False
        Me.dfNetworkReceived6.PrimaryKeyIndex = 0
        Me.dfNetworkReceived6.ReadOnly = True
        Me.dfNetworkReceived6.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkReceived6.ReadOnlyField = True
        Me.dfNetworkReceived6.ReducedEditable = False
        Me.dfNetworkReceived6.ShowHelp = False
        Me.dfNetworkReceived6.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkReceived6.SubMask = ""
        Me.dfNetworkReceived6.TabIndex = 1
        Me.dfNetworkReceived6.TabStop = False
        Me.dfNetworkReceived6.TextOnlyEditable = False
        Me.dfNetworkReceived6.ToolTipText = ""
        Me.dfNetworkReceived6.Valence = 0
        Me.dfNetworkReceived6.Value = ""
        '
        'dfNetworkSent
        '
        Me.dfNetworkSent.AutoTime = False
        Me.dfNetworkSent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkSent.Code = Nothing
        Me.dfNetworkSent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkSent.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfNetworkSent.Editable = False
        Me.dfNetworkSent.ErrorProvider = True
        Me.dfNetworkSent.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfNetworkSent.FitToGrid = False
        Me.dfNetworkSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkSent.FixLanguage = False
        Me.dfNetworkSent.Format = ""
        Me.dfNetworkSent.HelpKeyword = Nothing
        Me.dfNetworkSent.HelpNamespace = Nothing
        Me.dfNetworkSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkSent.HelpString = Nothing
        Me.dfNetworkSent.Location = New System.Drawing.Point(155, 50)
        Me.dfNetworkSent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkSent.Mark = False
        Me.dfNetworkSent.Mask = ""
        Me.dfNetworkSent.MaxValue = 0.0R
        Me.dfNetworkSent.MinValue = 0.0R
        Me.dfNetworkSent.Name = "dfNetworkSent"
        Me.dfNetworkSent.OldName = ""
        Me.dfNetworkSent.PrimaryKey = False
        Me.dfNetworkSent.PrimaryKeyIndex = 0
        Me.dfNetworkSent.ReadOnly = True
        Me.dfNetworkSent.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkSent.ReadOnlyField = True
        Me.dfNetworkSent.ReducedEditable = False
        Me.dfNetworkSent.ShowHelp = False
        Me.dfNetworkSent.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkSent.SubMask = ""
        Me.dfNetworkSent.TabIndex = 5
        Me.dfNetworkSent.TabStop = False
        Me.dfNetworkSent.TextOnlyEditable = False
        Me.dfNetworkSent.ToolTipText = ""
        Me.dfNetworkSent.Valence = 0
        Me.dfNetworkSent.Value = ""
        '
        'lbNetworkSentTcp4
        '
        Me.lbNetworkSentTcp4.Editable = False
        Me.lbNetworkSentTcp4.FitToGrid = False
        Me.lbNetworkSentTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkSentTcp4.FixLanguage = False
        Me.lbNetworkSentTcp4.Glass = False
        Me.lbNetworkSentTcp4.Heading = False
        Me.lbNetworkSentTcp4.HelpKeyword = Nothing
        Me.lbNetworkSentTcp4.HelpNamespace = Nothing
        Me.lbNetworkSentTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkSentTcp4.HelpString = Nothing
        Me.lbNetworkSentTcp4.Location = New System.Drawing.Point(7, 52)
        Me.lbNetworkSentTcp4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkSentTcp4.Mark = False
        Me.lbNetworkSentTcp4.Name = "lbNetworkSentTcp4"
        Me.lbNetworkSentTcp4.ReducedEditable = False
        Me.lbNetworkSentTcp4.ShowHelp = False
        Me.lbNetworkSentTcp4.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkSentTcp4.TabIndex = 4
        Me.lbNetworkSentTcp4.Text = "Ausgehende Pakete/s"
        Me.lbNetworkSentTcp4.TextOnlyEditable = False
        '
        'dfNetworkReceived
        '
        Me.dfNetworkReceived.AutoTime = False
        Me.dfNetworkReceived.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkReceived.Code = Nothing
        Me.dfNetworkReceived.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkReceived.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfNetworkReceived.Editable = False
        Me.dfNetworkReceived.ErrorProvider = True
        Me.dfNetworkReceived.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfNetworkReceived.FitToGrid = False
        Me.dfNetworkReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkReceived.FixLanguage = False
        Me.dfNetworkReceived.Format = ""
        Me.dfNetworkReceived.HelpKeyword = Nothing
        Me.dfNetworkReceived.HelpNamespace = Nothing
        Me.dfNetworkReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkReceived.HelpString = Nothing
        Me.dfNetworkReceived.Location = New System.Drawing.Point(155, 20)
        Me.dfNetworkReceived.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkReceived.Mark = False
        Me.dfNetworkReceived.Mask = ""
        Me.dfNetworkReceived.MaxValue = 0.0R
        Me.dfNetworkReceived.MinValue = 0.0R
        Me.dfNetworkReceived.Name = "dfNetworkReceived"
        Me.dfNetworkReceived.OldName = ""
        Me.dfNetworkReceived.PrimaryKey = False
        Me.dfNetworkReceived.PrimaryKeyIndex = 0
        Me.dfNetworkReceived.ReadOnly = True
        Me.dfNetworkReceived.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkReceived.ReadOnlyField = True
        Me.dfNetworkReceived.ReducedEditable = False
        Me.dfNetworkReceived.ShowHelp = False
        Me.dfNetworkReceived.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkReceived.SubMask = ""
        Me.dfNetworkReceived.TabIndex = 1
        Me.dfNetworkReceived.TabStop = False
        Me.dfNetworkReceived.TextOnlyEditable = False
        Me.dfNetworkReceived.ToolTipText = ""
        Me.dfNetworkReceived.Valence = 0
        Me.dfNetworkReceived.Value = ""
        '
        'lbNetworkReceivedTcp4
        '
        Me.lbNetworkReceivedTcp4.Editable = False
        Me.lbNetworkReceivedTcp4.FitToGrid = False
        Me.lbNetworkReceivedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkReceivedTcp4.FixLanguage = False
        Me.lbNetworkReceivedTcp4.Glass = False
        Me.lbNetworkReceivedTcp4.Heading = False
        Me.lbNetworkReceivedTcp4.HelpKeyword = Nothing
        Me.lbNetworkReceivedTcp4.HelpNamespace = Nothing
        Me.lbNetworkReceivedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkReceivedTcp4.HelpString = Nothing
        Me.lbNetworkReceivedTcp4.Location = New System.Drawing.Point(7, 22)
        Me.lbNetworkReceivedTcp4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkReceivedTcp4.Mark = False
        Me.lbNetworkReceivedTcp4.Name = "lbNetworkReceivedTcp4"
        Me.lbNetworkReceivedTcp4.ReducedEditable = False
        Me.lbNetworkReceivedTcp4.ShowHelp = False
        Me.lbNetworkReceivedTcp4.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkReceivedTcp4.TabIndex = 0
        Me.lbNetworkReceivedTcp4.Text = "Eingehende Pakete/s"
        Me.lbNetworkReceivedTcp4.TextOnlyEditable = False
        '
        'frEnergy
        '
        Me.frEnergy.Controls.Add(Me.lbBatteryChargeStatus)
        Me.frEnergy.Controls.Add(Me.dfBatteryChargeStatus)
        Me.frEnergy.Controls.Add(Me.dfBatteryLifeRemaining)
        Me.frEnergy.Controls.Add(Me.lbBatteryLifeRemaining)
        Me.frEnergy.Controls.Add(Me.dfBatteryFullLifetime)
        Me.frEnergy.Controls.Add(Me.lbBatteryFullLifetime)
        Me.frEnergy.Controls.Add(Me.lbStat)
        Me.frEnergy.Controls.Add(Me.prbStat)
        Me.frEnergy.Controls.Add(Me.dfPowerLineStatus)
        Me.frEnergy.Controls.Add(Me.lbPowerLineStatus)
        Me.frEnergy.Editable = False
        Me.frEnergy.FitToGrid = False
        Me.frEnergy.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frEnergy.FixLanguage = False
        Me.frEnergy.Glass = False
        Me.frEnergy.Location = New System.Drawing.Point(14, 590)
        Me.frEnergy.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frEnergy.Mark = False
        Me.frEnergy.Name = "frEnergy"
        Me.frEnergy.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frEnergy.ReducedEditable = False
        Me.frEnergy.Root = False
        Me.frEnergy.Size = New System.Drawing.Size(980, 91)
        Me.frEnergy.TabIndex = 2
        Me.frEnergy.TabStop = False
        Me.frEnergy.Text = "Energiestatus"
        Me.frEnergy.TextOnlyEditable = False
        Me.frEnergy.TranslateDeleteQuestion = ""
        '
        'lbBatteryChargeStatus
        '
        Me.lbBatteryChargeStatus.Editable = False
        Me.lbBatteryChargeStatus.FitToGrid = False
        Me.lbBatteryChargeStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBatteryChargeStatus.FixLanguage = False
        Me.lbBatteryChargeStatus.Glass = False
        Me.lbBatteryChargeStatus.Heading = False
        Me.lbBatteryChargeStatus.HelpKeyword = Nothing
        Me.lbBatteryChargeStatus.HelpNamespace = Nothing
        Me.lbBatteryChargeStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBatteryChargeStatus.HelpString = Nothing
        Me.lbBatteryChargeStatus.Location = New System.Drawing.Point(350, 29)
        Me.lbBatteryChargeStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBatteryChargeStatus.Mark = False
        Me.lbBatteryChargeStatus.Name = "lbBatteryChargeStatus"
        Me.lbBatteryChargeStatus.ReducedEditable = False
        Me.lbBatteryChargeStatus.ShowHelp = False
        Me.lbBatteryChargeStatus.Size = New System.Drawing.Size(146, 18)
        Me.lbBatteryChargeStatus.TabIndex = 2
        Me.lbBatteryChargeStatus.Text = "Ladestatus Batterie"
        Me.lbBatteryChargeStatus.TextOnlyEditable = False
        '
        'dfBatteryChargeStatus
        '
        Me.dfBatteryChargeStatus.AutoTime = False
        Me.dfBatteryChargeStatus.BackColor = System.Drawing.SystemColors.Control
        Me.dfBatteryChargeStatus.Code = Nothing
        Me.dfBatteryChargeStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBatteryChargeStatus.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfBatteryChargeStatus.Editable = False
        Me.dfBatteryChargeStatus.ErrorProvider = True
        Me.dfBatteryChargeStatus.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfBatteryChargeStatus.FitToGrid = False
        Me.dfBatteryChargeStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBatteryChargeStatus.FixLanguage = False
        Me.dfBatteryChargeStatus.Format = ""
        Me.dfBatteryChargeStatus.HelpKeyword = Nothing
        Me.dfBatteryChargeStatus.HelpNamespace = Nothing
        Me.dfBatteryChargeStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBatteryChargeStatus.HelpString = Nothing
        Me.dfBatteryChargeStatus.Location = New System.Drawing.Point(503, 25)
        Me.dfBatteryChargeStatus.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBatteryChargeStatus.Mark = False
        Me.dfBatteryChargeStatus.Mask = ""
        Me.dfBatteryChargeStatus.MaxValue = 0.0R
        Me.dfBatteryChargeStatus.MinValue = 0.0R
        Me.dfBatteryChargeStatus.Name = "dfBatteryChargeStatus"
        Me.dfBatteryChargeStatus.OldName = ""
        Me.dfBatteryChargeStatus.PrimaryKey = False
        Me.dfBatteryChargeStatus.PrimaryKeyIndex = 0
        Me.dfBatteryChargeStatus.ReadOnly = True
        Me.dfBatteryChargeStatus.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBatteryChargeStatus.ReadOnlyField = True
        Me.dfBatteryChargeStatus.ReducedEditable = False
        Me.dfBatteryChargeStatus.ShowHelp = False
        Me.dfBatteryChargeStatus.Size = New System.Drawing.Size(173, 23)
        Me.dfBatteryChargeStatus.SubMask = ""
        Me.dfBatteryChargeStatus.TabIndex = 3
        Me.dfBatteryChargeStatus.TabStop = False
        Me.dfBatteryChargeStatus.TextOnlyEditable = False
        Me.dfBatteryChargeStatus.ToolTipText = ""
        Me.dfBatteryChargeStatus.Valence = 0
        Me.dfBatteryChargeStatus.Value = ""
        '
        'dfBatteryLifeRemaining
        '
        Me.dfBatteryLifeRemaining.AutoTime = False
        Me.dfBatteryLifeRemaining.BackColor = System.Drawing.SystemColors.Control
        Me.dfBatteryLifeRemaining.Code = Nothing
        Me.dfBatteryLifeRemaining.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBatteryLifeRemaining.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfBatteryLifeRemaining.Editable = False
        Me.dfBatteryLifeRemaining.ErrorProvider = True
        Me.dfBatteryLifeRemaining.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfBatteryLifeRemaining.FitToGrid = False
        Me.dfBatteryLifeRemaining.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBatteryLifeRemaining.FixLanguage = False
        Me.dfBatteryLifeRemaining.Format = ""
        Me.dfBatteryLifeRemaining.HelpKeyword = Nothing
        Me.dfBatteryLifeRemaining.HelpNamespace = Nothing
        Me.dfBatteryLifeRemaining.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBatteryLifeRemaining.HelpString = Nothing
        Me.dfBatteryLifeRemaining.Location = New System.Drawing.Point(890, 53)
        Me.dfBatteryLifeRemaining.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBatteryLifeRemaining.Mark = False
        Me.dfBatteryLifeRemaining.Mask = ""
        Me.dfBatteryLifeRemaining.MaxValue = 0.0R
        Me.dfBatteryLifeRemaining.MinValue = 0.0R
        Me.dfBatteryLifeRemaining.Name = "dfBatteryLifeRemaining"
        Me.dfBatteryLifeRemaining.OldName = ""
        Me.dfBatteryLifeRemaining.PrimaryKey = False
        Me.dfBatteryLifeRemaining.PrimaryKeyIndex = 0
        Me.dfBatteryLifeRemaining.ReadOnly = True
        Me.dfBatteryLifeRemaining.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBatteryLifeRemaining.ReadOnlyField = True
        Me.dfBatteryLifeRemaining.ReducedEditable = False
        Me.dfBatteryLifeRemaining.ShowHelp = False
        Me.dfBatteryLifeRemaining.Size = New System.Drawing.Size(82, 23)
        Me.dfBatteryLifeRemaining.SubMask = ""
        Me.dfBatteryLifeRemaining.TabIndex = 9
        Me.dfBatteryLifeRemaining.TabStop = False
        Me.dfBatteryLifeRemaining.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfBatteryLifeRemaining.TextOnlyEditable = False
        Me.dfBatteryLifeRemaining.ToolTipText = ""
        Me.dfBatteryLifeRemaining.Valence = 0
        Me.dfBatteryLifeRemaining.Value = ""
        '
        'lbBatteryLifeRemaining
        '
        Me.lbBatteryLifeRemaining.Editable = False
        Me.lbBatteryLifeRemaining.FitToGrid = False
        Me.lbBatteryLifeRemaining.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBatteryLifeRemaining.FixLanguage = False
        Me.lbBatteryLifeRemaining.Glass = False
        Me.lbBatteryLifeRemaining.Heading = False
        Me.lbBatteryLifeRemaining.HelpKeyword = Nothing
        Me.lbBatteryLifeRemaining.HelpNamespace = Nothing
        Me.lbBatteryLifeRemaining.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBatteryLifeRemaining.HelpString = Nothing
        Me.lbBatteryLifeRemaining.Location = New System.Drawing.Point(694, 55)
        Me.lbBatteryLifeRemaining.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBatteryLifeRemaining.Mark = False
        Me.lbBatteryLifeRemaining.Name = "lbBatteryLifeRemaining"
        Me.lbBatteryLifeRemaining.ReducedEditable = False
        Me.lbBatteryLifeRemaining.ShowHelp = False
        Me.lbBatteryLifeRemaining.Size = New System.Drawing.Size(166, 18)
        Me.lbBatteryLifeRemaining.TabIndex = 8
        Me.lbBatteryLifeRemaining.Text = "Restliche Laufzeit (min)"
        Me.lbBatteryLifeRemaining.TextOnlyEditable = False
        '
        'dfBatteryFullLifetime
        '
        Me.dfBatteryFullLifetime.AutoTime = False
        Me.dfBatteryFullLifetime.BackColor = System.Drawing.SystemColors.Control
        Me.dfBatteryFullLifetime.Code = Nothing
        Me.dfBatteryFullLifetime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfBatteryFullLifetime.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfBatteryFullLifetime.Editable = False
        Me.dfBatteryFullLifetime.ErrorProvider = True
        Me.dfBatteryFullLifetime.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfBatteryFullLifetime.FitToGrid = False
        Me.dfBatteryFullLifetime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfBatteryFullLifetime.FixLanguage = False
        Me.dfBatteryFullLifetime.Format = ""
        Me.dfBatteryFullLifetime.HelpKeyword = Nothing
        Me.dfBatteryFullLifetime.HelpNamespace = Nothing
        Me.dfBatteryFullLifetime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfBatteryFullLifetime.HelpString = Nothing
        Me.dfBatteryFullLifetime.Location = New System.Drawing.Point(890, 22)
        Me.dfBatteryFullLifetime.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfBatteryFullLifetime.Mark = False
        Me.dfBatteryFullLifetime.Mask = ""
        Me.dfBatteryFullLifetime.MaxValue = 0.0R
        Me.dfBatteryFullLifetime.MinValue = 0.0R
        Me.dfBatteryFullLifetime.Name = "dfBatteryFullLifetime"
        Me.dfBatteryFullLifetime.OldName = ""
        Me.dfBatteryFullLifetime.PrimaryKey = False
        Me.dfBatteryFullLifetime.PrimaryKeyIndex = 0
        Me.dfBatteryFullLifetime.ReadOnly = True
        Me.dfBatteryFullLifetime.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfBatteryFullLifetime.ReadOnlyField = True
        Me.dfBatteryFullLifetime.ReducedEditable = False
        Me.dfBatteryFullLifetime.ShowHelp = False
        Me.dfBatteryFullLifetime.Size = New System.Drawing.Size(82, 23)
        Me.dfBatteryFullLifetime.SubMask = ""
        Me.dfBatteryFullLifetime.TabIndex = 5
        Me.dfBatteryFullLifetime.TabStop = False
        Me.dfBatteryFullLifetime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dfBatteryFullLifetime.TextOnlyEditable = False
        Me.dfBatteryFullLifetime.ToolTipText = ""
        Me.dfBatteryFullLifetime.Valence = 0
        Me.dfBatteryFullLifetime.Value = ""
        '
        'lbBatteryFullLifetime
        '
        Me.lbBatteryFullLifetime.Editable = False
        Me.lbBatteryFullLifetime.FitToGrid = False
        Me.lbBatteryFullLifetime.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbBatteryFullLifetime.FixLanguage = False
        Me.lbBatteryFullLifetime.Glass = False
        Me.lbBatteryFullLifetime.Heading = False
        Me.lbBatteryFullLifetime.HelpKeyword = Nothing
        Me.lbBatteryFullLifetime.HelpNamespace = Nothing
        Me.lbBatteryFullLifetime.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbBatteryFullLifetime.HelpString = Nothing
        Me.lbBatteryFullLifetime.Location = New System.Drawing.Point(694, 29)
        Me.lbBatteryFullLifetime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbBatteryFullLifetime.Mark = False
        Me.lbBatteryFullLifetime.Name = "lbBatteryFullLifetime"
        Me.lbBatteryFullLifetime.ReducedEditable = False
        Me.lbBatteryFullLifetime.ShowHelp = False
        Me.lbBatteryFullLifetime.Size = New System.Drawing.Size(166, 15)
        Me.lbBatteryFullLifetime.TabIndex = 4
        Me.lbBatteryFullLifetime.Text = "Lebensdauer Batterie (min)"
        Me.lbBatteryFullLifetime.TextOnlyEditable = False
        '
        'lbStat
        '
        Me.lbStat.Editable = False
        Me.lbStat.FitToGrid = False
        Me.lbStat.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbStat.FixLanguage = False
        Me.lbStat.Glass = False
        Me.lbStat.Heading = False
        Me.lbStat.HelpKeyword = Nothing
        Me.lbStat.HelpNamespace = Nothing
        Me.lbStat.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbStat.HelpString = Nothing
        Me.lbStat.Location = New System.Drawing.Point(7, 55)
        Me.lbStat.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbStat.Mark = False
        Me.lbStat.Name = "lbStat"
        Me.lbStat.ReducedEditable = False
        Me.lbStat.ShowHelp = False
        Me.lbStat.Size = New System.Drawing.Size(97, 18)
        Me.lbStat.TabIndex = 6
        Me.lbStat.Text = "Batteriestatus"
        Me.lbStat.TextOnlyEditable = False
        '
        'prbStat
        '
        Me.prbStat.Location = New System.Drawing.Point(155, 57)
        Me.prbStat.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(522, 20)
        Me.prbStat.Step = 1
        Me.prbStat.TabIndex = 7
        '
        'dfPowerLineStatus
        '
        Me.dfPowerLineStatus.AutoTime = False
        Me.dfPowerLineStatus.BackColor = System.Drawing.SystemColors.Control
        Me.dfPowerLineStatus.Code = Nothing
        Me.dfPowerLineStatus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPowerLineStatus.DataFieldType = Controls1.DataField.eFieldType.vText
        Me.dfPowerLineStatus.Editable = False
        Me.dfPowerLineStatus.ErrorProvider = True
        Me.dfPowerLineStatus.FieldType = Controls1.DataField.eFieldType2.FT_normal
        Me.dfPowerLineStatus.FitToGrid = False
        Me.dfPowerLineStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPowerLineStatus.FixLanguage = False
        Me.dfPowerLineStatus.Format = ""
        Me.dfPowerLineStatus.HelpKeyword = Nothing
        Me.dfPowerLineStatus.HelpNamespace = Nothing
        Me.dfPowerLineStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPowerLineStatus.HelpString = Nothing
        Me.dfPowerLineStatus.Location = New System.Drawing.Point(155, 25)
        Me.dfPowerLineStatus.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPowerLineStatus.Mark = False
        Me.dfPowerLineStatus.Mask = ""
        Me.dfPowerLineStatus.MaxValue = 0.0R
        Me.dfPowerLineStatus.MinValue = 0.0R
        Me.dfPowerLineStatus.Name = "dfPowerLineStatus"
        Me.dfPowerLineStatus.OldName = ""
        Me.dfPowerLineStatus.PrimaryKey = False
        Me.dfPowerLineStatus.PrimaryKeyIndex = 0
        Me.dfPowerLineStatus.ReadOnly = True
        Me.dfPowerLineStatus.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPowerLineStatus.ReadOnlyField = True
        Me.dfPowerLineStatus.ReducedEditable = False
        Me.dfPowerLineStatus.ShowHelp = False
        Me.dfPowerLineStatus.Size = New System.Drawing.Size(173, 23)
        Me.dfPowerLineStatus.SubMask = ""
        Me.dfPowerLineStatus.TabIndex = 1
        Me.dfPowerLineStatus.TabStop = False
        Me.dfPowerLineStatus.TextOnlyEditable = False
        Me.dfPowerLineStatus.ToolTipText = ""
        Me.dfPowerLineStatus.Valence = 0
        Me.dfPowerLineStatus.Value = ""
        '
        'lbPowerLineStatus
        '
        Me.lbPowerLineStatus.Editable = False
        Me.lbPowerLineStatus.FitToGrid = False
        Me.lbPowerLineStatus.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPowerLineStatus.FixLanguage = False
        Me.lbPowerLineStatus.Glass = False
        Me.lbPowerLineStatus.Heading = False
        Me.lbPowerLineStatus.HelpKeyword = Nothing
        Me.lbPowerLineStatus.HelpNamespace = Nothing
        Me.lbPowerLineStatus.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPowerLineStatus.HelpString = Nothing
        Me.lbPowerLineStatus.Location = New System.Drawing.Point(7, 29)
        Me.lbPowerLineStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbPowerLineStatus.Mark = False
        Me.lbPowerLineStatus.Name = "lbPowerLineStatus"
        Me.lbPowerLineStatus.ReducedEditable = False
        Me.lbPowerLineStatus.ShowHelp = False
        Me.lbPowerLineStatus.Size = New System.Drawing.Size(119, 18)
        Me.lbPowerLineStatus.TabIndex = 0
        Me.lbPowerLineStatus.Text = "Energieversorgung"
        Me.lbPowerLineStatus.TextOnlyEditable = False
        '
        'dtTimer
        '
        Me.dtTimer.Enabled = True
        Me.dtTimer.Interval = 1000
        '
        'lbDrives
        '
        Me.lbDrives.Editable = False
        Me.lbDrives.FitToGrid = False
        Me.lbDrives.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDrives.FixLanguage = False
        Me.lbDrives.Glass = False
        Me.lbDrives.Heading = False
        Me.lbDrives.HelpKeyword = Nothing
        Me.lbDrives.HelpNamespace = Nothing
        Me.lbDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDrives.HelpString = Nothing
        Me.lbDrives.Location = New System.Drawing.Point(255, 63)
        Me.lbDrives.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDrives.Mark = False
        Me.lbDrives.Name = "lbDrives"
        Me.lbDrives.ReducedEditable = False
        Me.lbDrives.ShowHelp = False
        Me.lbDrives.Size = New System.Drawing.Size(223, 18)
        Me.lbDrives.TabIndex = 8
        Me.lbDrives.Text = "Festplatten und Wechseldatenträger"
        Me.lbDrives.TextOnlyEditable = False
        '
        'coDrives
        '
        Me.coDrives.AutoCompleteInList = False
        Me.coDrives.BackColor = System.Drawing.SystemColors.Window
        Me.coDrives.Code = Nothing
        Me.coDrives.DropDownListAlternativeDrawMode = False
        Me.coDrives.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDrives.Editable = False
        Me.coDrives.FitToGrid = False
        Me.coDrives.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDrives.FixLanguage = False
        Me.coDrives.HelpKeyword = Nothing
        Me.coDrives.HelpNamespace = Nothing
        Me.coDrives.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDrives.HelpString = Nothing
        Me.coDrives.LanguageBox = False
        Me.coDrives.Location = New System.Drawing.Point(503, 60)
        Me.coDrives.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coDrives.Mark = False
        Me.coDrives.Name = "coDrives"
        Me.coDrives.NoTextSearchPatch = False
        Me.coDrives.OldName = ""
        Me.coDrives.PrimaryKey = False
        Me.coDrives.PrimaryKeyIndex = 0
        Me.coDrives.PrimayKeyList = False
        Me.coDrives.PrimayKeyListEmptyEntry = False
        Me.coDrives.ReadOnly = False
        Me.coDrives.ReducedEditable = False
        Me.coDrives.ShowHelp = False
        Me.coDrives.Size = New System.Drawing.Size(469, 23)
        Me.coDrives.SqlStatement = Nothing
        Me.coDrives.TabIndex = 9
        Me.coDrives.TextOnlyEditable = False
        Me.coDrives.ToolTipText = ""
        '
        'lbOpticalDrives
        '
        Me.lbOpticalDrives.Editable = False
        Me.lbOpticalDrives.FitToGrid = False
        Me.lbOpticalDrives.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbOpticalDrives.FixLanguage = False
        Me.lbOpticalDrives.Glass = False
        Me.lbOpticalDrives.Heading = False
        Me.lbOpticalDrives.HelpKeyword = Nothing
        Me.lbOpticalDrives.HelpNamespace = Nothing
    End Sub

End Class
