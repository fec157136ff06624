Partial Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart13()
        '
        'dfCCurrency
        '
        Me.dfCCurrency.MaxValue = 0.0R
        Me.dfCCurrency.MinValue = 0.0R
        Me.dfCCurrency.Name = "dfCCurrency"
        Me.dfCCurrency.OldName = ""
        Me.dfCCurrency.PrimaryKey = False
        Me.dfCCurrency.PrimaryKeyIndex = 0
        Me.dfCCurrency.ReadOnly = True
        Me.dfCCurrency.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCurrency.ReadOnlyField = True
        Me.dfCCurrency.ReducedEditable = False
        Me.dfCCurrency.ShowHelp = False
        Me.dfCCurrency.Size = New System.Drawing.Size(322, 23)
        Me.dfCCurrency.SubMask = ""
        Me.dfCCurrency.TabIndex = 21
        Me.dfCCurrency.TabStop = False
        Me.dfCCurrency.TextOnlyEditable = False
        Me.dfCCurrency.ToolTipText = ""
        Me.dfCCurrency.Valence = 0
        Me.dfCCurrency.Value = ""
        '
        'lbCCurrencyName
        '
        Me.lbCCurrencyName.Editable = False
        Me.lbCCurrencyName.FitToGrid = False
        Me.lbCCurrencyName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCurrencyName.FixLanguage = False
        Me.lbCCurrencyName.Glass = False
        Me.lbCCurrencyName.Heading = False
        Me.lbCCurrencyName.HelpKeyword = Nothing
        Me.lbCCurrencyName.HelpNamespace = Nothing
        Me.lbCCurrencyName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCurrencyName.HelpString = Nothing
        Me.lbCCurrencyName.Location = New System.Drawing.Point(7, 117)
        Me.lbCCurrencyName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCurrencyName.Mark = False
        Me.lbCCurrencyName.Name = "lbCCurrencyName"
        Me.lbCCurrencyName.ReducedEditable = False
        Me.lbCCurrencyName.ShowHelp = False
        Me.lbCCurrencyName.Size = New System.Drawing.Size(141, 18)
        Me.lbCCurrencyName.TabIndex = 6
        Me.lbCCurrencyName.Text = "Währung"
        Me.lbCCurrencyName.TextOnlyEditable = False
        '
        'lbCCurrency
        '
        Me.lbCCurrency.Editable = False
        Me.lbCCurrency.FitToGrid = False
        Me.lbCCurrency.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCurrency.FixLanguage = False
        Me.lbCCurrency.Glass = False
        Me.lbCCurrency.Heading = False
        Me.lbCCurrency.HelpKeyword = Nothing
        Me.lbCCurrency.HelpNamespace = Nothing
        Me.lbCCurrency.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCurrency.HelpString = Nothing
        Me.lbCCurrency.Location = New System.Drawing.Point(499, 117)
        Me.lbCCurrency.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCurrency.Mark = False
        Me.lbCCurrency.Name = "lbCCurrency"
        Me.lbCCurrency.ReducedEditable = False
        Me.lbCCurrency.ShowHelp = False
        Me.lbCCurrency.Size = New System.Drawing.Size(144, 18)
        Me.lbCCurrency.TabIndex = 20
        Me.lbCCurrency.Text = "Währung Kurzzeichen"
        Me.lbCCurrency.TextOnlyEditable = False
        '
        'dfCCultureShortName
        '
        Me.dfCCultureShortName.AutoTime = False
        Me.dfCCultureShortName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCultureShortName.Code = Nothing
        Me.dfCCultureShortName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCultureShortName.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCCultureShortName.Editable = False
        Me.dfCCultureShortName.ErrorProvider = True
        Me.dfCCultureShortName.FieldType = Controls1.DataField.eFieldType2.ftSTANDARD
        Me.dfCCultureShortName.FitToGrid = False
        Me.dfCCultureShortName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCultureShortName.FixLanguage = False
        Me.dfCCultureShortName.Format = ""
        Me.dfCCultureShortName.HelpKeyword = Nothing
        Me.dfCCultureShortName.HelpNamespace = Nothing
        Me.dfCCultureShortName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCultureShortName.HelpString = Nothing
        Me.dfCCultureShortName.Location = New System.Drawing.Point(650, 53)
        Me.dfCCultureShortName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCultureShortName.Mark = False
        Me.dfCCultureShortName.Mask = ""
        Me.dfCCultureShortName.MaxValue = 0R
        Me.dfCCultureShortName.MinValue = 0R
        Me.dfCCultureShortName.Name = "dfCCultureShortName"
        Me.dfCCultureShortName.OldName = ""
        Me.dfCCultureShortName.PrimaryKey = False
        Me.dfCCultureShortName.PrimaryKeyIndex = 0
        Me.dfCCultureShortName.ReadOnly = True
        Me.dfCCultureShortName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCultureShortName.ReadOnlyField = True
        Me.dfCCultureShortName.ReducedEditable = False
        Me.dfCCultureShortName.ShowHelp = False
        Me.dfCCultureShortName.Size = New System.Drawing.Size(322, 23)
        Me.dfCCultureShortName.SubMask = ""
        Me.dfCCultureShortName.TabIndex = 17
        Me.dfCCultureShortName.TabStop = False
        Me.dfCCultureShortName.TextOnlyEditable = False
        Me.dfCCultureShortName.ToolTipText = ""
        Me.dfCCultureShortName.Valence = 0
        Me.dfCCultureShortName.Value = ""
        '
        'lbCCultureShortName
        '
        Me.lbCCultureShortName.Editable = False
        Me.lbCCultureShortName.FitToGrid = False
        Me.lbCCultureShortName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCultureShortName.FixLanguage = False
        Me.lbCCultureShortName.Glass = False
        Me.lbCCultureShortName.Heading = False
        Me.lbCCultureShortName.HelpKeyword = Nothing
        Me.lbCCultureShortName.HelpNamespace = Nothing
        Me.lbCCultureShortName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCultureShortName.HelpString = Nothing
        Me.lbCCultureShortName.Location = New System.Drawing.Point(499, 57)
        Me.lbCCultureShortName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCultureShortName.Mark = False
        Me.lbCCultureShortName.Name = "lbCCultureShortName"
        Me.lbCCultureShortName.ReducedEditable = False
        Me.lbCCultureShortName.ShowHelp = False
        Me.lbCCultureShortName.Size = New System.Drawing.Size(144, 18)
        Me.lbCCultureShortName.TabIndex = 16
        Me.lbCCultureShortName.Text = "Kurzzeichen"
        Me.lbCCultureShortName.TextOnlyEditable = False
        '
        'dfCCultureID
        '
        Me.dfCCultureID.AutoTime = False
        Me.dfCCultureID.BackColor = System.Drawing.SystemColors.Control
        Me.dfCCultureID.Code = Nothing
        Me.dfCCultureID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCCultureID.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCCultureID.Editable = False
        Me.dfCCultureID.ErrorProvider = True
        Me.dfCCultureID.FieldType = Controls1.DataField.eFieldType2.ftSTANDARD
        Me.dfCCultureID.FitToGrid = False
        Me.dfCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCCultureID.FixLanguage = False
        Me.dfCCultureID.Format = ""
        Me.dfCCultureID.HelpKeyword = Nothing
        Me.dfCCultureID.HelpNamespace = Nothing
        Me.dfCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCCultureID.HelpString = Nothing
        Me.dfCCultureID.Location = New System.Drawing.Point(155, 53)
        Me.dfCCultureID.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCCultureID.Mark = False
        Me.dfCCultureID.Mask = ""
        Me.dfCCultureID.MaxValue = 0R
        Me.dfCCultureID.MinValue = 0R
        Me.dfCCultureID.Name = "dfCCultureID"
        Me.dfCCultureID.OldName = ""
        Me.dfCCultureID.PrimaryKey = False
        Me.dfCCultureID.PrimaryKeyIndex = 0
        Me.dfCCultureID.ReadOnly = True
        Me.dfCCultureID.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCCultureID.ReadOnlyField = True
        Me.dfCCultureID.ReducedEditable = False
        Me.dfCCultureID.ShowHelp = False
        Me.dfCCultureID.Size = New System.Drawing.Size(322, 23)
        Me.dfCCultureID.SubMask = ""
        Me.dfCCultureID.TabIndex = 3
        Me.dfCCultureID.TabStop = False
        Me.dfCCultureID.TextOnlyEditable = False
        Me.dfCCultureID.ToolTipText = ""
        Me.dfCCultureID.Valence = 0
        Me.dfCCultureID.Value = ""
        '
        'lbCCultureID
        '
        Me.lbCCultureID.Editable = False
        Me.lbCCultureID.FitToGrid = False
        Me.lbCCultureID.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCCultureID.FixLanguage = False
        Me.lbCCultureID.Glass = False
        Me.lbCCultureID.Heading = False
        Me.lbCCultureID.HelpKeyword = Nothing
        Me.lbCCultureID.HelpNamespace = Nothing
        Me.lbCCultureID.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCCultureID.HelpString = Nothing
        Me.lbCCultureID.Location = New System.Drawing.Point(7, 57)
        Me.lbCCultureID.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCCultureID.Mark = False
        Me.lbCCultureID.Name = "lbCCultureID"
        Me.lbCCultureID.ReducedEditable = False
        Me.lbCCultureID.ShowHelp = False
        Me.lbCCultureID.Size = New System.Drawing.Size(141, 18)
        Me.lbCCultureID.TabIndex = 2
        Me.lbCCultureID.Text = "Kultur"
        Me.lbCCultureID.TextOnlyEditable = False
        '
        'dfCName
        '
        Me.dfCName.AutoTime = False
        Me.dfCName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCName.Code = Nothing
        Me.dfCName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCName.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCName.Editable = False
        Me.dfCName.ErrorProvider = True
        Me.dfCName.FieldType = Controls1.DataField.eFieldType2.ftSTANDARD
        Me.dfCName.FitToGrid = False
        Me.dfCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCName.FixLanguage = False
        Me.dfCName.Format = ""
        Me.dfCName.HelpKeyword = Nothing
        Me.dfCName.HelpNamespace = Nothing
        Me.dfCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCName.HelpString = Nothing
        Me.dfCName.Location = New System.Drawing.Point(155, 83)
        Me.dfCName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCName.Mark = False
        Me.dfCName.Mask = ""
        Me.dfCName.MaxValue = 0R
        Me.dfCName.MinValue = 0R
        Me.dfCName.Name = "dfCName"
        Me.dfCName.OldName = ""
        Me.dfCName.PrimaryKey = False
        Me.dfCName.PrimaryKeyIndex = 0
        Me.dfCName.ReadOnly = True
        Me.dfCName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCName.ReadOnlyField = True
        Me.dfCName.ReducedEditable = False
        Me.dfCName.ShowHelp = False
        Me.dfCName.Size = New System.Drawing.Size(322, 23)
        Me.dfCName.SubMask = ""
        Me.dfCName.TabIndex = 5
        Me.dfCName.TabStop = False
        Me.dfCName.TextOnlyEditable = False
        Me.dfCName.ToolTipText = ""
        Me.dfCName.Valence = 0
        Me.dfCName.Value = ""
        '
        'dfCEnglishName
        '
        Me.dfCEnglishName.AutoTime = False
        Me.dfCEnglishName.BackColor = System.Drawing.SystemColors.Control
        Me.dfCEnglishName.Code = Nothing
        Me.dfCEnglishName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCEnglishName.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfCEnglishName.Editable = False
        Me.dfCEnglishName.ErrorProvider = True
        Me.dfCEnglishName.FieldType = Controls1.DataField.eFieldType2.ftSTANDARD
        Me.dfCEnglishName.FitToGrid = False
        Me.dfCEnglishName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCEnglishName.FixLanguage = False
        Me.dfCEnglishName.Format = ""
        Me.dfCEnglishName.HelpKeyword = Nothing
        Me.dfCEnglishName.HelpNamespace = Nothing
        Me.dfCEnglishName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCEnglishName.HelpString = Nothing
        Me.dfCEnglishName.Location = New System.Drawing.Point(650, 83)
        Me.dfCEnglishName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfCEnglishName.Mark = False
        Me.dfCEnglishName.Mask = ""
        Me.dfCEnglishName.MaxValue = 0R
        Me.dfCEnglishName.MinValue = 0R
        Me.dfCEnglishName.Name = "dfCEnglishName"
        Me.dfCEnglishName.OldName = ""
        Me.dfCEnglishName.PrimaryKey = False
        Me.dfCEnglishName.PrimaryKeyIndex = 0
        Me.dfCEnglishName.ReadOnly = True
        Me.dfCEnglishName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCEnglishName.ReadOnlyField = True
        Me.dfCEnglishName.ReducedEditable = False
        Me.dfCEnglishName.ShowHelp = False
        Me.dfCEnglishName.Size = New System.Drawing.Size(322, 23)
        Me.dfCEnglishName.SubMask = ""
        Me.dfCEnglishName.TabIndex = 19
        Me.dfCEnglishName.TabStop = False
        Me.dfCEnglishName.TextOnlyEditable = False
        Me.dfCEnglishName.ToolTipText = ""
        Me.dfCEnglishName.Valence = 0
        Me.dfCEnglishName.Value = ""
        '
        'lbCName
        '
        Me.lbCName.Editable = False
        Me.lbCName.FitToGrid = False
        Me.lbCName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCName.FixLanguage = False
        Me.lbCName.Glass = False
        Me.lbCName.Heading = False
        Me.lbCName.HelpKeyword = Nothing
        Me.lbCName.HelpNamespace = Nothing
        Me.lbCName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCName.HelpString = Nothing
        Me.lbCName.Location = New System.Drawing.Point(7, 87)
        Me.lbCName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCName.Mark = False
        Me.lbCName.Name = "lbCName"
        Me.lbCName.ReducedEditable = False
        Me.lbCName.ShowHelp = False
        Me.lbCName.Size = New System.Drawing.Size(141, 18)
        Me.lbCName.TabIndex = 4
        Me.lbCName.Text = "Name"
        Me.lbCName.TextOnlyEditable = False
        '
        'lbCEnglishName
        '
        Me.lbCEnglishName.Editable = False
        Me.lbCEnglishName.FitToGrid = False
        Me.lbCEnglishName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCEnglishName.FixLanguage = False
        Me.lbCEnglishName.Glass = False
        Me.lbCEnglishName.Heading = False
        Me.lbCEnglishName.HelpKeyword = Nothing
        Me.lbCEnglishName.HelpNamespace = Nothing
        Me.lbCEnglishName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCEnglishName.HelpString = Nothing
        Me.lbCEnglishName.Location = New System.Drawing.Point(499, 87)
        Me.lbCEnglishName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbCEnglishName.Mark = False
        Me.lbCEnglishName.Name = "lbCEnglishName"
        Me.lbCEnglishName.ReducedEditable = False
        Me.lbCEnglishName.ShowHelp = False
        Me.lbCEnglishName.Size = New System.Drawing.Size(144, 18)
        Me.lbCEnglishName.TabIndex = 18
        Me.lbCEnglishName.Text = "Internationaler Name"
        Me.lbCEnglishName.TextOnlyEditable = False
        '
        'tpDatabase
        '
        Me.tpDatabase.Controls.Add(Me.frDatabaseUser)
        Me.tpDatabase.Controls.Add(Me.frDatabase)
        Me.tpDatabase.Controls.Add(Me.frActualDatabase)
        Me.tpDatabase.Location = New System.Drawing.Point(4, 24)
        Me.tpDatabase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tpDatabase.Name = "tpDatabase"
        Me.tpDatabase.Size = New System.Drawing.Size(992, 518)
        Me.tpDatabase.TabIndex = 6
        Me.tpDatabase.Text = "Datenbank"
        Me.tpDatabase.UseVisualStyleBackColor = True
        '
        'frDatabaseUser
        '
        Me.frDatabaseUser.Controls.Add(Me.dfDatabaseConnection)
        Me.frDatabaseUser.Controls.Add(Me.dfDatabaseUser)
        Me.frDatabaseUser.Controls.Add(Me.lbDatabaseConnection)
        Me.frDatabaseUser.Controls.Add(Me.lbDatabaseUser)
        Me.frDatabaseUser.Editable = False
        Me.frDatabaseUser.FitToGrid = False
        Me.frDatabaseUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDatabaseUser.FixLanguage = False
        Me.frDatabaseUser.Glass = False
        Me.frDatabaseUser.Location = New System.Drawing.Point(6, 417)
        Me.frDatabaseUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDatabaseUser.Mark = False
        Me.frDatabaseUser.Name = "frDatabaseUser"
        Me.frDatabaseUser.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDatabaseUser.ReducedEditable = False
        Me.frDatabaseUser.Root = False
        Me.frDatabaseUser.Size = New System.Drawing.Size(980, 92)
        Me.frDatabaseUser.TabIndex = 0
        Me.frDatabaseUser.TabStop = False
        Me.frDatabaseUser.Text = "Datenbankbenutzer"
        Me.frDatabaseUser.TextOnlyEditable = False
        Me.frDatabaseUser.TranslateDeleteQuestion = ""
        '
        'dfDatabaseConnection
        '
        Me.dfDatabaseConnection.AutoTime = False
        Me.dfDatabaseConnection.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseConnection.Code = Nothing
        Me.dfDatabaseConnection.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseConnection.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfDatabaseConnection.Editable = False
        Me.dfDatabaseConnection.ErrorProvider = True
        Me.dfDatabaseConnection.FieldType = Controls1.DataField.eFieldType2.ftSTANDARD
        Me.dfDatabaseConnection.FitToGrid = False
        Me.dfDatabaseConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseConnection.FixLanguage = False
        Me.dfDatabaseConnection.Format = ""
        Me.dfDatabaseConnection.HelpKeyword = Nothing
        Me.dfDatabaseConnection.HelpNamespace = Nothing
        Me.dfDatabaseConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseConnection.HelpString = Nothing
        Me.dfDatabaseConnection.Location = New System.Drawing.Point(648, 22)
        Me.dfDatabaseConnection.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDatabaseConnection.Mark = False
        Me.dfDatabaseConnection.Mask = ""
        Me.dfDatabaseConnection.MaxValue = 0R
        Me.dfDatabaseConnection.MinValue = 0R
        Me.dfDatabaseConnection.Name = "dfDatabaseConnection"
        Me.dfDatabaseConnection.OldName = ""
        Me.dfDatabaseConnection.PrimaryKey = False
        Me.dfDatabaseConnection.PrimaryKeyIndex = 0
        Me.dfDatabaseConnection.ReadOnly = True
        Me.dfDatabaseConnection.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDatabaseConnection.ReadOnlyField = True
        Me.dfDatabaseConnection.ReducedEditable = False
        Me.dfDatabaseConnection.ShowHelp = False
        Me.dfDatabaseConnection.Size = New System.Drawing.Size(325, 23)
        Me.dfDatabaseConnection.SubMask = ""
        Me.dfDatabaseConnection.TabIndex = 3
        Me.dfDatabaseConnection.TabStop = False
        Me.dfDatabaseConnection.TextOnlyEditable = False
        Me.dfDatabaseConnection.ToolTipText = ""
        Me.dfDatabaseConnection.Valence = 0
        Me.dfDatabaseConnection.Value = ""
        '
        'dfDatabaseUser
        '
        Me.dfDatabaseUser.AutoTime = False
        Me.dfDatabaseUser.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseUser.Code = Nothing
        Me.dfDatabaseUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseUser.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfDatabaseUser.Editable = False
        Me.dfDatabaseUser.ErrorProvider = True
        Me.dfDatabaseUser.FieldType = Controls1.DataField.eFieldType2.ftSTANDARD
        Me.dfDatabaseUser.FitToGrid = False
        Me.dfDatabaseUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseUser.FixLanguage = False
        Me.dfDatabaseUser.Format = ""
        Me.dfDatabaseUser.HelpKeyword = Nothing
        Me.dfDatabaseUser.HelpNamespace = Nothing
        Me.dfDatabaseUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseUser.HelpString = Nothing
        Me.dfDatabaseUser.Location = New System.Drawing.Point(155, 22)
        Me.dfDatabaseUser.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDatabaseUser.Mark = False
        Me.dfDatabaseUser.Mask = ""
        Me.dfDatabaseUser.MaxValue = 0R
        Me.dfDatabaseUser.MinValue = 0R
        Me.dfDatabaseUser.Name = "dfDatabaseUser"
        Me.dfDatabaseUser.OldName = ""
        Me.dfDatabaseUser.PrimaryKey = False
        Me.dfDatabaseUser.PrimaryKeyIndex = 0
        Me.dfDatabaseUser.ReadOnly = True
        Me.dfDatabaseUser.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDatabaseUser.ReadOnlyField = True
        Me.dfDatabaseUser.ReducedEditable = False
        Me.dfDatabaseUser.ShowHelp = False
        Me.dfDatabaseUser.Size = New System.Drawing.Size(322, 23)
        Me.dfDatabaseUser.SubMask = ""
        Me.dfDatabaseUser.TabIndex = 1
        Me.dfDatabaseUser.TabStop = False
        Me.dfDatabaseUser.TextOnlyEditable = False
        Me.dfDatabaseUser.ToolTipText = ""
        Me.dfDatabaseUser.Valence = 0
        Me.dfDatabaseUser.Value = ""
        '
        'lbDatabaseConnection
        '
        Me.lbDatabaseConnection.Editable = False
        Me.lbDatabaseConnection.FitToGrid = False
        Me.lbDatabaseConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseConnection.FixLanguage = False
        Me.lbDatabaseConnection.Glass = False
        Me.lbDatabaseConnection.Heading = False
        Me.lbDatabaseConnection.HelpKeyword = Nothing
        Me.lbDatabaseConnection.HelpNamespace = Nothing
        Me.lbDatabaseConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseConnection.HelpString = Nothing
        Me.lbDatabaseConnection.Location = New System.Drawing.Point(499, 24)
        Me.lbDatabaseConnection.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseConnection.Mark = False
        Me.lbDatabaseConnection.Name = "lbDatabaseConnection"
        Me.lbDatabaseConnection.ReducedEditable = False
        Me.lbDatabaseConnection.ShowHelp = False
        Me.lbDatabaseConnection.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabaseConnection.TabIndex = 2
        Me.lbDatabaseConnection.Text = "Datenbankanmeldung"
        Me.lbDatabaseConnection.TextOnlyEditable = False
        '
        'lbDatabaseUser
        '
        Me.lbDatabaseUser.Editable = False
        Me.lbDatabaseUser.FitToGrid = False
        Me.lbDatabaseUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseUser.FixLanguage = False
        Me.lbDatabaseUser.Glass = False
        Me.lbDatabaseUser.Heading = False
        Me.lbDatabaseUser.HelpKeyword = Nothing
        Me.lbDatabaseUser.HelpNamespace = Nothing
        Me.lbDatabaseUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseUser.HelpString = Nothing
        Me.lbDatabaseUser.Location = New System.Drawing.Point(7, 24)
        Me.lbDatabaseUser.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseUser.Mark = False
        Me.lbDatabaseUser.Name = "lbDatabaseUser"
        Me.lbDatabaseUser.ReducedEditable = False
        Me.lbDatabaseUser.ShowHelp = False
        Me.lbDatabaseUser.Size = New System.Drawing.Size(141, 18)
        Me.lbDatabaseUser.TabIndex = 0
        Me.lbDatabaseUser.Text = "Benutzername"
        Me.lbDatabaseUser.TextOnlyEditable = False
        '
        'frDatabase
        '
        Me.frDatabase.Controls.Add(Me.coDatabase)
        Me.frDatabase.Controls.Add(Me.lbDatabaseDriver)
        Me.frDatabase.Controls.Add(Me.coDSN)
        Me.frDatabase.Controls.Add(Me.lbDSN)
        Me.frDatabase.Editable = False
        Me.frDatabase.FitToGrid = False
        Me.frDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDatabase.FixLanguage = False
        Me.frDatabase.Glass = False
        Me.frDatabase.Location = New System.Drawing.Point(6, 7)
        Me.frDatabase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDatabase.Mark = False
        Me.frDatabase.Name = "frDatabase"
        Me.frDatabase.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frDatabase.ReducedEditable = False
        Me.frDatabase.Root = False
        Me.frDatabase.Size = New System.Drawing.Size(980, 60)
        Me.frDatabase.TabIndex = 0
        Me.frDatabase.TabStop = False
        Me.frDatabase.Text = "Datenbanken"
        Me.frDatabase.TextOnlyEditable = False
        Me.frDatabase.TranslateDeleteQuestion = ""
        '
        'coDatabase
        '
        Me.coDatabase.AutoCompleteInList = False
        Me.coDatabase.BackColor = System.Drawing.SystemColors.Window
        Me.coDatabase.Code = Nothing
        Me.coDatabase.DropDownListAlternativeDrawMode = False
        Me.coDatabase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDatabase.Editable = False
        Me.coDatabase.FitToGrid = False
        Me.coDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDatabase.FixLanguage = False
        Me.coDatabase.HelpKeyword = Nothing
        Me.coDatabase.HelpNamespace = Nothing
        Me.coDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDatabase.HelpString = Nothing
        Me.coDatabase.LanguageBox = False
        Me.coDatabase.Location = New System.Drawing.Point(155, 22)
        Me.coDatabase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coDatabase.Mark = False
        Me.coDatabase.Name = "coDatabase"
        Me.coDatabase.NoTextSearchPatch = False
        Me.coDatabase.OldName = ""
        Me.coDatabase.PrimaryKey = False
        Me.coDatabase.PrimaryKeyIndex = 0
        Me.coDatabase.PrimayKeyList = False
        Me.coDatabase.PrimayKeyListEmptyEntry = False
        Me.coDatabase.ReadOnly = False
        Me.coDatabase.ReducedEditable = False
        Me.coDatabase.ShowHelp = False
        Me.coDatabase.Size = New System.Drawing.Size(325, 23)
        Me.coDatabase.SqlStatement = Nothing
        Me.coDatabase.TabIndex = 1
        Me.coDatabase.TextOnlyEditable = False
        Me.coDatabase.ToolTipText = ""
        '
        'lbDatabaseDriver
        '
        Me.lbDatabaseDriver.Editable = False
        Me.lbDatabaseDriver.FitToGrid = False
        Me.lbDatabaseDriver.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseDriver.FixLanguage = False
        Me.lbDatabaseDriver.Glass = False
        Me.lbDatabaseDriver.Heading = False
        Me.lbDatabaseDriver.HelpKeyword = Nothing
        Me.lbDatabaseDriver.HelpNamespace = Nothing
        Me.lbDatabaseDriver.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseDriver.HelpString = Nothing
        Me.lbDatabaseDriver.Location = New System.Drawing.Point(7, 24)
        Me.lbDatabaseDriver.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseDriver.Mark = False
        Me.lbDatabaseDriver.Name = "lbDatabaseDriver"
        Me.lbDatabaseDriver.ReducedEditable = False
        Me.lbDatabaseDriver.ShowHelp = False
        Me.lbDatabaseDriver.Size = New System.Drawing.Size(141, 18)
        Me.lbDatabaseDriver.TabIndex = 0
        Me.lbDatabaseDriver.Text = "Datenbanktreiber"
        Me.lbDatabaseDriver.TextOnlyEditable = False
        '
        'coDSN
        '
        Me.coDSN.AutoCompleteInList = False
        Me.coDSN.BackColor = System.Drawing.SystemColors.Window
        Me.coDSN.Code = Nothing
        Me.coDSN.DropDownListAlternativeDrawMode = False
        Me.coDSN.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDSN.Editable = False
        Me.coDSN.FitToGrid = False
        Me.coDSN.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDSN.FixLanguage = False
        Me.coDSN.HelpKeyword = Nothing
        Me.coDSN.HelpNamespace = Nothing
        Me.coDSN.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDSN.HelpString = Nothing
        Me.coDSN.LanguageBox = False
        Me.coDSN.Location = New System.Drawing.Point(650, 22)
        Me.coDSN.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coDSN.Mark = False
        Me.coDSN.Name = "coDSN"
        Me.coDSN.NoTextSearchPatch = False
        Me.coDSN.OldName = ""
        Me.coDSN.PrimaryKey = False
        Me.coDSN.PrimaryKeyIndex = 0
        Me.coDSN.PrimayKeyList = False
        Me.coDSN.PrimayKeyListEmptyEntry = False
        Me.coDSN.ReadOnly = False
        Me.coDSN.ReducedEditable = False
        Me.coDSN.ShowHelp = False
        Me.coDSN.Size = New System.Drawing.Size(322, 23)
        Me.coDSN.SqlStatement = Nothing
        Me.coDSN.TabIndex = 3
        Me.coDSN.TextOnlyEditable = False
        Me.coDSN.ToolTipText = ""
        '
        'lbDSN
        '
        Me.lbDSN.Editable = False
        Me.lbDSN.FitToGrid = False
        Me.lbDSN.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDSN.FixLanguage = False
        Me.lbDSN.Glass = False
        Me.lbDSN.Heading = False
        Me.lbDSN.HelpKeyword = Nothing
        Me.lbDSN.HelpNamespace = Nothing
        Me.lbDSN.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDSN.HelpString = Nothing
        Me.lbDSN.Location = New System.Drawing.Point(499, 24)
        Me.lbDSN.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDSN.Mark = False
        Me.lbDSN.Name = "lbDSN"
        Me.lbDSN.ReducedEditable = False
        Me.lbDSN.ShowHelp = False
        Me.lbDSN.Size = New System.Drawing.Size(144, 18)
        Me.lbDSN.TabIndex = 2
        Me.lbDSN.Text = "Verfügbare ODBC DSN"
        Me.lbDSN.TextOnlyEditable = False
        '
        'frActualDatabase
        '
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseServer)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseServer)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseRam)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseRam)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseLocal)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLocal)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseUsb)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseUsb)
        Me.frActualDatabase.Controls.Add(Me.cbDatabaseNetworkDrive)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseNetworkDrive)
        Me.frActualDatabase.Controls.Add(Me.coDatabaseViews)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseViews)
        Me.frActualDatabase.Controls.Add(Me.coDatabaseTables)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseTables)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseViewsCount)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseTableCount)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseViewsCount)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseTableCount)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseLogCreateDate)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLogSize)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLogCreateDate)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseLogSize)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseCreateDate)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseSize)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseCreateDate)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseSize)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseLogFile)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseLog)
        Me.frActualDatabase.Controls.Add(Me.cbODBC)
        Me.frActualDatabase.Controls.Add(Me.lbODBC)
        Me.frActualDatabase.Controls.Add(Me.cbNetProvider)
        Me.frActualDatabase.Controls.Add(Me.lbNetProvider)
        Me.frActualDatabase.Controls.Add(Me.dfDataSource)
        Me.frActualDatabase.Controls.Add(Me.lbDataSource)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseName)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseName)
        Me.frActualDatabase.Controls.Add(Me.dfDatabaseType)
        Me.frActualDatabase.Controls.Add(Me.lbDatabase)
        Me.frActualDatabase.Controls.Add(Me.dfDatabase)
        Me.frActualDatabase.Controls.Add(Me.lbDatabaseType)
        Me.frActualDatabase.Editable = False
        Me.frActualDatabase.FitToGrid = False
        Me.frActualDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frActualDatabase.FixLanguage = False
        Me.frActualDatabase.Glass = False
        Me.frActualDatabase.Location = New System.Drawing.Point(6, 74)
        Me.frActualDatabase.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frActualDatabase.Mark = False
        Me.frActualDatabase.Name = "frActualDatabase"
        Me.frActualDatabase.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.frActualDatabase.ReducedEditable = False
        Me.frActualDatabase.Root = False
        Me.frActualDatabase.Size = New System.Drawing.Size(980, 336)
        Me.frActualDatabase.TabIndex = 2
        Me.frActualDatabase.TabStop = False
        Me.frActualDatabase.Text = "Aktuelle Datenbank"
        Me.frActualDatabase.TextOnlyEditable = False
        Me.frActualDatabase.TranslateDeleteQuestion = ""
        '
        'lbDatabaseServer
        '
        Me.lbDatabaseServer.Editable = False
        Me.lbDatabaseServer.FitToGrid = False
        Me.lbDatabaseServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseServer.FixLanguage = False
        Me.lbDatabaseServer.Glass = False
        Me.lbDatabaseServer.Heading = False
        Me.lbDatabaseServer.HelpKeyword = Nothing
        Me.lbDatabaseServer.HelpNamespace = Nothing
        Me.lbDatabaseServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseServer.HelpString = Nothing
        Me.lbDatabaseServer.Location = New System.Drawing.Point(7, 88)
        Me.lbDatabaseServer.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseServer.Mark = False
        Me.lbDatabaseServer.Name = "lbDatabaseServer"
        Me.lbDatabaseServer.ReducedEditable = False
        Me.lbDatabaseServer.ShowHelp = False
        Me.lbDatabaseServer.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabaseServer.TabIndex = 39
        Me.lbDatabaseServer.Text = "Servername"
        Me.lbDatabaseServer.TextOnlyEditable = False
        '
        'dfDatabaseServer
        '
        Me.dfDatabaseServer.AutoTime = False
        Me.dfDatabaseServer.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseServer.Code = Nothing
        Me.dfDatabaseServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseServer.DataFieldType = Controls1.DataField.eFieldType.Text
        Me.dfDatabaseServer.Editable = False
        Me.dfDatabaseServer.ErrorProvider = True
        Me.dfDatabaseServer.FieldType = Controls1.DataField.eFieldType2.ftSTANDARD
        Me.dfDatabaseServer.FitToGrid = False
        Me.dfDatabaseServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseServer.FixLanguage = False
        Me.dfDatabaseServer.Format = ""
        Me.dfDatabaseServer.HelpKeyword = Nothing
        Me.dfDatabaseServer.HelpNamespace = Nothing
        Me.dfDatabaseServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseServer.HelpString = Nothing
        Me.dfDatabaseServer.Location = New System.Drawing.Point(155, 85)
        Me.dfDatabaseServer.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.dfDatabaseServer.Mark = False
        Me.dfDatabaseServer.Mask = ""
        Me.dfDatabaseServer.MaxValue = 0R
        Me.dfDatabaseServer.MinValue = 0R
        Me.dfDatabaseServer.Name = "dfDatabaseServer"
        Me.dfDatabaseServer.OldName = ""
        Me.dfDatabaseServer.PrimaryKey = False
        Me.dfDatabaseServer.PrimaryKeyIndex = 0
        Me.dfDatabaseServer.ReadOnly = True
        Me.dfDatabaseServer.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDatabaseServer.ReadOnlyField = True
        Me.dfDatabaseServer.ReducedEditable = False
        Me.dfDatabaseServer.ShowHelp = False
        Me.dfDatabaseServer.Size = New System.Drawing.Size(322, 23)
        Me.dfDatabaseServer.SubMask = ""
        Me.dfDatabaseServer.TabIndex = 40
        Me.dfDatabaseServer.TabStop = False
        Me.dfDatabaseServer.TextOnlyEditable = False
        Me.dfDatabaseServer.ToolTipText = ""
        Me.dfDatabaseServer.Valence = 0
        Me.dfDatabaseServer.Value = ""
        '
        'cbDatabaseRam
        '
        Me.cbDatabaseRam.AutoCheck = False
        Me.cbDatabaseRam.AutoSize = True
        Me.cbDatabaseRam.Code = Nothing
        Me.cbDatabaseRam.Editable = False
        Me.cbDatabaseRam.FitToGrid = False
        Me.cbDatabaseRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseRam.FixLanguage = False
        Me.cbDatabaseRam.Glass = False
        Me.cbDatabaseRam.HelpKeyword = Nothing
        Me.cbDatabaseRam.HelpNamespace = Nothing
        Me.cbDatabaseRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseRam.HelpString = Nothing
        Me.cbDatabaseRam.Location = New System.Drawing.Point(650, 179)
        Me.cbDatabaseRam.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDatabaseRam.Mark = False
        Me.cbDatabaseRam.Name = "cbDatabaseRam"
        Me.cbDatabaseRam.OldName = ""
        Me.cbDatabaseRam.ReducedEditable = False
        Me.cbDatabaseRam.ShowHelp = False
        Me.cbDatabaseRam.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseRam.TabIndex = 37
        Me.cbDatabaseRam.TextOnlyEditable = False
        Me.cbDatabaseRam.ToolTipText = ""
        Me.cbDatabaseRam.UseVisualStyleBackColor = True
        '
        'lbDatabaseRam
        '
        Me.lbDatabaseRam.Editable = False
        Me.lbDatabaseRam.FitToGrid = False
        Me.lbDatabaseRam.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseRam.FixLanguage = False
        Me.lbDatabaseRam.Glass = False
        Me.lbDatabaseRam.Heading = False
        Me.lbDatabaseRam.HelpKeyword = Nothing
        Me.lbDatabaseRam.HelpNamespace = Nothing
        Me.lbDatabaseRam.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseRam.HelpString = Nothing
        Me.lbDatabaseRam.Location = New System.Drawing.Point(499, 179)
        Me.lbDatabaseRam.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseRam.Mark = False
        Me.lbDatabaseRam.Name = "lbDatabaseRam"
        Me.lbDatabaseRam.ReducedEditable = False
        Me.lbDatabaseRam.ShowHelp = False
        Me.lbDatabaseRam.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabaseRam.TabIndex = 36
        Me.lbDatabaseRam.Text = "RAM"
        Me.lbDatabaseRam.TextOnlyEditable = False
        '
        'cbDatabaseLocal
        '
        Me.cbDatabaseLocal.AutoCheck = False
        Me.cbDatabaseLocal.AutoSize = True
        Me.cbDatabaseLocal.Code = Nothing
        Me.cbDatabaseLocal.Editable = False
        Me.cbDatabaseLocal.FitToGrid = False
        Me.cbDatabaseLocal.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseLocal.FixLanguage = False
        Me.cbDatabaseLocal.Glass = False
        Me.cbDatabaseLocal.HelpKeyword = Nothing
        Me.cbDatabaseLocal.HelpNamespace = Nothing
        Me.cbDatabaseLocal.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseLocal.HelpString = Nothing
        Me.cbDatabaseLocal.Location = New System.Drawing.Point(955, 179)
        Me.cbDatabaseLocal.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDatabaseLocal.Mark = False
        Me.cbDatabaseLocal.Name = "cbDatabaseLocal"
        Me.cbDatabaseLocal.OldName = ""
        Me.cbDatabaseLocal.ReducedEditable = False
        Me.cbDatabaseLocal.ShowHelp = False
        Me.cbDatabaseLocal.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseLocal.TabIndex = 35
        Me.cbDatabaseLocal.TextOnlyEditable = False
        Me.cbDatabaseLocal.ToolTipText = ""
        Me.cbDatabaseLocal.UseVisualStyleBackColor = True
        '
        'lbDatabaseLocal
        '
        Me.lbDatabaseLocal.Editable = False
        Me.lbDatabaseLocal.FitToGrid = False
        Me.lbDatabaseLocal.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseLocal.FixLanguage = False
        Me.lbDatabaseLocal.Glass = False
        Me.lbDatabaseLocal.Heading = False
        Me.lbDatabaseLocal.HelpKeyword = Nothing
        Me.lbDatabaseLocal.HelpNamespace = Nothing
        Me.lbDatabaseLocal.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseLocal.HelpString = Nothing
        Me.lbDatabaseLocal.Location = New System.Drawing.Point(805, 179)
        Me.lbDatabaseLocal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseLocal.Mark = False
        Me.lbDatabaseLocal.Name = "lbDatabaseLocal"
        Me.lbDatabaseLocal.ReducedEditable = False
        Me.lbDatabaseLocal.ShowHelp = False
        Me.lbDatabaseLocal.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabaseLocal.TabIndex = 34
        Me.lbDatabaseLocal.Text = "Lokal"
        Me.lbDatabaseLocal.TextOnlyEditable = False
        '
        'cbDatabaseUsb
        '
        Me.cbDatabaseUsb.AutoCheck = False
        Me.cbDatabaseUsb.AutoSize = True
        Me.cbDatabaseUsb.Code = Nothing
        Me.cbDatabaseUsb.Editable = False
        Me.cbDatabaseUsb.FitToGrid = False
        Me.cbDatabaseUsb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseUsb.FixLanguage = False
        Me.cbDatabaseUsb.Glass = False
        Me.cbDatabaseUsb.HelpKeyword = Nothing
        Me.cbDatabaseUsb.HelpNamespace = Nothing
        Me.cbDatabaseUsb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseUsb.HelpString = Nothing
        Me.cbDatabaseUsb.Location = New System.Drawing.Point(463, 179)
        Me.cbDatabaseUsb.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDatabaseUsb.Mark = False
        Me.cbDatabaseUsb.Name = "cbDatabaseUsb"
        Me.cbDatabaseUsb.OldName = ""
        Me.cbDatabaseUsb.ReducedEditable = False
        Me.cbDatabaseUsb.ShowHelp = False
        Me.cbDatabaseUsb.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseUsb.TabIndex = 33
        Me.cbDatabaseUsb.TextOnlyEditable = False
        Me.cbDatabaseUsb.ToolTipText = ""
        Me.cbDatabaseUsb.UseVisualStyleBackColor = True
        '
        'lbDatabaseUsb
        '
        Me.lbDatabaseUsb.Editable = False
        Me.lbDatabaseUsb.FitToGrid = False
        Me.lbDatabaseUsb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseUsb.FixLanguage = False
        Me.lbDatabaseUsb.Glass = False
        Me.lbDatabaseUsb.Heading = False
        Me.lbDatabaseUsb.HelpKeyword = Nothing
        Me.lbDatabaseUsb.HelpNamespace = Nothing
        Me.lbDatabaseUsb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseUsb.HelpString = Nothing
        Me.lbDatabaseUsb.Location = New System.Drawing.Point(261, 179)
        Me.lbDatabaseUsb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseUsb.Mark = False
        Me.lbDatabaseUsb.Name = "lbDatabaseUsb"
        Me.lbDatabaseUsb.ReducedEditable = False
        Me.lbDatabaseUsb.ShowHelp = False
        Me.lbDatabaseUsb.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabaseUsb.TabIndex = 32
        Me.lbDatabaseUsb.Text = "Wechseldatenträger"
        Me.lbDatabaseUsb.TextOnlyEditable = False
        '
        'cbDatabaseNetworkDrive
        '
        Me.cbDatabaseNetworkDrive.AutoCheck = False
        Me.cbDatabaseNetworkDrive.AutoSize = True
        Me.cbDatabaseNetworkDrive.Code = Nothing
        Me.cbDatabaseNetworkDrive.Editable = False
        Me.cbDatabaseNetworkDrive.FitToGrid = False
        Me.cbDatabaseNetworkDrive.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDatabaseNetworkDrive.FixLanguage = False
        Me.cbDatabaseNetworkDrive.Glass = False
        Me.cbDatabaseNetworkDrive.HelpKeyword = Nothing
        Me.cbDatabaseNetworkDrive.HelpNamespace = Nothing
        Me.cbDatabaseNetworkDrive.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDatabaseNetworkDrive.HelpString = Nothing
        Me.cbDatabaseNetworkDrive.Location = New System.Drawing.Point(155, 179)
        Me.cbDatabaseNetworkDrive.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.cbDatabaseNetworkDrive.Mark = False
        Me.cbDatabaseNetworkDrive.Name = "cbDatabaseNetworkDrive"
        Me.cbDatabaseNetworkDrive.OldName = ""
        Me.cbDatabaseNetworkDrive.ReducedEditable = False
        Me.cbDatabaseNetworkDrive.ShowHelp = False
        Me.cbDatabaseNetworkDrive.Size = New System.Drawing.Size(15, 14)
        Me.cbDatabaseNetworkDrive.TabIndex = 31
        Me.cbDatabaseNetworkDrive.TextOnlyEditable = False
        Me.cbDatabaseNetworkDrive.ToolTipText = ""
        Me.cbDatabaseNetworkDrive.UseVisualStyleBackColor = True
        '
        'lbDatabaseNetworkDrive
        '
        Me.lbDatabaseNetworkDrive.Editable = False
        Me.lbDatabaseNetworkDrive.FitToGrid = False
        Me.lbDatabaseNetworkDrive.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseNetworkDrive.FixLanguage = False
        Me.lbDatabaseNetworkDrive.Glass = False
        Me.lbDatabaseNetworkDrive.Heading = False
        Me.lbDatabaseNetworkDrive.HelpKeyword = Nothing
        Me.lbDatabaseNetworkDrive.HelpNamespace = Nothing
        Me.lbDatabaseNetworkDrive.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseNetworkDrive.HelpString = Nothing
        Me.lbDatabaseNetworkDrive.Location = New System.Drawing.Point(7, 179)
        Me.lbDatabaseNetworkDrive.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseNetworkDrive.Mark = False
        Me.lbDatabaseNetworkDrive.Name = "lbDatabaseNetworkDrive"
        Me.lbDatabaseNetworkDrive.ReducedEditable = False
        Me.lbDatabaseNetworkDrive.ShowHelp = False
        Me.lbDatabaseNetworkDrive.Size = New System.Drawing.Size(144, 18)
        Me.lbDatabaseNetworkDrive.TabIndex = 30
        Me.lbDatabaseNetworkDrive.Text = "Netzlaufwerk"
        Me.lbDatabaseNetworkDrive.TextOnlyEditable = False
        '
        'coDatabaseViews
        '
        Me.coDatabaseViews.AutoCompleteInList = False
        Me.coDatabaseViews.BackColor = System.Drawing.SystemColors.Window
        Me.coDatabaseViews.Code = Nothing
        Me.coDatabaseViews.DropDownListAlternativeDrawMode = False
        Me.coDatabaseViews.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDatabaseViews.Editable = False
        Me.coDatabaseViews.FitToGrid = False
        Me.coDatabaseViews.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDatabaseViews.FixLanguage = False
        Me.coDatabaseViews.HelpKeyword = Nothing
        Me.coDatabaseViews.HelpNamespace = Nothing
        Me.coDatabaseViews.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDatabaseViews.HelpString = Nothing
        Me.coDatabaseViews.LanguageBox = False
        Me.coDatabaseViews.Location = New System.Drawing.Point(650, 294)
        Me.coDatabaseViews.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coDatabaseViews.Mark = False
        Me.coDatabaseViews.Name = "coDatabaseViews"
        Me.coDatabaseViews.NoTextSearchPatch = False
        Me.coDatabaseViews.OldName = ""
        Me.coDatabaseViews.PrimaryKey = False
        Me.coDatabaseViews.PrimaryKeyIndex = 0
        Me.coDatabaseViews.PrimayKeyList = False
        Me.coDatabaseViews.PrimayKeyListEmptyEntry = False
        Me.coDatabaseViews.ReadOnly = False
        Me.coDatabaseViews.ReducedEditable = False
        Me.coDatabaseViews.ShowHelp = False
        Me.coDatabaseViews.Size = New System.Drawing.Size(322, 23)
        Me.coDatabaseViews.SqlStatement = Nothing
        Me.coDatabaseViews.TabIndex = 29
        Me.coDatabaseViews.TextOnlyEditable = False
        Me.coDatabaseViews.ToolTipText = ""
        '
        'lbDatabaseViews
        '
        Me.lbDatabaseViews.Editable = False
        Me.lbDatabaseViews.FitToGrid = False
        Me.lbDatabaseViews.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseViews.FixLanguage = False
        Me.lbDatabaseViews.Glass = False
        Me.lbDatabaseViews.Heading = False
        Me.lbDatabaseViews.HelpKeyword = Nothing
        Me.lbDatabaseViews.HelpNamespace = Nothing
        Me.lbDatabaseViews.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseViews.HelpString = Nothing
        Me.lbDatabaseViews.Location = New System.Drawing.Point(499, 298)
        Me.lbDatabaseViews.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbDatabaseViews.Mark = False
        Me.lbDatabaseViews.Name = "lbDatabaseViews"
        Me.lbDatabaseViews.ReducedEditable = False
        Me.lbDatabaseViews.ShowHelp = False
        Me.lbDatabaseViews.Size = New System.Drawing.Size(108, 18)
        Me.lbDatabaseViews.TabIndex = 28
        Me.lbDatabaseViews.Text = "Sichten"
        Me.lbDatabaseViews.TextOnlyEditable = False
        '
        'coDatabaseTables
        '
        Me.coDatabaseTables.AutoCompleteInList = False
        Me.coDatabaseTables.BackColor = System.Drawing.SystemColors.Window
        Me.coDatabaseTables.Code = Nothing
        Me.coDatabaseTables.DropDownListAlternativeDrawMode = False
        Me.coDatabaseTables.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDatabaseTables.Editable = False
        Me.coDatabaseTables.FitToGrid = False
        Me.coDatabaseTables.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDatabaseTables.FixLanguage = False
        Me.coDatabaseTables.HelpKeyword = Nothing
        Me.coDatabaseTables.HelpNamespace = Nothing
        Me.coDatabaseTables.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDatabaseTables.HelpString = Nothing
        Me.coDatabaseTables.LanguageBox = False
        Me.coDatabaseTables.Location = New System.Drawing.Point(155, 292)
        Me.coDatabaseTables.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.coDatabaseTables.Mark = False
        Me.coDatabaseTables.Name = "coDatabaseTables"
        Me.coDatabaseTables.NoTextSearchPatch = False
        Me.coDatabaseTables.OldName = ""
        Me.coDatabaseTables.PrimaryKey = False
        Me.coDatabaseTables.PrimaryKeyIndex = 0
        Me.coDatabaseTables.PrimayKeyList = False
        Me.coDatabaseTables.PrimayKeyListEmptyEntry = False
        Me.coDatabaseTables.ReadOnly = False
        Me.coDatabaseTables.ReducedEditable = False
        Me.coDatabaseTables.ShowHelp = False
    End Sub
End Class
