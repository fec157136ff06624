Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Me.dfNetworkMaxReceived6.HelpKeyword = Nothing
        Me.dfNetworkMaxReceived6.HelpNamespace = Nothing
        Me.dfNetworkMaxReceived6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxReceived6.HelpString = Nothing
        Me.dfNetworkMaxReceived6.Location = New System.Drawing.Point(396, 20)
        Me.dfNetworkMaxReceived6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkMaxReceived6.Mark = False
        Me.dfNetworkMaxReceived6.Mask = ""
        Me.dfNetworkMaxReceived6.MaxValue = 0.0R
        Me.dfNetworkMaxReceived6.MinValue = 0.0R
        Me.dfNetworkMaxReceived6.Name = "dfNetworkMaxReceived6"
        Me.dfNetworkMaxReceived6.OldName = ""
        Me.dfNetworkMaxReceived6.PrimaryKey = False
        Me.dfNetworkMaxReceived6.PrimaryKeyIndex = 0
        Me.dfNetworkMaxReceived6.ReadOnly = True
        Me.dfNetworkMaxReceived6.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkMaxReceived6.ReadOnlyField = True
        Me.dfNetworkMaxReceived6.ReducedEditable = False
        Me.dfNetworkMaxReceived6.ShowHelp = False
        Me.dfNetworkMaxReceived6.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkMaxReceived6.SubMask = ""
        Me.dfNetworkMaxReceived6.TabIndex = 3
        Me.dfNetworkMaxReceived6.TabStop = False
        Me.dfNetworkMaxReceived6.TextOnlyEditable = False
        Me.dfNetworkMaxReceived6.ToolTipText = ""
        Me.dfNetworkMaxReceived6.Valence = 0
        Me.dfNetworkMaxReceived6.Value = ""
        '
        'lbNetworkReceivedTcp6
        '
        Me.lbNetworkReceivedTcp6.Editable = False
        Me.lbNetworkReceivedTcp6.FitToGrid = False
        Me.lbNetworkReceivedTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkReceivedTcp6.FixLanguage = False
        Me.lbNetworkReceivedTcp6.Glass = False
        Me.lbNetworkReceivedTcp6.Heading = False
        Me.lbNetworkReceivedTcp6.HelpKeyword = Nothing
        Me.lbNetworkReceivedTcp6.HelpNamespace = Nothing
        Me.lbNetworkReceivedTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkReceivedTcp6.HelpString = Nothing
        Me.lbNetworkReceivedTcp6.Location = New System.Drawing.Point(7, 22)
        Me.lbNetworkReceivedTcp6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkReceivedTcp6.Mark = False
        Me.lbNetworkReceivedTcp6.Name = "lbNetworkReceivedTcp6"
        Me.lbNetworkReceivedTcp6.ReducedEditable = False
        Me.lbNetworkReceivedTcp6.ShowHelp = False
        Me.lbNetworkReceivedTcp6.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkReceivedTcp6.TabIndex = 0
        Me.lbNetworkReceivedTcp6.Text = "Eingehende Pakete/s"
        Me.lbNetworkReceivedTcp6.TextOnlyEditable = False
        '
        'dfNetworkMaxSend6
        '
        Me.dfNetworkMaxSend6.AutoTime = False
        Me.dfNetworkMaxSend6.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxSend6.Code = Nothing
        Me.dfNetworkMaxSend6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxSend6.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfNetworkMaxSend6.Editable = False
        Me.dfNetworkMaxSend6.ErrorProvider = True
        Me.dfNetworkMaxSend6.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfNetworkMaxSend6.FitToGrid = False
        Me.dfNetworkMaxSend6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxSend6.FixLanguage = False
        Me.dfNetworkMaxSend6.Format = ""
        Me.dfNetworkMaxSend6.HelpKeyword = Nothing
        Me.dfNetworkMaxSend6.HelpNamespace = Nothing
        Me.dfNetworkMaxSend6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxSend6.HelpString = Nothing
        Me.dfNetworkMaxSend6.Location = New System.Drawing.Point(396, 50)
        Me.dfNetworkMaxSend6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkMaxSend6.Mark = False
        Me.dfNetworkMaxSend6.Mask = ""
        Me.dfNetworkMaxSend6.MaxValue = 0.0R
        Me.dfNetworkMaxSend6.MinValue = 0.0R
        Me.dfNetworkMaxSend6.Name = "dfNetworkMaxSend6"
        Me.dfNetworkMaxSend6.OldName = ""
        Me.dfNetworkMaxSend6.PrimaryKey = False
        Me.dfNetworkMaxSend6.PrimaryKeyIndex = 0
        Me.dfNetworkMaxSend6.ReadOnly = True
        Me.dfNetworkMaxSend6.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkMaxSend6.ReadOnlyField = True
        Me.dfNetworkMaxSend6.ReducedEditable = False
        Me.dfNetworkMaxSend6.ShowHelp = False
        Me.dfNetworkMaxSend6.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkMaxSend6.SubMask = ""
        Me.dfNetworkMaxSend6.TabIndex = 7
        Me.dfNetworkMaxSend6.TabStop = False
        Me.dfNetworkMaxSend6.TextOnlyEditable = False
        Me.dfNetworkMaxSend6.ToolTipText = ""
        Me.dfNetworkMaxSend6.Valence = 0
        Me.dfNetworkMaxSend6.Value = ""
        '
        'lbNetworkMaxReceived6
        '
        Me.lbNetworkMaxReceived6.Editable = False
        Me.lbNetworkMaxReceived6.FitToGrid = False
        Me.lbNetworkMaxReceived6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxReceived6.FixLanguage = False
        Me.lbNetworkMaxReceived6.Glass = False
        Me.lbNetworkMaxReceived6.Heading = False
        Me.lbNetworkMaxReceived6.HelpKeyword = Nothing
        Me.lbNetworkMaxReceived6.HelpNamespace = Nothing
        Me.lbNetworkMaxReceived6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxReceived6.HelpString = Nothing
        Me.lbNetworkMaxReceived6.Location = New System.Drawing.Point(265, 22)
        Me.lbNetworkMaxReceived6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkMaxReceived6.Mark = False
        Me.lbNetworkMaxReceived6.Name = "lbNetworkMaxReceived6"
        Me.lbNetworkMaxReceived6.ReducedEditable = False
        Me.lbNetworkMaxReceived6.ShowHelp = False
        Me.lbNetworkMaxReceived6.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkMaxReceived6.TabIndex = 2
        Me.lbNetworkMaxReceived6.Text = "max. Pakete/s"
        Me.lbNetworkMaxReceived6.TextOnlyEditable = False
        '
        'lbNetworkSentTcp6
        '
        Me.lbNetworkSentTcp6.Editable = False
        Me.lbNetworkSentTcp6.FitToGrid = False
        Me.lbNetworkSentTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkSentTcp6.FixLanguage = False
        Me.lbNetworkSentTcp6.Glass = False
        Me.lbNetworkSentTcp6.Heading = False
        Me.lbNetworkSentTcp6.HelpKeyword = Nothing
        Me.lbNetworkSentTcp6.HelpNamespace = Nothing
        Me.lbNetworkSentTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkSentTcp6.HelpString = Nothing
        Me.lbNetworkSentTcp6.Location = New System.Drawing.Point(7, 52)
        Me.lbNetworkSentTcp6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkSentTcp6.Mark = False
        Me.lbNetworkSentTcp6.Name = "lbNetworkSentTcp6"
        Me.lbNetworkSentTcp6.ReducedEditable = False
        Me.lbNetworkSentTcp6.ShowHelp = False
        Me.lbNetworkSentTcp6.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkSentTcp6.TabIndex = 4
        Me.lbNetworkSentTcp6.Text = "Ausgehende Pakete/s"
        Me.lbNetworkSentTcp6.TextOnlyEditable = False
        '
        'lbNetworkMaxSentTcp6
        '
        Me.lbNetworkMaxSentTcp6.Editable = False
        Me.lbNetworkMaxSentTcp6.FitToGrid = False
        Me.lbNetworkMaxSentTcp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxSentTcp6.FixLanguage = False
        Me.lbNetworkMaxSentTcp6.Glass = False
        Me.lbNetworkMaxSentTcp6.Heading = False
        Me.lbNetworkMaxSentTcp6.HelpKeyword = Nothing
        Me.lbNetworkMaxSentTcp6.HelpNamespace = Nothing
        Me.lbNetworkMaxSentTcp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxSentTcp6.HelpString = Nothing
        Me.lbNetworkMaxSentTcp6.Location = New System.Drawing.Point(265, 52)
        Me.lbNetworkMaxSentTcp6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkMaxSentTcp6.Mark = False
        Me.lbNetworkMaxSentTcp6.Name = "lbNetworkMaxSentTcp6"
        Me.lbNetworkMaxSentTcp6.ReducedEditable = False
        Me.lbNetworkMaxSentTcp6.ShowHelp = False
        Me.lbNetworkMaxSentTcp6.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkMaxSentTcp6.TabIndex = 6
        Me.lbNetworkMaxSentTcp6.Text = "max. Pakete/s"
        Me.lbNetworkMaxSentTcp6.TextOnlyEditable = False
        '
        'frNetworkTcp4
        '
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkMaxRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkMaxRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkRetransmittedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkMaxReceived)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkMaxSent)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkMaxReceivedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkMaxSentTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkReceived)
        Me.frNetworkTcp4.Controls.Add(Me.dfNetworkSent)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkReceivedTcp4)
        Me.frNetworkTcp4.Controls.Add(Me.lbNetworkSentTcp4)
        Me.frNetworkTcp4.Editable = False
        Me.frNetworkTcp4.FitToGrid = False
        Me.frNetworkTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frNetworkTcp4.FixLanguage = False
        Me.frNetworkTcp4.Glass = False
        Me.frNetworkTcp4.Location = New System.Drawing.Point(6, 392)
        Me.frNetworkTcp4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetworkTcp4.Mark = False
        Me.frNetworkTcp4.Name = "frNetworkTcp4"
        Me.frNetworkTcp4.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frNetworkTcp4.ReducedEditable = False
        Me.frNetworkTcp4.Root = False
        Me.frNetworkTcp4.Size = New System.Drawing.Size(488, 115)
        Me.frNetworkTcp4.TabIndex = 3
        Me.frNetworkTcp4.TabStop = False
        Me.frNetworkTcp4.Text = "TCP 4"
        Me.frNetworkTcp4.TextOnlyEditable = False
        Me.frNetworkTcp4.TranslateDeleteQuestion = ""
        '
        'dfNetworkMaxRetransmittedTcp4
        '
        Me.dfNetworkMaxRetransmittedTcp4.AutoTime = False
        Me.dfNetworkMaxRetransmittedTcp4.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxRetransmittedTcp4.Code = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxRetransmittedTcp4.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfNetworkMaxRetransmittedTcp4.Editable = False
        Me.dfNetworkMaxRetransmittedTcp4.ErrorProvider = True
        Me.dfNetworkMaxRetransmittedTcp4.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfNetworkMaxRetransmittedTcp4.FitToGrid = False
        Me.dfNetworkMaxRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxRetransmittedTcp4.FixLanguage = False
        Me.dfNetworkMaxRetransmittedTcp4.Format = ""
        Me.dfNetworkMaxRetransmittedTcp4.HelpKeyword = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.HelpNamespace = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxRetransmittedTcp4.HelpString = Nothing
        Me.dfNetworkMaxRetransmittedTcp4.Location = New System.Drawing.Point(396, 80)
        Me.dfNetworkMaxRetransmittedTcp4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkMaxRetransmittedTcp4.Mark = False
        Me.dfNetworkMaxRetransmittedTcp4.Mask = ""
        Me.dfNetworkMaxRetransmittedTcp4.MaxValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp4.MinValue = 0.0R
        Me.dfNetworkMaxRetransmittedTcp4.Name = "dfNetworkMaxRetransmittedTcp4"
        Me.dfNetworkMaxRetransmittedTcp4.OldName = ""
        Me.dfNetworkMaxRetransmittedTcp4.PrimaryKey = False
        Me.dfNetworkMaxRetransmittedTcp4.PrimaryKeyIndex = 0
        Me.dfNetworkMaxRetransmittedTcp4.ReadOnly = True
        Me.dfNetworkMaxRetransmittedTcp4.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkMaxRetransmittedTcp4.ReadOnlyField = True
        Me.dfNetworkMaxRetransmittedTcp4.ReducedEditable = False
        Me.dfNetworkMaxRetransmittedTcp4.ShowHelp = False
        Me.dfNetworkMaxRetransmittedTcp4.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkMaxRetransmittedTcp4.SubMask = ""
        Me.dfNetworkMaxRetransmittedTcp4.TabIndex = 11
        Me.dfNetworkMaxRetransmittedTcp4.TabStop = False
        Me.dfNetworkMaxRetransmittedTcp4.TextOnlyEditable = False
        Me.dfNetworkMaxRetransmittedTcp4.ToolTipText = ""
        Me.dfNetworkMaxRetransmittedTcp4.Valence = 0
        Me.dfNetworkMaxRetransmittedTcp4.Value = ""
        '
        'lbNetworkMaxRetransmittedTcp4
        '
        Me.lbNetworkMaxRetransmittedTcp4.Editable = False
        Me.lbNetworkMaxRetransmittedTcp4.FitToGrid = False
        Me.lbNetworkMaxRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxRetransmittedTcp4.FixLanguage = False
        Me.lbNetworkMaxRetransmittedTcp4.Glass = False
        Me.lbNetworkMaxRetransmittedTcp4.Heading = False
        Me.lbNetworkMaxRetransmittedTcp4.HelpKeyword = Nothing
        Me.lbNetworkMaxRetransmittedTcp4.HelpNamespace = Nothing
        Me.lbNetworkMaxRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxRetransmittedTcp4.HelpString = Nothing
        Me.lbNetworkMaxRetransmittedTcp4.Location = New System.Drawing.Point(265, 82)
        Me.lbNetworkMaxRetransmittedTcp4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkMaxRetransmittedTcp4.Mark = False
        Me.lbNetworkMaxRetransmittedTcp4.Name = "lbNetworkMaxRetransmittedTcp4"
        Me.lbNetworkMaxRetransmittedTcp4.ReducedEditable = False
        Me.lbNetworkMaxRetransmittedTcp4.ShowHelp = False
        Me.lbNetworkMaxRetransmittedTcp4.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkMaxRetransmittedTcp4.TabIndex = 10
        Me.lbNetworkMaxRetransmittedTcp4.Text = "max. Pakete/s"
        Me.lbNetworkMaxRetransmittedTcp4.TextOnlyEditable = False
        '
        'dfNetworkRetransmittedTcp4
        '
        Me.dfNetworkRetransmittedTcp4.AutoTime = False
        Me.dfNetworkRetransmittedTcp4.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkRetransmittedTcp4.Code = Nothing
        Me.dfNetworkRetransmittedTcp4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkRetransmittedTcp4.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfNetworkRetransmittedTcp4.Editable = False
        Me.dfNetworkRetransmittedTcp4.ErrorProvider = True
        Me.dfNetworkRetransmittedTcp4.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfNetworkRetransmittedTcp4.FitToGrid = False
        Me.dfNetworkRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkRetransmittedTcp4.FixLanguage = False
        Me.dfNetworkRetransmittedTcp4.Format = ""
        Me.dfNetworkRetransmittedTcp4.HelpKeyword = Nothing
        Me.dfNetworkRetransmittedTcp4.HelpNamespace = Nothing
        Me.dfNetworkRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkRetransmittedTcp4.HelpString = Nothing
        Me.dfNetworkRetransmittedTcp4.Location = New System.Drawing.Point(155, 80)
        Me.dfNetworkRetransmittedTcp4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkRetransmittedTcp4.Mark = False
        Me.dfNetworkRetransmittedTcp4.Mask = ""
        Me.dfNetworkRetransmittedTcp4.MaxValue = 0.0R
        Me.dfNetworkRetransmittedTcp4.MinValue = 0.0R
        Me.dfNetworkRetransmittedTcp4.Name = "dfNetworkRetransmittedTcp4"
        Me.dfNetworkRetransmittedTcp4.OldName = ""
        Me.dfNetworkRetransmittedTcp4.PrimaryKey = False
        Me.dfNetworkRetransmittedTcp4.PrimaryKeyIndex = 0
        Me.dfNetworkRetransmittedTcp4.ReadOnly = True
        Me.dfNetworkRetransmittedTcp4.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkRetransmittedTcp4.ReadOnlyField = True
        Me.dfNetworkRetransmittedTcp4.ReducedEditable = False
        Me.dfNetworkRetransmittedTcp4.ShowHelp = False
        Me.dfNetworkRetransmittedTcp4.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkRetransmittedTcp4.SubMask = ""
        Me.dfNetworkRetransmittedTcp4.TabIndex = 9
        Me.dfNetworkRetransmittedTcp4.TabStop = False
        Me.dfNetworkRetransmittedTcp4.TextOnlyEditable = False
        Me.dfNetworkRetransmittedTcp4.ToolTipText = ""
        Me.dfNetworkRetransmittedTcp4.Valence = 0
        Me.dfNetworkRetransmittedTcp4.Value = ""
        '
        'lbNetworkRetransmittedTcp4
        '
        Me.lbNetworkRetransmittedTcp4.Editable = False
        Me.lbNetworkRetransmittedTcp4.FitToGrid = False
        Me.lbNetworkRetransmittedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkRetransmittedTcp4.FixLanguage = False
        Me.lbNetworkRetransmittedTcp4.Glass = False
        Me.lbNetworkRetransmittedTcp4.Heading = False
        Me.lbNetworkRetransmittedTcp4.HelpKeyword = Nothing
        Me.lbNetworkRetransmittedTcp4.HelpNamespace = Nothing
        Me.lbNetworkRetransmittedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkRetransmittedTcp4.HelpString = Nothing
        Me.lbNetworkRetransmittedTcp4.Location = New System.Drawing.Point(7, 82)
        Me.lbNetworkRetransmittedTcp4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkRetransmittedTcp4.Mark = False
        Me.lbNetworkRetransmittedTcp4.Name = "lbNetworkRetransmittedTcp4"
        Me.lbNetworkRetransmittedTcp4.ReducedEditable = False
        Me.lbNetworkRetransmittedTcp4.ShowHelp = False
        Me.lbNetworkRetransmittedTcp4.Size = New System.Drawing.Size(141, 18)
        Me.lbNetworkRetransmittedTcp4.TabIndex = 8
        Me.lbNetworkRetransmittedTcp4.Text = "Erneut übertragene/s"
        Me.lbNetworkRetransmittedTcp4.TextOnlyEditable = False
        '
        'dfNetworkMaxReceived
        '
        Me.dfNetworkMaxReceived.AutoTime = False
        Me.dfNetworkMaxReceived.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxReceived.Code = Nothing
        Me.dfNetworkMaxReceived.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxReceived.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfNetworkMaxReceived.Editable = False
        Me.dfNetworkMaxReceived.ErrorProvider = True
        Me.dfNetworkMaxReceived.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfNetworkMaxReceived.FitToGrid = False
        Me.dfNetworkMaxReceived.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxReceived.FixLanguage = False
        Me.dfNetworkMaxReceived.Format = ""
        Me.dfNetworkMaxReceived.HelpKeyword = Nothing
        Me.dfNetworkMaxReceived.HelpNamespace = Nothing
        Me.dfNetworkMaxReceived.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxReceived.HelpString = Nothing
        Me.dfNetworkMaxReceived.Location = New System.Drawing.Point(396, 20)
        Me.dfNetworkMaxReceived.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkMaxReceived.Mark = False
        Me.dfNetworkMaxReceived.Mask = ""
        Me.dfNetworkMaxReceived.MaxValue = 0.0R
        Me.dfNetworkMaxReceived.MinValue = 0.0R
        Me.dfNetworkMaxReceived.Name = "dfNetworkMaxReceived"
        Me.dfNetworkMaxReceived.OldName = ""
        Me.dfNetworkMaxReceived.PrimaryKey = False
        Me.dfNetworkMaxReceived.PrimaryKeyIndex = 0
        Me.dfNetworkMaxReceived.ReadOnly = True
        Me.dfNetworkMaxReceived.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkMaxReceived.ReadOnlyField = True
        Me.dfNetworkMaxReceived.ReducedEditable = False
        Me.dfNetworkMaxReceived.ShowHelp = False
        Me.dfNetworkMaxReceived.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkMaxReceived.SubMask = ""
        Me.dfNetworkMaxReceived.TabIndex = 3
        Me.dfNetworkMaxReceived.TabStop = False
        Me.dfNetworkMaxReceived.TextOnlyEditable = False
        Me.dfNetworkMaxReceived.ToolTipText = ""
        Me.dfNetworkMaxReceived.Valence = 0
        Me.dfNetworkMaxReceived.Value = ""
        '
        'dfNetworkMaxSent
        '
        Me.dfNetworkMaxSent.AutoTime = False
        Me.dfNetworkMaxSent.BackColor = System.Drawing.SystemColors.Control
        Me.dfNetworkMaxSent.Code = Nothing
        Me.dfNetworkMaxSent.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfNetworkMaxSent.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfNetworkMaxSent.Editable = False
        Me.dfNetworkMaxSent.ErrorProvider = True
        Me.dfNetworkMaxSent.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfNetworkMaxSent.FitToGrid = False
        Me.dfNetworkMaxSent.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfNetworkMaxSent.FixLanguage = False
        Me.dfNetworkMaxSent.Format = ""
        Me.dfNetworkMaxSent.HelpKeyword = Nothing
        Me.dfNetworkMaxSent.HelpNamespace = Nothing
        Me.dfNetworkMaxSent.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfNetworkMaxSent.HelpString = Nothing
        Me.dfNetworkMaxSent.Location = New System.Drawing.Point(396, 50)
        Me.dfNetworkMaxSent.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfNetworkMaxSent.Mark = False
        Me.dfNetworkMaxSent.Mask = ""
        Me.dfNetworkMaxSent.MaxValue = 0.0R
        Me.dfNetworkMaxSent.MinValue = 0.0R
        Me.dfNetworkMaxSent.Name = "dfNetworkMaxSent"
        Me.dfNetworkMaxSent.OldName = ""
        Me.dfNetworkMaxSent.PrimaryKey = False
        Me.dfNetworkMaxSent.PrimaryKeyIndex = 0
        Me.dfNetworkMaxSent.ReadOnly = True
        Me.dfNetworkMaxSent.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfNetworkMaxSent.ReadOnlyField = True
        Me.dfNetworkMaxSent.ReducedEditable = False
        Me.dfNetworkMaxSent.ShowHelp = False
        Me.dfNetworkMaxSent.Size = New System.Drawing.Size(82, 23)
        Me.dfNetworkMaxSent.SubMask = ""
        Me.dfNetworkMaxSent.TabIndex = 7
        Me.dfNetworkMaxSent.TabStop = False
        Me.dfNetworkMaxSent.TextOnlyEditable = False
        Me.dfNetworkMaxSent.ToolTipText = ""
        Me.dfNetworkMaxSent.Valence = 0
        Me.dfNetworkMaxSent.Value = ""
        '
        'lbNetworkMaxReceivedTcp4
        '
        Me.lbNetworkMaxReceivedTcp4.Editable = False
        Me.lbNetworkMaxReceivedTcp4.FitToGrid = False
        Me.lbNetworkMaxReceivedTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxReceivedTcp4.FixLanguage = False
        Me.lbNetworkMaxReceivedTcp4.Glass = False
        Me.lbNetworkMaxReceivedTcp4.Heading = False
        Me.lbNetworkMaxReceivedTcp4.HelpKeyword = Nothing
        Me.lbNetworkMaxReceivedTcp4.HelpNamespace = Nothing
        Me.lbNetworkMaxReceivedTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxReceivedTcp4.HelpString = Nothing
        Me.lbNetworkMaxReceivedTcp4.Location = New System.Drawing.Point(265, 22)
        Me.lbNetworkMaxReceivedTcp4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkMaxReceivedTcp4.Mark = False
        Me.lbNetworkMaxReceivedTcp4.Name = "lbNetworkMaxReceivedTcp4"
        Me.lbNetworkMaxReceivedTcp4.ReducedEditable = False
        Me.lbNetworkMaxReceivedTcp4.ShowHelp = False
        Me.lbNetworkMaxReceivedTcp4.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkMaxReceivedTcp4.TabIndex = 2
        Me.lbNetworkMaxReceivedTcp4.Text = "max. Pakete/s"
        Me.lbNetworkMaxReceivedTcp4.TextOnlyEditable = False
        '
        'lbNetworkMaxSentTcp4
        '
        Me.lbNetworkMaxSentTcp4.Editable = False
        Me.lbNetworkMaxSentTcp4.FitToGrid = False
        Me.lbNetworkMaxSentTcp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbNetworkMaxSentTcp4.FixLanguage = False
        Me.lbNetworkMaxSentTcp4.Glass = False
        Me.lbNetworkMaxSentTcp4.Heading = False
        Me.lbNetworkMaxSentTcp4.HelpKeyword = Nothing
        Me.lbNetworkMaxSentTcp4.HelpNamespace = Nothing
        Me.lbNetworkMaxSentTcp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbNetworkMaxSentTcp4.HelpString = Nothing
        Me.lbNetworkMaxSentTcp4.Location = New System.Drawing.Point(265, 52)
        Me.lbNetworkMaxSentTcp4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbNetworkMaxSentTcp4.Mark = False
        Me.lbNetworkMaxSentTcp4.Name = "lbNetworkMaxSentTcp4"
        Me.lbNetworkMaxSentTcp4.ReducedEditable = False
        Me.lbNetworkMaxSentTcp4.ShowHelp = False
        Me.lbNetworkMaxSentTcp4.Size = New System.Drawing.Size(103, 18)
        Me.lbNetworkMaxSentTcp4.TabIndex = 6
        Me.lbNetworkMaxSentTcp4.Text = "max. Pakete/s"
        Me.lbNetworkMaxSentTcp4.TextOnlyEditable = False
        '
        'frInternet
        '
        Me.frInternet.Controls.Add(Me.lbIp6)
        Me.frInternet.Controls.Add(Me.dfIp6)
        Me.frInternet.Controls.Add(Me.dfIp4)
        Me.frInternet.Controls.Add(Me.lbIP)
        Me.frInternet.Controls.Add(Me.cbInternet)
        Me.frInternet.Controls.Add(Me.dfInternetConnectionType)
        Me.frInternet.Controls.Add(Me.lbInternetConnetionTyp)
        Me.frInternet.Controls.Add(Me.lbInternet)
        Me.frInternet.Editable = False
        Me.frInternet.FitToGrid = False
        Me.frInternet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frInternet.FixLanguage = False
        Me.frInternet.Glass = False
        Me.frInternet.Location = New System.Drawing.Point(6, 325)
        Me.frInternet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frInternet.Mark = False
        Me.frInternet.Name = "frInternet"
        Me.frInternet.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frInternet.ReducedEditable = False
        Me.frInternet.Root = False
        Me.frInternet.Size = New System.Drawing.Size(980, 60)
        Me.frInternet.TabIndex = 2
        Me.frInternet.TabStop = False
        Me.frInternet.Text = "Internet"
        Me.frInternet.TextOnlyEditable = False
        Me.frInternet.TranslateDeleteQuestion = ""
        '
        'lbIp6
        '
        Me.lbIp6.Editable = False
        Me.lbIp6.FitToGrid = False
        Me.lbIp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIp6.FixLanguage = False
        Me.lbIp6.Glass = False
        Me.lbIp6.Heading = False
        Me.lbIp6.HelpKeyword = Nothing
        Me.lbIp6.HelpNamespace = Nothing
        Me.lbIp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIp6.HelpString = Nothing
        Me.lbIp6.Location = New System.Drawing.Point(584, 25)
        Me.lbIp6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbIp6.Mark = False
        Me.lbIp6.Name = "lbIp6"
        Me.lbIp6.ReducedEditable = False
        Me.lbIp6.ShowHelp = False
        Me.lbIp6.Size = New System.Drawing.Size(58, 18)
        Me.lbIp6.TabIndex = 6
        Me.lbIp6.Text = "IP v6"
        Me.lbIp6.TextOnlyEditable = False
        '
        'dfIp6
        '
        Me.dfIp6.AutoTime = False
        Me.dfIp6.BackColor = System.Drawing.SystemColors.Control
        Me.dfIp6.Code = Nothing
        Me.dfIp6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfIp6.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfIp6.Editable = False
        Me.dfIp6.ErrorProvider = True
        Me.dfIp6.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfIp6.FitToGrid = False
        Me.dfIp6.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfIp6.FixLanguage = False
        Me.dfIp6.Format = ""
        Me.dfIp6.HelpKeyword = Nothing
        Me.dfIp6.HelpNamespace = Nothing
        Me.dfIp6.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfIp6.HelpString = Nothing
        Me.dfIp6.Location = New System.Drawing.Point(652, 23)
        Me.dfIp6.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfIp6.Mark = False
        Me.dfIp6.Mask = ""
        Me.dfIp6.MaxValue = 0.0R
        Me.dfIp6.MinValue = 0.0R
        Me.dfIp6.Name = "dfIp6"
        Me.dfIp6.OldName = ""
        Me.dfIp6.PrimaryKey = False
        Me.dfIp6.PrimaryKeyIndex = 0
        Me.dfIp6.ReadOnly = True
        Me.dfIp6.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfIp6.ReadOnlyField = True
        Me.dfIp6.ReducedEditable = False
        Me.dfIp6.ShowHelp = False
        Me.dfIp6.Size = New System.Drawing.Size(322, 23)
        Me.dfIp6.SubMask = ""
        Me.dfIp6.TabIndex = 7
        Me.dfIp6.TabStop = False
        Me.dfIp6.TextOnlyEditable = False
        Me.dfIp6.ToolTipText = ""
        Me.dfIp6.Valence = 0
        Me.dfIp6.Value = ""
        '
        'dfIp4
        '
        Me.dfIp4.AutoTime = False
        Me.dfIp4.BackColor = System.Drawing.SystemColors.Control
        Me.dfIp4.Code = Nothing
        Me.dfIp4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfIp4.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfIp4.Editable = False
        Me.dfIp4.ErrorProvider = True
        Me.dfIp4.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfIp4.FitToGrid = False
        Me.dfIp4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfIp4.FixLanguage = False
        Me.dfIp4.Format = ""
        Me.dfIp4.HelpKeyword = Nothing
        Me.dfIp4.HelpNamespace = Nothing
        Me.dfIp4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfIp4.HelpString = Nothing
        Me.dfIp4.Location = New System.Drawing.Point(457, 23)
        Me.dfIp4.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfIp4.Mark = False
        Me.dfIp4.Mask = ""
        Me.dfIp4.MaxValue = 0.0R
        Me.dfIp4.MinValue = 0.0R
        Me.dfIp4.Name = "dfIp4"
        Me.dfIp4.OldName = ""
        Me.dfIp4.PrimaryKey = False
        Me.dfIp4.PrimaryKeyIndex = 0
        Me.dfIp4.ReadOnly = True
        Me.dfIp4.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfIp4.ReadOnlyField = True
        Me.dfIp4.ReducedEditable = False
        Me.dfIp4.ShowHelp = False
        Me.dfIp4.Size = New System.Drawing.Size(107, 23)
        Me.dfIp4.SubMask = ""
        Me.dfIp4.TabIndex = 5
        Me.dfIp4.TabStop = False
        Me.dfIp4.TextOnlyEditable = False
        Me.dfIp4.ToolTipText = ""
        Me.dfIp4.Valence = 0
        Me.dfIp4.Value = ""
        '
        'lbIP
        '
        Me.lbIP.Editable = False
        Me.lbIP.FitToGrid = False
        Me.lbIP.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbIP.FixLanguage = False
        Me.lbIP.Glass = False
        Me.lbIP.Heading = False
        Me.lbIP.HelpKeyword = Nothing
        Me.lbIP.HelpNamespace = Nothing
        Me.lbIP.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbIP.HelpString = Nothing
        Me.lbIP.Location = New System.Drawing.Point(399, 25)
        Me.lbIP.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbIP.Mark = False
        Me.lbIP.Name = "lbIP"
        Me.lbIP.ReducedEditable = False
        Me.lbIP.ShowHelp = False
        Me.lbIP.Size = New System.Drawing.Size(47, 18)
        Me.lbIP.TabIndex = 4
        Me.lbIP.Text = "IP v4"
        Me.lbIP.TextOnlyEditable = False
        '
        'cbInternet
        '
        Me.cbInternet.AutoCheck = False
        Me.cbInternet.AutoSize = True
        Me.cbInternet.Code = Nothing
        Me.cbInternet.Editable = False
        Me.cbInternet.FitToGrid = False
        Me.cbInternet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbInternet.FixLanguage = False
        Me.cbInternet.Glass = False
        Me.cbInternet.HelpKeyword = Nothing
        Me.cbInternet.HelpNamespace = Nothing
        Me.cbInternet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbInternet.HelpString = Nothing
        Me.cbInternet.Location = New System.Drawing.Point(89, 27)
        Me.cbInternet.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbInternet.Mark = False
        Me.cbInternet.Name = "cbInternet"
        Me.cbInternet.OldName = ""
        Me.cbInternet.ReducedEditable = False
        Me.cbInternet.ShowHelp = False
        Me.cbInternet.Size = New System.Drawing.Size(15, 14)
        Me.cbInternet.TabIndex = 1
        Me.cbInternet.TextOnlyEditable = False
        Me.cbInternet.ToolTipText = ""
        Me.cbInternet.UseVisualStyleBackColor = True
        '
        'dfInternetConnectionType
        '
        Me.dfInternetConnectionType.AutoTime = False
        Me.dfInternetConnectionType.BackColor = System.Drawing.SystemColors.Control
        Me.dfInternetConnectionType.Code = Nothing
        Me.dfInternetConnectionType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfInternetConnectionType.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfInternetConnectionType.Editable = False
        Me.dfInternetConnectionType.ErrorProvider = True
        Me.dfInternetConnectionType.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfInternetConnectionType.FitToGrid = False
        Me.dfInternetConnectionType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfInternetConnectionType.FixLanguage = False
        Me.dfInternetConnectionType.Format = ""
        Me.dfInternetConnectionType.HelpKeyword = Nothing
        Me.dfInternetConnectionType.HelpNamespace = Nothing
        Me.dfInternetConnectionType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfInternetConnectionType.HelpString = Nothing
        Me.dfInternetConnectionType.Location = New System.Drawing.Point(236, 23)
        Me.dfInternetConnectionType.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfInternetConnectionType.Mark = False
        Me.dfInternetConnectionType.Mask = ""
        Me.dfInternetConnectionType.MaxValue = 0.0R
        Me.dfInternetConnectionType.MinValue = 0.0R
        Me.dfInternetConnectionType.Name = "dfInternetConnectionType"
        Me.dfInternetConnectionType.OldName = ""
        Me.dfInternetConnectionType.PrimaryKey = False
        Me.dfInternetConnectionType.PrimaryKeyIndex = 0
        Me.dfInternetConnectionType.ReadOnly = True
        Me.dfInternetConnectionType.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfInternetConnectionType.ReadOnlyField = True
        Me.dfInternetConnectionType.ReducedEditable = False
        Me.dfInternetConnectionType.ShowHelp = False
        Me.dfInternetConnectionType.Size = New System.Drawing.Size(150, 23)
        Me.dfInternetConnectionType.SubMask = ""
        Me.dfInternetConnectionType.TabIndex = 3
        Me.dfInternetConnectionType.TabStop = False
        Me.dfInternetConnectionType.TextOnlyEditable = False
        Me.dfInternetConnectionType.ToolTipText = ""
        Me.dfInternetConnectionType.Valence = 0
        Me.dfInternetConnectionType.Value = ""
        '
        'lbInternetConnetionTyp
        '
        Me.lbInternetConnetionTyp.Editable = False
        Me.lbInternetConnetionTyp.FitToGrid = False
        Me.lbInternetConnetionTyp.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInternetConnetionTyp.FixLanguage = False
        Me.lbInternetConnetionTyp.Glass = False
        Me.lbInternetConnetionTyp.Heading = False
        Me.lbInternetConnetionTyp.HelpKeyword = Nothing
        Me.lbInternetConnetionTyp.HelpNamespace = Nothing
        Me.lbInternetConnetionTyp.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInternetConnetionTyp.HelpString = Nothing
        Me.lbInternetConnetionTyp.Location = New System.Drawing.Point(126, 25)
        Me.lbInternetConnetionTyp.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbInternetConnetionTyp.Mark = False
        Me.lbInternetConnetionTyp.Name = "lbInternetConnetionTyp"
        Me.lbInternetConnetionTyp.ReducedEditable = False
        Me.lbInternetConnetionTyp.ShowHelp = False
        Me.lbInternetConnetionTyp.Size = New System.Drawing.Size(103, 18)
        Me.lbInternetConnetionTyp.TabIndex = 2
        Me.lbInternetConnetionTyp.Text = "Verbindungstyp"
        Me.lbInternetConnetionTyp.TextOnlyEditable = False
        '
        'lbInternet
        '
        Me.lbInternet.Editable = False
        Me.lbInternet.FitToGrid = False
        Me.lbInternet.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInternet.FixLanguage = False
        Me.lbInternet.Glass = False
        Me.lbInternet.Heading = False
        Me.lbInternet.HelpKeyword = Nothing
        Me.lbInternet.HelpNamespace = Nothing
        Me.lbInternet.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInternet.HelpString = Nothing
        Me.lbInternet.Location = New System.Drawing.Point(9, 25)
        Me.lbInternet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbInternet.Mark = False
        Me.lbInternet.Name = "lbInternet"
        Me.lbInternet.ReducedEditable = False
        Me.lbInternet.ShowHelp = False
        Me.lbInternet.Size = New System.Drawing.Size(72, 18)
        Me.lbInternet.TabIndex = 0
        Me.lbInternet.Text = "Verbunden"
        Me.lbInternet.TextOnlyEditable = False
        '
        'tpPrinter
        '
        Me.tpPrinter.Controls.Add(Me.frPrinterPaperSetting)
        Me.tpPrinter.Controls.Add(Me.frPrintOptions)
        Me.tpPrinter.Controls.Add(Me.frPrinterStat)
        Me.tpPrinter.Controls.Add(Me.frPrinter)
        Me.tpPrinter.Location = New System.Drawing.Point(4, 24)
        Me.tpPrinter.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpPrinter.Name = "tpPrinter"
        Me.tpPrinter.Size = New System.Drawing.Size(992, 518)
        Me.tpPrinter.TabIndex = 5
        Me.tpPrinter.Text = "Drucker"
        Me.tpPrinter.UseVisualStyleBackColor = True
        '
        'frPrinterPaperSetting
        '
        Me.frPrinterPaperSetting.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.frPrinterPaperSetting.Controls.Add(Me.panPrinterSettingsColor)
        Me.frPrinterPaperSetting.Controls.Add(Me.panPrinterSettingsDublex)
        Me.frPrinterPaperSetting.Controls.Add(Me.frPrinterSettingsPaper)
        Me.frPrinterPaperSetting.Controls.Add(Me.frPrinterSettingsMargins)
        Me.frPrinterPaperSetting.Controls.Add(Me.frPrinterSettingsLandscape)
        Me.frPrinterPaperSetting.Controls.Add(Me.dfPrinterSettingsResolution)
        Me.frPrinterPaperSetting.Controls.Add(Me.lbPrinterSettingsResolution)
        Me.frPrinterPaperSetting.Controls.Add(Me.lbPrinterSettingsColor)
        Me.frPrinterPaperSetting.Controls.Add(Me.lbPrinterSettingsDublex)
        Me.frPrinterPaperSetting.Editable = False
        Me.frPrinterPaperSetting.FitToGrid = False
        Me.frPrinterPaperSetting.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterPaperSetting.FixLanguage = False
        Me.frPrinterPaperSetting.Glass = False
        Me.frPrinterPaperSetting.Location = New System.Drawing.Point(7, 336)
        Me.frPrinterPaperSetting.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterPaperSetting.Mark = False
        Me.frPrinterPaperSetting.Name = "frPrinterPaperSetting"
        Me.frPrinterPaperSetting.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterPaperSetting.ReducedEditable = False
        Me.frPrinterPaperSetting.Root = False
        Me.frPrinterPaperSetting.Size = New System.Drawing.Size(980, 172)
        Me.frPrinterPaperSetting.TabIndex = 3
        Me.frPrinterPaperSetting.TabStop = False
        Me.frPrinterPaperSetting.Text = "Seiteneinstellungen"
        Me.frPrinterPaperSetting.TextOnlyEditable = False
        Me.frPrinterPaperSetting.TranslateDeleteQuestion = ""
        '
        'panPrinterSettingsColor
        '
        Me.panPrinterSettingsColor.Controls.Add(Me.rbPrinterSettingsColorNo)
        Me.panPrinterSettingsColor.Controls.Add(Me.rbPrinterSettingsColorYes)
        Me.panPrinterSettingsColor.Location = New System.Drawing.Point(343, 18)
        Me.panPrinterSettingsColor.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panPrinterSettingsColor.Name = "panPrinterSettingsColor"
        Me.panPrinterSettingsColor.Size = New System.Drawing.Size(122, 32)
        Me.panPrinterSettingsColor.TabIndex = 3
        '
        'rbPrinterSettingsColorNo
        '
        Me.rbPrinterSettingsColorNo.AutoCheck = False
        Me.rbPrinterSettingsColorNo.AutoSize = True
        Me.rbPrinterSettingsColorNo.Checked = True
        Me.rbPrinterSettingsColorNo.Code = Nothing
        Me.rbPrinterSettingsColorNo.Editable = False
        Me.rbPrinterSettingsColorNo.FitToGrid = False
        Me.rbPrinterSettingsColorNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsColorNo.FixLanguage = False
        Me.rbPrinterSettingsColorNo.Glass = False
        Me.rbPrinterSettingsColorNo.GroupName = Nothing
        Me.rbPrinterSettingsColorNo.HelpKeyword = Nothing
        Me.rbPrinterSettingsColorNo.HelpNamespace = Nothing
        Me.rbPrinterSettingsColorNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsColorNo.HelpString = Nothing
        Me.rbPrinterSettingsColorNo.Location = New System.Drawing.Point(64, 6)
        Me.rbPrinterSettingsColorNo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterSettingsColorNo.Mark = False
        Me.rbPrinterSettingsColorNo.Name = "rbPrinterSettingsColorNo"
        Me.rbPrinterSettingsColorNo.OldName = ""
        Me.rbPrinterSettingsColorNo.ReducedEditable = False
        Me.rbPrinterSettingsColorNo.ShowHelp = False
        Me.rbPrinterSettingsColorNo.Size = New System.Drawing.Size(48, 19)
        Me.rbPrinterSettingsColorNo.TabIndex = 1
        Me.rbPrinterSettingsColorNo.TabStop = True
        Me.rbPrinterSettingsColorNo.Text = "nein"
        Me.rbPrinterSettingsColorNo.TextOnlyEditable = False
        Me.rbPrinterSettingsColorNo.ToolTipText = ""
        Me.rbPrinterSettingsColorNo.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsColorNo.Valence = 0
        '
        'rbPrinterSettingsColorYes
        '
        Me.rbPrinterSettingsColorYes.AutoCheck = False
        Me.rbPrinterSettingsColorYes.AutoSize = True
        Me.rbPrinterSettingsColorYes.Code = Nothing
        Me.rbPrinterSettingsColorYes.Editable = False
        Me.rbPrinterSettingsColorYes.FitToGrid = False
        Me.rbPrinterSettingsColorYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsColorYes.FixLanguage = False
        Me.rbPrinterSettingsColorYes.Glass = False
        Me.rbPrinterSettingsColorYes.GroupName = Nothing
        Me.rbPrinterSettingsColorYes.HelpKeyword = Nothing
        Me.rbPrinterSettingsColorYes.HelpNamespace = Nothing
        Me.rbPrinterSettingsColorYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsColorYes.HelpString = Nothing
        Me.rbPrinterSettingsColorYes.Location = New System.Drawing.Point(6, 6)
        Me.rbPrinterSettingsColorYes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterSettingsColorYes.Mark = False
        Me.rbPrinterSettingsColorYes.Name = "rbPrinterSettingsColorYes"
        Me.rbPrinterSettingsColorYes.OldName = ""
        Me.rbPrinterSettingsColorYes.ReducedEditable = False
        Me.rbPrinterSettingsColorYes.ShowHelp = False
        Me.rbPrinterSettingsColorYes.Size = New System.Drawing.Size(34, 19)
        Me.rbPrinterSettingsColorYes.TabIndex = 0
        Me.rbPrinterSettingsColorYes.TabStop = True
        Me.rbPrinterSettingsColorYes.Text = "ja"
        Me.rbPrinterSettingsColorYes.TextOnlyEditable = False
        Me.rbPrinterSettingsColorYes.ToolTipText = ""
        Me.rbPrinterSettingsColorYes.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsColorYes.Valence = 0
        '
        'panPrinterSettingsDublex
        '
        Me.panPrinterSettingsDublex.Controls.Add(Me.rbPrinterSettingsDublexNo)
        Me.panPrinterSettingsDublex.Controls.Add(Me.rbPrinterSettingsDublexYes)
        Me.panPrinterSettingsDublex.Location = New System.Drawing.Point(126, 18)
        Me.panPrinterSettingsDublex.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.panPrinterSettingsDublex.Name = "panPrinterSettingsDublex"
        Me.panPrinterSettingsDublex.Size = New System.Drawing.Size(122, 32)
        Me.panPrinterSettingsDublex.TabIndex = 1
        '
        'rbPrinterSettingsDublexNo
        '
        Me.rbPrinterSettingsDublexNo.AutoCheck = False
        Me.rbPrinterSettingsDublexNo.AutoSize = True
        Me.rbPrinterSettingsDublexNo.Checked = True
        Me.rbPrinterSettingsDublexNo.Code = Nothing
        Me.rbPrinterSettingsDublexNo.Editable = False
        Me.rbPrinterSettingsDublexNo.FitToGrid = False
        Me.rbPrinterSettingsDublexNo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsDublexNo.FixLanguage = False
        Me.rbPrinterSettingsDublexNo.Glass = False
        Me.rbPrinterSettingsDublexNo.GroupName = Nothing
        Me.rbPrinterSettingsDublexNo.HelpKeyword = Nothing
        Me.rbPrinterSettingsDublexNo.HelpNamespace = Nothing
        Me.rbPrinterSettingsDublexNo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsDublexNo.HelpString = Nothing
        Me.rbPrinterSettingsDublexNo.Location = New System.Drawing.Point(64, 6)
        Me.rbPrinterSettingsDublexNo.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterSettingsDublexNo.Mark = False
        Me.rbPrinterSettingsDublexNo.Name = "rbPrinterSettingsDublexNo"
        Me.rbPrinterSettingsDublexNo.OldName = ""
        Me.rbPrinterSettingsDublexNo.ReducedEditable = False
        Me.rbPrinterSettingsDublexNo.ShowHelp = False
        Me.rbPrinterSettingsDublexNo.Size = New System.Drawing.Size(48, 19)
        Me.rbPrinterSettingsDublexNo.TabIndex = 1
        Me.rbPrinterSettingsDublexNo.TabStop = True
        Me.rbPrinterSettingsDublexNo.Text = "nein"
        Me.rbPrinterSettingsDublexNo.TextOnlyEditable = False
        Me.rbPrinterSettingsDublexNo.ToolTipText = ""
        Me.rbPrinterSettingsDublexNo.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsDublexNo.Valence = 0
        '
        'rbPrinterSettingsDublexYes
        '
        Me.rbPrinterSettingsDublexYes.AutoCheck = False
        Me.rbPrinterSettingsDublexYes.AutoSize = True
        Me.rbPrinterSettingsDublexYes.Code = Nothing
        Me.rbPrinterSettingsDublexYes.Editable = False
        Me.rbPrinterSettingsDublexYes.FitToGrid = False
        Me.rbPrinterSettingsDublexYes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbPrinterSettingsDublexYes.FixLanguage = False
        Me.rbPrinterSettingsDublexYes.Glass = False
        Me.rbPrinterSettingsDublexYes.GroupName = Nothing
        Me.rbPrinterSettingsDublexYes.HelpKeyword = Nothing
        Me.rbPrinterSettingsDublexYes.HelpNamespace = Nothing
        Me.rbPrinterSettingsDublexYes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbPrinterSettingsDublexYes.HelpString = Nothing
        Me.rbPrinterSettingsDublexYes.Location = New System.Drawing.Point(6, 6)
        Me.rbPrinterSettingsDublexYes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.rbPrinterSettingsDublexYes.Mark = False
        Me.rbPrinterSettingsDublexYes.Name = "rbPrinterSettingsDublexYes"
        Me.rbPrinterSettingsDublexYes.OldName = ""
        Me.rbPrinterSettingsDublexYes.ReducedEditable = False
        Me.rbPrinterSettingsDublexYes.ShowHelp = False
        Me.rbPrinterSettingsDublexYes.Size = New System.Drawing.Size(34, 19)
        Me.rbPrinterSettingsDublexYes.TabIndex = 0
        Me.rbPrinterSettingsDublexYes.TabStop = True
        Me.rbPrinterSettingsDublexYes.Text = "ja"
        Me.rbPrinterSettingsDublexYes.TextOnlyEditable = False
        Me.rbPrinterSettingsDublexYes.ToolTipText = ""
        Me.rbPrinterSettingsDublexYes.UseVisualStyleBackColor = True
        Me.rbPrinterSettingsDublexYes.Valence = 0
        '
        'frPrinterSettingsPaper
        '
        Me.frPrinterSettingsPaper.Controls.Add(Me.dfPrinterSettingsPaperSizes)
        Me.frPrinterSettingsPaper.Controls.Add(Me.lbPrinterSettingsPaperSizes)
        Me.frPrinterSettingsPaper.Controls.Add(Me.lbPrinterSettingsPaperSource)
        Me.frPrinterSettingsPaper.Controls.Add(Me.dfPrinterSettingsPaperSource)
        Me.frPrinterSettingsPaper.Editable = False
        Me.frPrinterSettingsPaper.FitToGrid = False
        Me.frPrinterSettingsPaper.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frPrinterSettingsPaper.FixLanguage = False
        Me.frPrinterSettingsPaper.Glass = False
        Me.frPrinterSettingsPaper.Location = New System.Drawing.Point(7, 61)
        Me.frPrinterSettingsPaper.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterSettingsPaper.Mark = False
        Me.frPrinterSettingsPaper.Name = "frPrinterSettingsPaper"
        Me.frPrinterSettingsPaper.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frPrinterSettingsPaper.ReducedEditable = False
        Me.frPrinterSettingsPaper.Root = False
        Me.frPrinterSettingsPaper.Size = New System.Drawing.Size(446, 93)
        Me.frPrinterSettingsPaper.TabIndex = 6
        Me.frPrinterSettingsPaper.TabStop = False
        Me.frPrinterSettingsPaper.Text = "Papier"
        Me.frPrinterSettingsPaper.TextOnlyEditable = False
        Me.frPrinterSettingsPaper.TranslateDeleteQuestion = ""
        '
        'dfPrinterSettingsPaperSizes
        '
        Me.dfPrinterSettingsPaperSizes.AutoTime = False
        Me.dfPrinterSettingsPaperSizes.BackColor = System.Drawing.SystemColors.Control
        Me.dfPrinterSettingsPaperSizes.Code = Nothing
        Me.dfPrinterSettingsPaperSizes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfPrinterSettingsPaperSizes.DataFieldType = Controls1.DataField.eFieldType.Num
        Me.dfPrinterSettingsPaperSizes.Editable = False
        Me.dfPrinterSettingsPaperSizes.ErrorProvider = True
        Me.dfPrinterSettingsPaperSizes.FieldType = Controls1.DataField.eFieldType2.Num
        Me.dfPrinterSettingsPaperSizes.FitToGrid = False
        Me.dfPrinterSettingsPaperSizes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfPrinterSettingsPaperSizes.FixLanguage = False
        Me.dfPrinterSettingsPaperSizes.Format = ""
        Me.dfPrinterSettingsPaperSizes.HelpKeyword = Nothing
        Me.dfPrinterSettingsPaperSizes.HelpNamespace = Nothing
        Me.dfPrinterSettingsPaperSizes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfPrinterSettingsPaperSizes.HelpString = Nothing
        Me.dfPrinterSettingsPaperSizes.Location = New System.Drawing.Point(142, 22)
        Me.dfPrinterSettingsPaperSizes.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfPrinterSettingsPaperSizes.Mark = False
        Me.dfPrinterSettingsPaperSizes.Mask = ""
        Me.dfPrinterSettingsPaperSizes.MaxValue = 0.0R
        Me.dfPrinterSettingsPaperSizes.MinValue = 0.0R
        Me.dfPrinterSettingsPaperSizes.Name = "dfPrinterSettingsPaperSizes"
        Me.dfPrinterSettingsPaperSizes.OldName = ""
        Me.dfPrinterSettingsPaperSizes.PrimaryKey = False
        Me.dfPrinterSettingsPaperSizes.PrimaryKeyIndex = 0
        Me.dfPrinterSettingsPaperSizes.ReadOnly = True
        Me.dfPrinterSettingsPaperSizes.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfPrinterSettingsPaperSizes.ReadOnlyField = True
    End Sub
End Class
