Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'dfNetworkAdapterMaxSent2
        '
        Me.dfNetworkAdapterMaxSent2.TabStop = False
        Me.dfNetworkAdapterMaxSent2.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxSent2.ToolTipText = ""
        Me.dfNetworkAdapterMaxSent2.Valence = 0
        Me.dfNetworkAdapterMaxSent2.Value = ""
        '
        'lbNetworkAdapterMaxReceived2
        '
        Me.lbNetworkAdapterMaxReceived2.Editable = False
        Me.lbNetworkAdapterMaxReceived2.FitToGrid = False
        Me.lbNetworkAdapterMaxReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxReceived2.FixLanguage = False
        Me.lbNetworkAdapterMaxReceived2.Glass = False
        Me.lbNetworkAdapterMaxReceived2.Heading = False
        Me.lbNetworkAdapterMaxReceived2.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxReceived2.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxReceived2.HelpString = Nothing
        Me.lbNetworkAdapterMaxReceived2.Location = New System.Drawing.Point(265, 57)
        Me.lbNetworkAdapterMaxReceived2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterMaxReceived2.Mark = False
        Me.lbNetworkAdapterMaxReceived2.Name = "lbNetworkAdapterMaxReceived2"
        Me.lbNetworkAdapterMaxReceived2.ReducedEditable = False
        Me.lbNetworkAdapterMaxReceived2.ShowHelp = False
        Me.lbNetworkAdapterMaxReceived2.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkAdapterMaxReceived2.TabIndex = 8
        Me.lbNetworkAdapterMaxReceived2.Text = "max. Pakete/s"
        Me.lbNetworkAdapterMaxReceived2.TextOnlyEditable = False
        '
        'lbNetworkAdapterSent2
        '
        Me.lbNetworkAdapterSent2.Editable = False
        Me.lbNetworkAdapterSent2.FitToGrid = False
        Me.lbNetworkAdapterSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterSent2.FixLanguage = False
        Me.lbNetworkAdapterSent2.Glass = False
        Me.lbNetworkAdapterSent2.Heading = False
        Me.lbNetworkAdapterSent2.HelpKeyword = Nothing
        Me.lbNetworkAdapterSent2.HelpNamespace = Nothing
        Me.lbNetworkAdapterSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterSent2.HelpString = Nothing
        Me.lbNetworkAdapterSent2.Location = New System.Drawing.Point(7, 87)
        Me.lbNetworkAdapterSent2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterSent2.Mark = False
        Me.lbNetworkAdapterSent2.Name = "lbNetworkAdapterSent2"
        Me.lbNetworkAdapterSent2.ReducedEditable = False
        Me.lbNetworkAdapterSent2.ShowHelp = False
        Me.lbNetworkAdapterSent2.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkAdapterSent2.TabIndex = 10
        Me.lbNetworkAdapterSent2.Text = "Ausgehende Pakete/s"
        Me.lbNetworkAdapterSent2.TextOnlyEditable = False
        '
        'lbNetworkAdapterMaxSent2
        '
        Me.lbNetworkAdapterMaxSent2.Editable = False
        Me.lbNetworkAdapterMaxSent2.FitToGrid = False
        Me.lbNetworkAdapterMaxSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxSent2.FixLanguage = False
        Me.lbNetworkAdapterMaxSent2.Glass = False
        Me.lbNetworkAdapterMaxSent2.Heading = False
        Me.lbNetworkAdapterMaxSent2.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxSent2.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxSent2.HelpString = Nothing
        Me.lbNetworkAdapterMaxSent2.Location = New System.Drawing.Point(265, 87)
        Me.lbNetworkAdapterMaxSent2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterMaxSent2.Mark = False
        Me.lbNetworkAdapterMaxSent2.Name = "lbNetworkAdapterMaxSent2"
        Me.lbNetworkAdapterMaxSent2.ReducedEditable = False
        Me.lbNetworkAdapterMaxSent2.ShowHelp = False
        Me.lbNetworkAdapterMaxSent2.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkAdapterMaxSent2.TabIndex = 12
        Me.lbNetworkAdapterMaxSent2.Text = "max. Pakete/s"
        Me.lbNetworkAdapterMaxSent2.TextOnlyEditable = False
        '
        'dfNetworkAdapterReceived2
        '
        Me.dfNetworkAdapterReceived2.AutoTime = False
        Me.dfNetworkAdapterReceived2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterReceived2.Code = Nothing
        Me.dfNetworkAdapterReceived2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterReceived2.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterReceived2.Editable = False
        Me.dfNetworkAdapterReceived2.ErrorProvider = True
        Me.dfNetworkAdapterReceived2.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterReceived2.FitToGrid = False
        Me.dfNetworkAdapterReceived2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterReceived2.FixLanguage = False
        Me.dfNetworkAdapterReceived2.Format = ""
        Me.dfNetworkAdapterReceived2.HelpKeyword = Nothing
        Me.dfNetworkAdapterReceived2.HelpNamespace = Nothing
        Me.dfNetworkAdapterReceived2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterReceived2.HelpString = Nothing
        Me.dfNetworkAdapterReceived2.Location = New System.Drawing.Point(155, 54)
        Me.dfNetworkAdapterReceived2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterReceived2.Mark = False
        Me.dfNetworkAdapterReceived2.Mask = ""
        Me.dfNetworkAdapterReceived2.MaxValue = 0.0R
        Me.dfNetworkAdapterReceived2.MinValue = 0.0R
        Me.dfNetworkAdapterReceived2.Name = "dfNetworkAdapterReceived2"
        Me.dfNetworkAdapterReceived2.OldName = ""
        Me.dfNetworkAdapterReceived2.PrimaryKey = False
        Me.dfNetworkAdapterReceived2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterReceived2.ReadOnly = True
        Me.dfNetworkAdapterReceived2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterReceived2.ReadOnlyField = True
        Me.dfNetworkAdapterReceived2.ReducedEditable = False
        Me.dfNetworkAdapterReceived2.ShowHelp = False
        Me.dfNetworkAdapterReceived2.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterReceived2.SubMask = ""
        Me.dfNetworkAdapterReceived2.TabIndex = 7
        Me.dfNetworkAdapterReceived2.TabStop = False
        Me.dfNetworkAdapterReceived2.TextOnlyEditable = False
        Me.dfNetworkAdapterReceived2.ToolTipText = ""
        Me.dfNetworkAdapterReceived2.Valence = 0
        Me.dfNetworkAdapterReceived2.Value = ""
        '
        'dfNetworkAdapterSent2
        '
        Me.dfNetworkAdapterSent2.AutoTime = False
        Me.dfNetworkAdapterSent2.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterSent2.Code = Nothing
        Me.dfNetworkAdapterSent2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterSent2.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterSent2.Editable = False
        Me.dfNetworkAdapterSent2.ErrorProvider = True
        Me.dfNetworkAdapterSent2.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterSent2.FitToGrid = False
        Me.dfNetworkAdapterSent2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterSent2.FixLanguage = False
        Me.dfNetworkAdapterSent2.Format = ""
        Me.dfNetworkAdapterSent2.HelpKeyword = Nothing
        Me.dfNetworkAdapterSent2.HelpNamespace = Nothing
        Me.dfNetworkAdapterSent2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterSent2.HelpString = Nothing
        Me.dfNetworkAdapterSent2.Location = New System.Drawing.Point(155, 84)
        Me.dfNetworkAdapterSent2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterSent2.Mark = False
        Me.dfNetworkAdapterSent2.Mask = ""
        Me.dfNetworkAdapterSent2.MaxValue = 0.0R
        Me.dfNetworkAdapterSent2.MinValue = 0.0R
        Me.dfNetworkAdapterSent2.Name = "dfNetworkAdapterSent2"
        Me.dfNetworkAdapterSent2.OldName = ""
        Me.dfNetworkAdapterSent2.PrimaryKey = False
        Me.dfNetworkAdapterSent2.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterSent2.ReadOnly = True
        Me.dfNetworkAdapterSent2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterSent2.ReadOnlyField = True
        Me.dfNetworkAdapterSent2.ReducedEditable = False
        Me.dfNetworkAdapterSent2.ShowHelp = False
        Me.dfNetworkAdapterSent2.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterSent2.SubMask = ""
        Me.dfNetworkAdapterSent2.TabIndex = 11
        Me.dfNetworkAdapterSent2.TabStop = False
        Me.dfNetworkAdapterSent2.TextOnlyEditable = False
        Me.dfNetworkAdapterSent2.ToolTipText = ""
        Me.dfNetworkAdapterSent2.Valence = 0
        Me.dfNetworkAdapterSent2.Value = ""
        '
        'dfNetworkAdapterSentErrors
        '
        Me.dfNetworkAdapterSentErrors.AutoTime = False
        Me.dfNetworkAdapterSentErrors.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterSentErrors.Code = Nothing
        Me.dfNetworkAdapterSentErrors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterSentErrors.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterSentErrors.Editable = False
        Me.dfNetworkAdapterSentErrors.ErrorProvider = True
        Me.dfNetworkAdapterSentErrors.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterSentErrors.FitToGrid = False
        Me.dfNetworkAdapterSentErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterSentErrors.FixLanguage = False
        Me.dfNetworkAdapterSentErrors.Format = ""
        Me.dfNetworkAdapterSentErrors.HelpKeyword = Nothing
        Me.dfNetworkAdapterSentErrors.HelpNamespace = Nothing
        Me.dfNetworkAdapterSentErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterSentErrors.HelpString = Nothing
        Me.dfNetworkAdapterSentErrors.Location = New System.Drawing.Point(890, 114)
        Me.dfNetworkAdapterSentErrors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterSentErrors.Mark = False
        Me.dfNetworkAdapterSentErrors.Mask = ""
        Me.dfNetworkAdapterSentErrors.MaxValue = 0.0R
        Me.dfNetworkAdapterSentErrors.MinValue = 0.0R
        Me.dfNetworkAdapterSentErrors.Name = "dfNetworkAdapterSentErrors"
        Me.dfNetworkAdapterSentErrors.OldName = ""
        Me.dfNetworkAdapterSentErrors.PrimaryKey = False
        Me.dfNetworkAdapterSentErrors.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterSentErrors.ReadOnly = True
        Me.dfNetworkAdapterSentErrors.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterSentErrors.ReadOnlyField = True
        Me.dfNetworkAdapterSentErrors.ReducedEditable = False
        Me.dfNetworkAdapterSentErrors.ShowHelp = False
        Me.dfNetworkAdapterSentErrors.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterSentErrors.SubMask = ""
        Me.dfNetworkAdapterSentErrors.TabIndex = 25
        Me.dfNetworkAdapterSentErrors.TabStop = False
        Me.dfNetworkAdapterSentErrors.TextOnlyEditable = False
        Me.dfNetworkAdapterSentErrors.ToolTipText = ""
        Me.dfNetworkAdapterSentErrors.Valence = 0
        Me.dfNetworkAdapterSentErrors.Value = ""
        '
        'lbNetworkAdapterReceivedErrors
        '
        Me.lbNetworkAdapterReceivedErrors.Editable = False
        Me.lbNetworkAdapterReceivedErrors.FitToGrid = False
        Me.lbNetworkAdapterReceivedErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterReceivedErrors.FixLanguage = False
        Me.lbNetworkAdapterReceivedErrors.Glass = False
        Me.lbNetworkAdapterReceivedErrors.Heading = False
        Me.lbNetworkAdapterReceivedErrors.HelpKeyword = Nothing
        Me.lbNetworkAdapterReceivedErrors.HelpNamespace = Nothing
        Me.lbNetworkAdapterReceivedErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterReceivedErrors.HelpString = Nothing
        Me.lbNetworkAdapterReceivedErrors.Location = New System.Drawing.Point(8, 117)
        Me.lbNetworkAdapterReceivedErrors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterReceivedErrors.Mark = False
        Me.lbNetworkAdapterReceivedErrors.Name = "lbNetworkAdapterReceivedErrors"
        Me.lbNetworkAdapterReceivedErrors.ReducedEditable = False
        Me.lbNetworkAdapterReceivedErrors.ShowHelp = False
        Me.lbNetworkAdapterReceivedErrors.Size = New System.Drawing.Size(343, 18)
        Me.lbNetworkAdapterReceivedErrors.TabIndex = 22
        Me.lbNetworkAdapterReceivedErrors.Text = "Eingehende Pakete Anzahl Paketfehler"
        Me.lbNetworkAdapterReceivedErrors.TextOnlyEditable = False
        '
        'dfNetworkAdapterReceivedErrors
        '
        Me.dfNetworkAdapterReceivedErrors.AutoTime = False
        Me.dfNetworkAdapterReceivedErrors.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterReceivedErrors.Code = Nothing
        Me.dfNetworkAdapterReceivedErrors.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterReceivedErrors.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterReceivedErrors.Editable = False
        Me.dfNetworkAdapterReceivedErrors.ErrorProvider = True
        Me.dfNetworkAdapterReceivedErrors.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterReceivedErrors.FitToGrid = False
        Me.dfNetworkAdapterReceivedErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterReceivedErrors.FixLanguage = False
        Me.dfNetworkAdapterReceivedErrors.Format = ""
        Me.dfNetworkAdapterReceivedErrors.HelpKeyword = Nothing
        Me.dfNetworkAdapterReceivedErrors.HelpNamespace = Nothing
        Me.dfNetworkAdapterReceivedErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterReceivedErrors.HelpString = Nothing
        Me.dfNetworkAdapterReceivedErrors.Location = New System.Drawing.Point(396, 114)
        Me.dfNetworkAdapterReceivedErrors.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterReceivedErrors.Mark = False
        Me.dfNetworkAdapterReceivedErrors.Mask = ""
        Me.dfNetworkAdapterReceivedErrors.MaxValue = 0.0R
        Me.dfNetworkAdapterReceivedErrors.MinValue = 0.0R
        Me.dfNetworkAdapterReceivedErrors.Name = "dfNetworkAdapterReceivedErrors"
        Me.dfNetworkAdapterReceivedErrors.OldName = ""
        Me.dfNetworkAdapterReceivedErrors.PrimaryKey = False
        Me.dfNetworkAdapterReceivedErrors.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterReceivedErrors.ReadOnly = True
        Me.dfNetworkAdapterReceivedErrors.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterReceivedErrors.ReadOnlyField = True
        Me.dfNetworkAdapterReceivedErrors.ReducedEditable = False
        Me.dfNetworkAdapterReceivedErrors.ShowHelp = False
        Me.dfNetworkAdapterReceivedErrors.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterReceivedErrors.SubMask = ""
        Me.dfNetworkAdapterReceivedErrors.TabIndex = 23
        Me.dfNetworkAdapterReceivedErrors.TabStop = False
        Me.dfNetworkAdapterReceivedErrors.TextOnlyEditable = False
        Me.dfNetworkAdapterReceivedErrors.ToolTipText = ""
        Me.dfNetworkAdapterReceivedErrors.Valence = 0
        Me.dfNetworkAdapterReceivedErrors.Value = ""
        '
        'lbNetworkAdapterSentErrors
        '
        Me.lbNetworkAdapterSentErrors.Editable = False
        Me.lbNetworkAdapterSentErrors.FitToGrid = False
        Me.lbNetworkAdapterSentErrors.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterSentErrors.FixLanguage = False
        Me.lbNetworkAdapterSentErrors.Glass = False
        Me.lbNetworkAdapterSentErrors.Heading = False
        Me.lbNetworkAdapterSentErrors.HelpKeyword = Nothing
        Me.lbNetworkAdapterSentErrors.HelpNamespace = Nothing
        Me.lbNetworkAdapterSentErrors.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterSentErrors.HelpString = Nothing
        Me.lbNetworkAdapterSentErrors.Location = New System.Drawing.Point(499, 117)
        Me.lbNetworkAdapterSentErrors.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterSentErrors.Mark = False
        Me.lbNetworkAdapterSentErrors.Name = "lbNetworkAdapterSentErrors"
        Me.lbNetworkAdapterSentErrors.ReducedEditable = False
        Me.lbNetworkAdapterSentErrors.ShowHelp = False
        Me.lbNetworkAdapterSentErrors.Size = New System.Drawing.Size(322, 18)
        Me.lbNetworkAdapterSentErrors.TabIndex = 24
        Me.lbNetworkAdapterSentErrors.Text = "Ausgehende Pakete Anzahl Paketfehler"
        Me.lbNetworkAdapterSentErrors.TextOnlyEditable = False
        '
        'dfNetworkAdapterCurrentBandwidthPercent
        '
        Me.dfNetworkAdapterCurrentBandwidthPercent.AutoTime = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterCurrentBandwidthPercent.Code = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterCurrentBandwidthPercent.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterCurrentBandwidthPercent.Editable = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.ErrorProvider = True
        Me.dfNetworkAdapterCurrentBandwidthPercent.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterCurrentBandwidthPercent.FitToGrid = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterCurrentBandwidthPercent.FixLanguage = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.Format = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpKeyword = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpNamespace = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterCurrentBandwidthPercent.HelpString = Nothing
        Me.dfNetworkAdapterCurrentBandwidthPercent.Location = New System.Drawing.Point(890, 24)
        Me.dfNetworkAdapterCurrentBandwidthPercent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterCurrentBandwidthPercent.Mark = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.Mask = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.MaxValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidthPercent.MinValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidthPercent.Name = "dfNetworkAdapterCurrentBandwidthPercent"
        Me.dfNetworkAdapterCurrentBandwidthPercent.OldName = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.PrimaryKey = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterCurrentBandwidthPercent.ReadOnly = True
        Me.dfNetworkAdapterCurrentBandwidthPercent.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterCurrentBandwidthPercent.ReadOnlyField = True
        Me.dfNetworkAdapterCurrentBandwidthPercent.ReducedEditable = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.ShowHelp = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterCurrentBandwidthPercent.SubMask = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.TabIndex = 5
        Me.dfNetworkAdapterCurrentBandwidthPercent.TabStop = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.TextOnlyEditable = False
        Me.dfNetworkAdapterCurrentBandwidthPercent.ToolTipText = ""
        Me.dfNetworkAdapterCurrentBandwidthPercent.Valence = 0
        Me.dfNetworkAdapterCurrentBandwidthPercent.Value = ""
        '
        'lbNetworkAdapterCurrentBandwidthPercent
        '
        Me.lbNetworkAdapterCurrentBandwidthPercent.Editable = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.FitToGrid = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterCurrentBandwidthPercent.FixLanguage = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Glass = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Heading = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpKeyword = Nothing
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpNamespace = Nothing
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterCurrentBandwidthPercent.HelpString = Nothing
        Me.lbNetworkAdapterCurrentBandwidthPercent.Location = New System.Drawing.Point(760, 27)
        Me.lbNetworkAdapterCurrentBandwidthPercent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterCurrentBandwidthPercent.Mark = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Name = "lbNetworkAdapterCurrentBandwidthPercent"
        Me.lbNetworkAdapterCurrentBandwidthPercent.ReducedEditable = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.ShowHelp = False
        Me.lbNetworkAdapterCurrentBandwidthPercent.Size = New System.Drawing.Size(74, 18)
        Me.lbNetworkAdapterCurrentBandwidthPercent.TabIndex = 4
        Me.lbNetworkAdapterCurrentBandwidthPercent.Text = "Auslastung"
        Me.lbNetworkAdapterCurrentBandwidthPercent.TextOnlyEditable = False
        '
        'dfNetworkAdapterCurrentBandwidth
        '
        Me.dfNetworkAdapterCurrentBandwidth.AutoTime = False
        Me.dfNetworkAdapterCurrentBandwidth.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterCurrentBandwidth.Code = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterCurrentBandwidth.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterCurrentBandwidth.Editable = False
        Me.dfNetworkAdapterCurrentBandwidth.ErrorProvider = True
        Me.dfNetworkAdapterCurrentBandwidth.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterCurrentBandwidth.FitToGrid = False
        Me.dfNetworkAdapterCurrentBandwidth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterCurrentBandwidth.FixLanguage = False
        Me.dfNetworkAdapterCurrentBandwidth.Format = ""
        Me.dfNetworkAdapterCurrentBandwidth.HelpKeyword = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.HelpNamespace = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterCurrentBandwidth.HelpString = Nothing
        Me.dfNetworkAdapterCurrentBandwidth.Location = New System.Drawing.Point(650, 24)
        Me.dfNetworkAdapterCurrentBandwidth.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterCurrentBandwidth.Mark = False
        Me.dfNetworkAdapterCurrentBandwidth.Mask = ""
        Me.dfNetworkAdapterCurrentBandwidth.MaxValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidth.MinValue = 0.0R
        Me.dfNetworkAdapterCurrentBandwidth.Name = "dfNetworkAdapterCurrentBandwidth"
        Me.dfNetworkAdapterCurrentBandwidth.OldName = ""
        Me.dfNetworkAdapterCurrentBandwidth.PrimaryKey = False
        Me.dfNetworkAdapterCurrentBandwidth.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnly = True
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterCurrentBandwidth.ReadOnlyField = True
        Me.dfNetworkAdapterCurrentBandwidth.ReducedEditable = False
        Me.dfNetworkAdapterCurrentBandwidth.ShowHelp = False
        Me.dfNetworkAdapterCurrentBandwidth.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterCurrentBandwidth.SubMask = ""
        Me.dfNetworkAdapterCurrentBandwidth.TabIndex = 3
        Me.dfNetworkAdapterCurrentBandwidth.TabStop = False
        Me.dfNetworkAdapterCurrentBandwidth.TextOnlyEditable = False
        Me.dfNetworkAdapterCurrentBandwidth.ToolTipText = ""
        Me.dfNetworkAdapterCurrentBandwidth.Valence = 0
        Me.dfNetworkAdapterCurrentBandwidth.Value = ""
        '
        'lbNetworkAdapterCurrentBandwidth
        '
        Me.lbNetworkAdapterCurrentBandwidth.Editable = False
        Me.lbNetworkAdapterCurrentBandwidth.FitToGrid = False
        Me.lbNetworkAdapterCurrentBandwidth.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterCurrentBandwidth.FixLanguage = False
        Me.lbNetworkAdapterCurrentBandwidth.Glass = False
        Me.lbNetworkAdapterCurrentBandwidth.Heading = False
        Me.lbNetworkAdapterCurrentBandwidth.HelpKeyword = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.HelpNamespace = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterCurrentBandwidth.HelpString = Nothing
        Me.lbNetworkAdapterCurrentBandwidth.Location = New System.Drawing.Point(499, 27)
        Me.lbNetworkAdapterCurrentBandwidth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterCurrentBandwidth.Mark = False
        Me.lbNetworkAdapterCurrentBandwidth.Name = "lbNetworkAdapterCurrentBandwidth"
        Me.lbNetworkAdapterCurrentBandwidth.ReducedEditable = False
        Me.lbNetworkAdapterCurrentBandwidth.ShowHelp = False
        Me.lbNetworkAdapterCurrentBandwidth.Size = New System.Drawing.Size(72, 18)
        Me.lbNetworkAdapterCurrentBandwidth.TabIndex = 2
        Me.lbNetworkAdapterCurrentBandwidth.Text = "Bandbreite"
        Me.lbNetworkAdapterCurrentBandwidth.TextOnlyEditable = False
        '
        'dfNetworkAdapterReceived
        '
        Me.dfNetworkAdapterReceived.AutoTime = False
        Me.dfNetworkAdapterReceived.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterReceived.Code = Nothing
        Me.dfNetworkAdapterReceived.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterReceived.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterReceived.Editable = False
        Me.dfNetworkAdapterReceived.ErrorProvider = True
        Me.dfNetworkAdapterReceived.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterReceived.FitToGrid = False
        Me.dfNetworkAdapterReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterReceived.FixLanguage = False
        Me.dfNetworkAdapterReceived.Format = ""
        Me.dfNetworkAdapterReceived.HelpKeyword = Nothing
        Me.dfNetworkAdapterReceived.HelpNamespace = Nothing
        Me.dfNetworkAdapterReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterReceived.HelpString = Nothing
        Me.dfNetworkAdapterReceived.Location = New System.Drawing.Point(650, 54)
        Me.dfNetworkAdapterReceived.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterReceived.Mark = False
        Me.dfNetworkAdapterReceived.Mask = ""
        Me.dfNetworkAdapterReceived.MaxValue = 0.0R
        Me.dfNetworkAdapterReceived.MinValue = 0.0R
        Me.dfNetworkAdapterReceived.Name = "dfNetworkAdapterReceived"
        Me.dfNetworkAdapterReceived.OldName = ""
        Me.dfNetworkAdapterReceived.PrimaryKey = False
        Me.dfNetworkAdapterReceived.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterReceived.ReadOnly = True
        Me.dfNetworkAdapterReceived.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterReceived.ReadOnlyField = True
        Me.dfNetworkAdapterReceived.ReducedEditable = False
        Me.dfNetworkAdapterReceived.ShowHelp = False
        Me.dfNetworkAdapterReceived.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterReceived.SubMask = ""
        Me.dfNetworkAdapterReceived.TabIndex = 15
        Me.dfNetworkAdapterReceived.TabStop = False
        Me.dfNetworkAdapterReceived.TextOnlyEditable = False
        Me.dfNetworkAdapterReceived.ToolTipText = ""
        Me.dfNetworkAdapterReceived.Valence = 0
        Me.dfNetworkAdapterReceived.Value = ""
        '
        'dfNetworkAdapterSent
        '
        Me.dfNetworkAdapterSent.AutoTime = False
        Me.dfNetworkAdapterSent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterSent.Code = Nothing
        Me.dfNetworkAdapterSent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterSent.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterSent.Editable = False
        Me.dfNetworkAdapterSent.ErrorProvider = True
        Me.dfNetworkAdapterSent.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterSent.FitToGrid = False
        Me.dfNetworkAdapterSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterSent.FixLanguage = False
        Me.dfNetworkAdapterSent.Format = ""
        Me.dfNetworkAdapterSent.HelpKeyword = Nothing
        Me.dfNetworkAdapterSent.HelpNamespace = Nothing
        Me.dfNetworkAdapterSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterSent.HelpString = Nothing
        Me.dfNetworkAdapterSent.Location = New System.Drawing.Point(650, 84)
        Me.dfNetworkAdapterSent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterSent.Mark = False
        Me.dfNetworkAdapterSent.Mask = ""
        Me.dfNetworkAdapterSent.MaxValue = 0.0R
        Me.dfNetworkAdapterSent.MinValue = 0.0R
        Me.dfNetworkAdapterSent.Name = "dfNetworkAdapterSent"
        Me.dfNetworkAdapterSent.OldName = ""
        Me.dfNetworkAdapterSent.PrimaryKey = False
        Me.dfNetworkAdapterSent.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterSent.ReadOnly = True
        Me.dfNetworkAdapterSent.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterSent.ReadOnlyField = True
        Me.dfNetworkAdapterSent.ReducedEditable = False
        Me.dfNetworkAdapterSent.ShowHelp = False
        Me.dfNetworkAdapterSent.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterSent.SubMask = ""
        Me.dfNetworkAdapterSent.TabIndex = 19
        Me.dfNetworkAdapterSent.TabStop = False
        Me.dfNetworkAdapterSent.TextOnlyEditable = False
        Me.dfNetworkAdapterSent.ToolTipText = ""
        Me.dfNetworkAdapterSent.Valence = 0
        Me.dfNetworkAdapterSent.Value = ""
        '
        'lbNetworkAdapterReceived
        '
        Me.lbNetworkAdapterReceived.Editable = False
        Me.lbNetworkAdapterReceived.FitToGrid = False
        Me.lbNetworkAdapterReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterReceived.FixLanguage = False
        Me.lbNetworkAdapterReceived.Glass = False
        Me.lbNetworkAdapterReceived.Heading = False
        Me.lbNetworkAdapterReceived.HelpKeyword = Nothing
        Me.lbNetworkAdapterReceived.HelpNamespace = Nothing
        Me.lbNetworkAdapterReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterReceived.HelpString = Nothing
        Me.lbNetworkAdapterReceived.Location = New System.Drawing.Point(499, 57)
        Me.lbNetworkAdapterReceived.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterReceived.Mark = False
        Me.lbNetworkAdapterReceived.Name = "lbNetworkAdapterReceived"
        Me.lbNetworkAdapterReceived.ReducedEditable = False
        Me.lbNetworkAdapterReceived.ShowHelp = False
        Me.lbNetworkAdapterReceived.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkAdapterReceived.TabIndex = 14
        Me.lbNetworkAdapterReceived.Text = "Eingehende Daten/s"
        Me.lbNetworkAdapterReceived.TextOnlyEditable = False
        '
        'lbNetworkAdapterSent
        '
        Me.lbNetworkAdapterSent.Editable = False
        Me.lbNetworkAdapterSent.FitToGrid = False
        Me.lbNetworkAdapterSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterSent.FixLanguage = False
        Me.lbNetworkAdapterSent.Glass = False
        Me.lbNetworkAdapterSent.Heading = False
        Me.lbNetworkAdapterSent.HelpKeyword = Nothing
        Me.lbNetworkAdapterSent.HelpNamespace = Nothing
        Me.lbNetworkAdapterSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterSent.HelpString = Nothing
        Me.lbNetworkAdapterSent.Location = New System.Drawing.Point(499, 87)
        Me.lbNetworkAdapterSent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterSent.Mark = False
        Me.lbNetworkAdapterSent.Name = "lbNetworkAdapterSent"
        Me.lbNetworkAdapterSent.ReducedEditable = False
        Me.lbNetworkAdapterSent.ShowHelp = False
        Me.lbNetworkAdapterSent.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkAdapterSent.TabIndex = 18
        Me.lbNetworkAdapterSent.Text = "Ausgehende Daten/s"
        Me.lbNetworkAdapterSent.TextOnlyEditable = False
        '
        'coNetworkAdapter
        '
        Me.coNetworkAdapter.AutoCompleteInList = False
        Me.coNetworkAdapter.BackColor = System.Drawing.SystemColors.Window
        Me.coNetworkAdapter.Code = Nothing
        Me.coNetworkAdapter.DropDownListAlternativeDrawMode = False
        Me.coNetworkAdapter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coNetworkAdapter.Editable = False
        Me.coNetworkAdapter.FitToGrid = False
        Me.coNetworkAdapter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coNetworkAdapter.FixLanguage = False
        Me.coNetworkAdapter.HelpKeyword = Nothing
        Me.coNetworkAdapter.HelpNamespace = Nothing
        Me.coNetworkAdapter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coNetworkAdapter.HelpString = Nothing
        Me.coNetworkAdapter.LanguageBox = False
        Me.coNetworkAdapter.Location = New System.Drawing.Point(155, 24)
        Me.coNetworkAdapter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coNetworkAdapter.Mark = False
        Me.coNetworkAdapter.Name = "coNetworkAdapter"
        Me.coNetworkAdapter.NoTextSearchPatch = False
        Me.coNetworkAdapter.OldName = ""
        Me.coNetworkAdapter.PrimaryKey = False
        Me.coNetworkAdapter.PrimaryKeyIndex = 0
        Me.coNetworkAdapter.PrimayKeyList = False
        Me.coNetworkAdapter.PrimayKeyListEmptyEntry = False
        Me.coNetworkAdapter.ReadOnly = False
        Me.coNetworkAdapter.ReducedEditable = False
        Me.coNetworkAdapter.ShowHelp = False
        Me.coNetworkAdapter.Size = New System.Drawing.Size(322, 23)
        Me.coNetworkAdapter.SqlStatement = Nothing
        Me.coNetworkAdapter.TabIndex = 1
        Me.coNetworkAdapter.TextOnlyEditable = False
        Me.coNetworkAdapter.ToolTipText = ""
        '
        'dfNetworkAdapter
        '
        Me.dfNetworkAdapter.Editable = False
        Me.dfNetworkAdapter.FitToGrid = False
        Me.dfNetworkAdapter.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapter.FixLanguage = False
        Me.dfNetworkAdapter.Glass = False
        Me.dfNetworkAdapter.Heading = False
        Me.dfNetworkAdapter.HelpKeyword = Nothing
        Me.dfNetworkAdapter.HelpNamespace = Nothing
        Me.dfNetworkAdapter.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapter.HelpString = Nothing
        Me.dfNetworkAdapter.Location = New System.Drawing.Point(7, 27)
        Me.dfNetworkAdapter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dfNetworkAdapter.Mark = False
        Me.dfNetworkAdapter.Name = "dfNetworkAdapter"
        Me.dfNetworkAdapter.ReducedEditable = False
        Me.dfNetworkAdapter.ShowHelp = False
        Me.dfNetworkAdapter.Size = New System.Drawing.Size(108, 18)
        Me.dfNetworkAdapter.TabIndex = 0
        Me.dfNetworkAdapter.Text = "Netzwerkkarten"
        Me.dfNetworkAdapter.TextOnlyEditable = False
        '
        'dfNetworkAdapterMaxReceived
        '
        Me.dfNetworkAdapterMaxReceived.AutoTime = False
        Me.dfNetworkAdapterMaxReceived.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxReceived.Code = Nothing
        Me.dfNetworkAdapterMaxReceived.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxReceived.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterMaxReceived.Editable = False
        Me.dfNetworkAdapterMaxReceived.ErrorProvider = True
        Me.dfNetworkAdapterMaxReceived.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterMaxReceived.FitToGrid = False
        Me.dfNetworkAdapterMaxReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxReceived.FixLanguage = False
        Me.dfNetworkAdapterMaxReceived.Format = ""
        Me.dfNetworkAdapterMaxReceived.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxReceived.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxReceived.HelpString = Nothing
        Me.dfNetworkAdapterMaxReceived.Location = New System.Drawing.Point(890, 54)
        Me.dfNetworkAdapterMaxReceived.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterMaxReceived.Mark = False
        Me.dfNetworkAdapterMaxReceived.Mask = ""
        Me.dfNetworkAdapterMaxReceived.MaxValue = 0.0R
        Me.dfNetworkAdapterMaxReceived.MinValue = 0.0R
        Me.dfNetworkAdapterMaxReceived.Name = "dfNetworkAdapterMaxReceived"
        Me.dfNetworkAdapterMaxReceived.OldName = ""
        Me.dfNetworkAdapterMaxReceived.PrimaryKey = False
        Me.dfNetworkAdapterMaxReceived.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxReceived.ReadOnly = True
        Me.dfNetworkAdapterMaxReceived.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterMaxReceived.ReadOnlyField = True
        Me.dfNetworkAdapterMaxReceived.ReducedEditable = False
        Me.dfNetworkAdapterMaxReceived.ShowHelp = False
        Me.dfNetworkAdapterMaxReceived.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterMaxReceived.SubMask = ""
        Me.dfNetworkAdapterMaxReceived.TabIndex = 17
        Me.dfNetworkAdapterMaxReceived.TabStop = False
        Me.dfNetworkAdapterMaxReceived.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxReceived.ToolTipText = ""
        Me.dfNetworkAdapterMaxReceived.Valence = 0
        Me.dfNetworkAdapterMaxReceived.Value = ""
        '
        'dfNetworkAdapterMaxSent
        '
        Me.dfNetworkAdapterMaxSent.AutoTime = False
        Me.dfNetworkAdapterMaxSent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkAdapterMaxSent.Code = Nothing
        Me.dfNetworkAdapterMaxSent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkAdapterMaxSent.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkAdapterMaxSent.Editable = False
        Me.dfNetworkAdapterMaxSent.ErrorProvider = True
        Me.dfNetworkAdapterMaxSent.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkAdapterMaxSent.FitToGrid = False
        Me.dfNetworkAdapterMaxSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkAdapterMaxSent.FixLanguage = False
        Me.dfNetworkAdapterMaxSent.Format = ""
        Me.dfNetworkAdapterMaxSent.HelpKeyword = Nothing
        Me.dfNetworkAdapterMaxSent.HelpNamespace = Nothing
        Me.dfNetworkAdapterMaxSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkAdapterMaxSent.HelpString = Nothing
        Me.dfNetworkAdapterMaxSent.Location = New System.Drawing.Point(890, 84)
        Me.dfNetworkAdapterMaxSent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkAdapterMaxSent.Mark = False
        Me.dfNetworkAdapterMaxSent.Mask = ""
        Me.dfNetworkAdapterMaxSent.MaxValue = 0.0R
        Me.dfNetworkAdapterMaxSent.MinValue = 0.0R
        Me.dfNetworkAdapterMaxSent.Name = "dfNetworkAdapterMaxSent"
        Me.dfNetworkAdapterMaxSent.OldName = ""
        Me.dfNetworkAdapterMaxSent.PrimaryKey = False
        Me.dfNetworkAdapterMaxSent.PrimaryKeyIndex = 0
        Me.dfNetworkAdapterMaxSent.ReadOnly = True
        Me.dfNetworkAdapterMaxSent.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkAdapterMaxSent.ReadOnlyField = True
        Me.dfNetworkAdapterMaxSent.ReducedEditable = False
        Me.dfNetworkAdapterMaxSent.ShowHelp = False
        Me.dfNetworkAdapterMaxSent.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkAdapterMaxSent.SubMask = ""
        Me.dfNetworkAdapterMaxSent.TabIndex = 21
        Me.dfNetworkAdapterMaxSent.TabStop = False
        Me.dfNetworkAdapterMaxSent.TextOnlyEditable = False
        Me.dfNetworkAdapterMaxSent.ToolTipText = ""
        Me.dfNetworkAdapterMaxSent.Valence = 0
        Me.dfNetworkAdapterMaxSent.Value = ""
        '
        'lbNetworkAdapterMaxReceived
        '
        Me.lbNetworkAdapterMaxReceived.Editable = False
        Me.lbNetworkAdapterMaxReceived.FitToGrid = False
        Me.lbNetworkAdapterMaxReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxReceived.FixLanguage = False
        Me.lbNetworkAdapterMaxReceived.Glass = False
        Me.lbNetworkAdapterMaxReceived.Heading = False
        Me.lbNetworkAdapterMaxReceived.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxReceived.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxReceived.HelpString = Nothing
        Me.lbNetworkAdapterMaxReceived.Location = New System.Drawing.Point(760, 57)
        Me.lbNetworkAdapterMaxReceived.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterMaxReceived.Mark = False
        Me.lbNetworkAdapterMaxReceived.Name = "lbNetworkAdapterMaxReceived"
        Me.lbNetworkAdapterMaxReceived.ReducedEditable = False
        Me.lbNetworkAdapterMaxReceived.ShowHelp = False
        Me.lbNetworkAdapterMaxReceived.Size = New System.Drawing.Size(117, 18)
        Me.lbNetworkAdapterMaxReceived.TabIndex = 16
        Me.lbNetworkAdapterMaxReceived.Text = "max. Daten/s"
        Me.lbNetworkAdapterMaxReceived.TextOnlyEditable = False
        '
        'lbNetworkAdapterMaxSent
        '
        Me.lbNetworkAdapterMaxSent.Editable = False
        Me.lbNetworkAdapterMaxSent.FitToGrid = False
        Me.lbNetworkAdapterMaxSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkAdapterMaxSent.FixLanguage = False
        Me.lbNetworkAdapterMaxSent.Glass = False
        Me.lbNetworkAdapterMaxSent.Heading = False
        Me.lbNetworkAdapterMaxSent.HelpKeyword = Nothing
        Me.lbNetworkAdapterMaxSent.HelpNamespace = Nothing
        Me.lbNetworkAdapterMaxSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkAdapterMaxSent.HelpString = Nothing
        Me.lbNetworkAdapterMaxSent.Location = New System.Drawing.Point(760, 87)
        Me.lbNetworkAdapterMaxSent.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkAdapterMaxSent.Mark = False
        Me.lbNetworkAdapterMaxSent.Name = "lbNetworkAdapterMaxSent"
        Me.lbNetworkAdapterMaxSent.ReducedEditable = False
        Me.lbNetworkAdapterMaxSent.ShowHelp = False
        Me.lbNetworkAdapterMaxSent.Size = New System.Drawing.Size(114, 18)
        Me.lbNetworkAdapterMaxSent.TabIndex = 20
        Me.lbNetworkAdapterMaxSent.Text = "max. Daten/s"
        Me.lbNetworkAdapterMaxSent.TextOnlyEditable = False
        '
        'frNetworkTcp6
        '
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkMaxRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkMaxRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkRetransmittedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkMaxReceived6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkReceivedTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkMaxSend6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkMaxReceived6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkSentTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.lbNetworkMaxSentTcp6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkReceived6)
        Me.frNetworkTcp6.Controls.Add(Me.dfNetworkSend6)
        Me.frNetworkTcp6.Editable = False
        Me.frNetworkTcp6.FitToGrid = False
        Me.frNetworkTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frNetworkTcp6.FixLanguage = False
        Me.frNetworkTcp6.Glass = False
        Me.frNetworkTcp6.Location = New System.Drawing.Point(500, 392)
        Me.frNetworkTcp6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetworkTcp6.Mark = False
        Me.frNetworkTcp6.Name = "frNetworkTcp6"
        Me.frNetworkTcp6.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetworkTcp6.ReducedEditable = False
        Me.frNetworkTcp6.Root = False
        Me.frNetworkTcp6.Size = New System.Drawing.Size(485, 115)
        Me.frNetworkTcp6.TabIndex = 4
        Me.frNetworkTcp6.TabStop = False
        Me.frNetworkTcp6.Text = "TCP 6"
        Me.frNetworkTcp6.TextOnlyEditable = False
        Me.frNetworkTcp6.TranslateDeleteQuestion = ""
        '
        'dfNetworkMaxRetransmittedTcp6
        '
        Me.dfNetworkMaxRetransmittedTcp6.AutoTime = False
        Me.dfNetworkMaxRetransmittedTcp6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxRetransmittedTcp6.Code = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxRetransmittedTcp6.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkMaxRetransmittedTcp6.Editable = False
        Me.dfNetworkMaxRetransmittedTcp6.ErrorProvider = True
        Me.dfNetworkMaxRetransmittedTcp6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxRetransmittedTcp6.FitToGrid = False
        Me.dfNetworkMaxRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxRetransmittedTcp6.FixLanguage = False
        Me.dfNetworkMaxRetransmittedTcp6.Format = ""
        Me.dfNetworkMaxRetransmittedTcp6.HelpKeyword = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.HelpNamespace = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxRetransmittedTcp6.HelpString = Nothing
        Me.dfNetworkMaxRetransmittedTcp6.Location = New System.Drawing.Point(396, 80)
        Me.dfNetworkMaxRetransmittedTcp6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkMaxRetransmittedTcp6.Mark = False
        Me.dfNetworkMaxRetransmittedTcp6.Mask = ""
        Me.dfNetworkMaxRetransmittedTcp6.MaxValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp6.MinValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp6.Name = "dfNetworkMaxRetransmittedTcp6"
        Me.dfNetworkMaxRetransmittedTcp6.OldName = ""
        Me.dfNetworkMaxRetransmittedTcp6.PrimaryKey = False
        Me.dfNetworkMaxRetransmittedTcp6.PrimaryKeyIndex = 0
        Me.dfNetworkMaxRetransmittedTcp6.ReadOnly = True
        Me.dfNetworkMaxRetransmittedTcp6.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkMaxRetransmittedTcp6.ReadOnlyField = True
        Me.dfNetworkMaxRetransmittedTcp6.ReducedEditable = False
        Me.dfNetworkMaxRetransmittedTcp6.ShowHelp = False
        Me.dfNetworkMaxRetransmittedTcp6.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkMaxRetransmittedTcp6.SubMask = ""
        Me.dfNetworkMaxRetransmittedTcp6.TabIndex = 11
        Me.dfNetworkMaxRetransmittedTcp6.TabStop = False
        Me.dfNetworkMaxRetransmittedTcp6.TextOnlyEditable = False
        Me.dfNetworkMaxRetransmittedTcp6.ToolTipText = ""
        Me.dfNetworkMaxRetransmittedTcp6.Valence = 0
        Me.dfNetworkMaxRetransmittedTcp6.Value = ""
        '
        'lbNetworkRetransmittedTcp6
        '
        Me.lbNetworkRetransmittedTcp6.Editable = False
        Me.lbNetworkRetransmittedTcp6.FitToGrid = False
        Me.lbNetworkRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkRetransmittedTcp6.FixLanguage = False
        Me.lbNetworkRetransmittedTcp6.Glass = False
        Me.lbNetworkRetransmittedTcp6.Heading = False
        Me.lbNetworkRetransmittedTcp6.HelpKeyword = Nothing
        Me.lbNetworkRetransmittedTcp6.HelpNamespace = Nothing
        Me.lbNetworkRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkRetransmittedTcp6.HelpString = Nothing
        Me.lbNetworkRetransmittedTcp6.Location = New System.Drawing.Point(7, 82)
        Me.lbNetworkRetransmittedTcp6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkRetransmittedTcp6.Mark = False
        Me.lbNetworkRetransmittedTcp6.Name = "lbNetworkRetransmittedTcp6"
        Me.lbNetworkRetransmittedTcp6.ReducedEditable = False
        Me.lbNetworkRetransmittedTcp6.ShowHelp = False
        Me.lbNetworkRetransmittedTcp6.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkRetransmittedTcp6.TabIndex = 8
        Me.lbNetworkRetransmittedTcp6.Text = "Erneut übertragene/s"
        Me.lbNetworkRetransmittedTcp6.TextOnlyEditable = False
        '
        'lbNetworkMaxRetransmittedTcp6
        '
        Me.lbNetworkMaxRetransmittedTcp6.Editable = False
        Me.lbNetworkMaxRetransmittedTcp6.FitToGrid = False
        Me.lbNetworkMaxRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxRetransmittedTcp6.FixLanguage = False
        Me.lbNetworkMaxRetransmittedTcp6.Glass = False
        Me.lbNetworkMaxRetransmittedTcp6.Heading = False
        Me.lbNetworkMaxRetransmittedTcp6.HelpKeyword = Nothing
        Me.lbNetworkMaxRetransmittedTcp6.HelpNamespace = Nothing
        Me.lbNetworkMaxRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxRetransmittedTcp6.HelpString = Nothing
        Me.lbNetworkMaxRetransmittedTcp6.Location = New System.Drawing.Point(265, 82)
        Me.lbNetworkMaxRetransmittedTcp6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkMaxRetransmittedTcp6.Mark = False
        Me.lbNetworkMaxRetransmittedTcp6.Name = "lbNetworkMaxRetransmittedTcp6"
        Me.lbNetworkMaxRetransmittedTcp6.ReducedEditable = False
        Me.lbNetworkMaxRetransmittedTcp6.ShowHelp = False
        Me.lbNetworkMaxRetransmittedTcp6.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkMaxRetransmittedTcp6.TabIndex = 10
        Me.lbNetworkMaxRetransmittedTcp6.Text = "max. Pakete/s"
        Me.lbNetworkMaxRetransmittedTcp6.TextOnlyEditable = False
        '
        'dfNetworkRetransmittedTcp6
        '
        Me.dfNetworkRetransmittedTcp6.AutoTime = False
        Me.dfNetworkRetransmittedTcp6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkRetransmittedTcp6.Code = Nothing
        Me.dfNetworkRetransmittedTcp6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkRetransmittedTcp6.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkRetransmittedTcp6.Editable = False
        Me.dfNetworkRetransmittedTcp6.ErrorProvider = True
        Me.dfNetworkRetransmittedTcp6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkRetransmittedTcp6.FitToGrid = False
        Me.dfNetworkRetransmittedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkRetransmittedTcp6.FixLanguage = False
        Me.dfNetworkRetransmittedTcp6.Format = ""
        Me.dfNetworkRetransmittedTcp6.HelpKeyword = Nothing
        Me.dfNetworkRetransmittedTcp6.HelpNamespace = Nothing
        Me.dfNetworkRetransmittedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkRetransmittedTcp6.HelpString = Nothing
        Me.dfNetworkRetransmittedTcp6.Location = New System.Drawing.Point(155, 80)
        Me.dfNetworkRetransmittedTcp6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkRetransmittedTcp6.Mark = False
        Me.dfNetworkRetransmittedTcp6.Mask = ""
        Me.dfNetworkRetransmittedTcp6.MaxValue = 0.0R
        Me.dfNetworkRetransmittedTcp6.MinValue = 0.0R
        Me.dfNetworkRetransmittedTcp6.Name = "dfNetworkRetransmittedTcp6"
        Me.dfNetworkRetransmittedTcp6.OldName = ""
        Me.dfNetworkRetransmittedTcp6.PrimaryKey = False
        Me.dfNetworkRetransmittedTcp6.PrimaryKeyIndex = 0
        Me.dfNetworkRetransmittedTcp6.ReadOnly = True
        Me.dfNetworkRetransmittedTcp6.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkRetransmittedTcp6.ReadOnlyField = True
        Me.dfNetworkRetransmittedTcp6.ReducedEditable = False
        Me.dfNetworkRetransmittedTcp6.ShowHelp = False
        Me.dfNetworkRetransmittedTcp6.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkRetransmittedTcp6.SubMask = ""
        Me.dfNetworkRetransmittedTcp6.TabIndex = 9
        Me.dfNetworkRetransmittedTcp6.TabStop = False
        Me.dfNetworkRetransmittedTcp6.TextOnlyEditable = False
        Me.dfNetworkRetransmittedTcp6.ToolTipText = ""
        Me.dfNetworkRetransmittedTcp6.Valence = 0
        Me.dfNetworkRetransmittedTcp6.Value = ""
        '
        'dfNetworkMaxReceived6
        '
        Me.dfNetworkMaxReceived6.AutoTime = False
        Me.dfNetworkMaxReceived6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxReceived6.Code = Nothing
        Me.dfNetworkMaxReceived6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxReceived6.DataFieldType = Controls1.DataField.eFieldType.fString
        Me.dfNetworkMaxReceived6.Editable = False
        Me.dfNetworkMaxReceived6.ErrorProvider = True
        Me.dfNetworkMaxReceived6.FieldType = Controls1.DataField.eFieldType2.Text
        Me.dfNetworkMaxReceived6.FitToGrid = False
        Me.dfNetworkMaxReceived6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxReceived6.FixLanguage = False
        Me.dfNetworkMaxReceived6.Format = ""
    End Sub

End Class
