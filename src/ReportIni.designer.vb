Partial Class ReportIni
    Inherits System.Windows.Forms.Form

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportIni))
        Me.tcMain = New Controls1.TabControl()
        Me.tcOptions = New System.Windows.Forms.TabPage()
        Me.lbReducedLogging = New Controls1.Label()
        Me.cbReducedLogging = New Controls1.ToggleSwitch()
        Me.coStyle = New Controls1.ComboBox()
        Me.lbStyle = New Controls1.Label()
        Me.lbInfo = New Controls1.Label()
        Me.lbCloseprotection = New Controls1.Label()
        Me.lbFullscreen = New Controls1.Label()
        Me.lbAutozoom = New Controls1.Label()
        Me.cbAutozoom = New Controls1.ToggleSwitch()
        Me.cbCloseprotection = New Controls1.ToggleSwitch()
        Me.cbFullscreen = New Controls1.ToggleSwitch()
        Me.tcDatabase = New System.Windows.Forms.TabPage()
        Me.pbTestConnection = New Controls1.PushButton()
        Me.rbDatabase = New Controls1.RadioButton()
        Me.rbDataSource = New Controls1.RadioButton()
        Me.frDatabase = New Controls1.Frame()
        Me.cbTrustServerCertificate = New Controls1.ToggleSwitch()
        Me.cbEncrypt = New Controls1.ToggleSwitch()
        Me.coDatabaseType = New Controls1.ComboBox()
        Me.dfServerName = New Controls1.DataField()
        Me.dfUser = New Controls1.DataField()
        Me.dfSchema = New Controls1.DataField()
        Me.dfDatabase = New Controls1.DataField()
        Me.lbPass = New Controls1.Label()
        Me.lbUser = New Controls1.Label()
        Me.cbTrustedConnection = New Controls1.ToggleSwitch()
        Me.lbDatabaseType = New Controls1.Label()
        Me.lbSchema = New Controls1.Label()
        Me.lbDatabase = New Controls1.Label()
        Me.lbServerName = New Controls1.Label()
        Me.frDataSource = New Controls1.Frame()
        Me.dfUsb = New Controls1.DataField()
        Me.lbUsb = New Controls1.Label()
        Me.cbUsb = New Controls1.ToggleSwitch()
        Me.cbAccessPass = New Controls1.ToggleSwitch()
        Me.lbDatabaseFile = New Controls1.Label()
        Me.pbDatabaseFileSearch = New Controls1.PushButton()
        Me.pbDatabaseFileDelete = New Controls1.PushButton()
        Me.dfDatabaseFile = New Controls1.DataField()
        Me.tcCrypt = New System.Windows.Forms.TabPage()
        Me.frHash = New Controls1.Frame()
        Me.lbKeyfile = New Controls1.Label()
        Me.pbKeyfileSearch = New Controls1.PushButton()
        Me.pbKeyfileDelete = New Controls1.PushButton()
        Me.dfKeyfile = New Controls1.DataField()
        Me.nudHashRounds = New Controls1.NumericUpDown()
        Me.lbHashRounds = New Controls1.Label()
        Me.lbSalt = New Controls1.Label()
        Me.dfSalt = New Controls1.DataField()
        Me.pbSalt = New Controls1.PushButton()
        Me.frCrypt = New Controls1.Frame()
        Me.pbCrypt2 = New Controls1.PushButton()
        Me.pbCrypt1 = New Controls1.PushButton()
        Me.pbCryptOld = New Controls1.PushButton()
        Me.lbCrypt4 = New Controls1.Label()
        Me.dfCrypt2 = New Controls1.DataField()
        Me.dfCryptOld = New Controls1.DataField()
        Me.clCrypt2 = New Controls1.Label()
        Me.dfCrypt = New Controls1.DataField()
        Me.lbCrypt = New Controls1.Label()
        Me.cbCrypt = New Controls1.CheckBox()
        Me.pbCrypt = New Controls1.PushButton()
        Me.lbCrypte3 = New Controls1.Label()
        Me.pbDeleteIni = New Controls1.PushButton()
        Me.pbSaveIni = New Controls1.PushButton()
        Me.tcMain.SuspendLayout()
        Me.tcOptions.SuspendLayout()
        Me.tcDatabase.SuspendLayout()
        Me.frDatabase.SuspendLayout()
        Me.frDataSource.SuspendLayout()
        Me.tcCrypt.SuspendLayout()
        Me.frHash.SuspendLayout()
        CType(Me.nudHashRounds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frCrypt.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tcMain.Code = Nothing
        Me.tcMain.Controls.Add(Me.tcOptions)
        Me.tcMain.Controls.Add(Me.tcDatabase)
        Me.tcMain.Controls.Add(Me.tcCrypt)
        Me.tcMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.tcMain.Editable = False
        Me.tcMain.FitToGrid = False
        Me.tcMain.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.tcMain.FixLanguage = False
        Me.tcMain.Location = New System.Drawing.Point(3, 3)
        Me.tcMain.Mark = False
        Me.tcMain.Name = "tcMain"
        Me.tcMain.ReducedEditable = False
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(632, 373)
        Me.tcMain.TabIndex = 0
        Me.tcMain.TextOnlyEditable = False
        '
        'tcOptions
        '
        Me.tcOptions.Controls.Add(Me.lbReducedLogging)
        Me.tcOptions.Controls.Add(Me.cbReducedLogging)
        Me.tcOptions.Controls.Add(Me.coStyle)
        Me.tcOptions.Controls.Add(Me.lbStyle)
        Me.tcOptions.Controls.Add(Me.lbInfo)
        Me.tcOptions.Controls.Add(Me.lbCloseprotection)
        Me.tcOptions.Controls.Add(Me.lbFullscreen)
        Me.tcOptions.Controls.Add(Me.lbAutozoom)
        Me.tcOptions.Controls.Add(Me.cbAutozoom)
        Me.tcOptions.Controls.Add(Me.cbCloseprotection)
        Me.tcOptions.Controls.Add(Me.cbFullscreen)
        Me.tcOptions.Location = New System.Drawing.Point(4, 22)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.tcOptions.Size = New System.Drawing.Size(624, 347)
        Me.tcOptions.TabIndex = 0
        Me.tcOptions.Text = "Allgemeine Startparameter"
        Me.tcOptions.UseVisualStyleBackColor = True
        '
        'lbReducedLogging
        '
        Me.lbReducedLogging.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbReducedLogging.Editable = False
        Me.lbReducedLogging.FitToGrid = False
        Me.lbReducedLogging.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbReducedLogging.FixLanguage = False
        Me.lbReducedLogging.Glass = False
        Me.lbReducedLogging.Heading = False
        Me.lbReducedLogging.HelpKeyword = Nothing
        Me.lbReducedLogging.HelpNamespace = Nothing
        Me.lbReducedLogging.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbReducedLogging.HelpString = Nothing
        Me.lbReducedLogging.Location = New System.Drawing.Point(58, 251)
        Me.lbReducedLogging.Mark = False
        Me.lbReducedLogging.Name = "lbReducedLogging"
        Me.lbReducedLogging.ReducedEditable = False
        Me.lbReducedLogging.ShowHelp = False
        Me.lbReducedLogging.Size = New System.Drawing.Size(538, 17)
        Me.lbReducedLogging.TabIndex = 10
        Me.lbReducedLogging.Text = "Datenprotokollierung ohne Benutzernamen"
        Me.lbReducedLogging.TextOnlyEditable = False
        '
        'cbReducedLogging
        '
        Me.cbReducedLogging.AutoSize = True
        Me.cbReducedLogging.CheckedColor = System.Drawing.Color.Green
        Me.cbReducedLogging.Code = Nothing
        Me.cbReducedLogging.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbReducedLogging.Editable = False
        Me.cbReducedLogging.FitToGrid = False
        Me.cbReducedLogging.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbReducedLogging.FixLanguage = False
        Me.cbReducedLogging.Glass = False
        Me.cbReducedLogging.HelpKeyword = Nothing
        Me.cbReducedLogging.HelpNamespace = Nothing
        Me.cbReducedLogging.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbReducedLogging.HelpString = Nothing
        Me.cbReducedLogging.Location = New System.Drawing.Point(19, 231)
        Me.cbReducedLogging.Mark = False
        Me.cbReducedLogging.Name = "cbReducedLogging"
        Me.cbReducedLogging.OldName = ""
        Me.cbReducedLogging.ReducedEditable = False
        Me.cbReducedLogging.ShowHelp = False
        Me.cbReducedLogging.Size = New System.Drawing.Size(286, 17)
        Me.cbReducedLogging.TabIndex = 9
        Me.cbReducedLogging.Text = "Reduzierte Datenprotokollierung (-reducedlogging)"
        Me.cbReducedLogging.TextOnlyEditable = False
        Me.cbReducedLogging.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbReducedLogging.ToolTipText = ""
        Me.cbReducedLogging.UncheckedColor = System.Drawing.Color.Red
        Me.cbReducedLogging.UseVisualStyleBackColor = False
        '
        'coStyle
        '
        Me.coStyle.AutoCompleteInList = False
        Me.coStyle.BackColor = System.Drawing.SystemColors.Window
        Me.coStyle.Code = Nothing
        Me.coStyle.DropDownListAlternativeDrawMode = False
        Me.coStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coStyle.Editable = False
        Me.coStyle.FitToGrid = False
        Me.coStyle.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coStyle.FixLanguage = False
        Me.coStyle.FormattingEnabled = True
        Me.coStyle.HelpKeyword = Nothing
        Me.coStyle.HelpNamespace = Nothing
        Me.coStyle.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coStyle.HelpString = Nothing
        Me.coStyle.LanguageBox = False
        Me.coStyle.Location = New System.Drawing.Point(87, 281)
        Me.coStyle.Mark = False
        Me.coStyle.Name = "coStyle"
        Me.coStyle.NoTextSearchPatch = False
        Me.coStyle.OldName = ""
        Me.coStyle.PrimaryKey = False
        Me.coStyle.PrimaryKeyIndex = 0
        Me.coStyle.PrimayKeyList = False
        Me.coStyle.PrimayKeyListEmptyEntry = False
        Me.coStyle.ReadOnly = False
        Me.coStyle.ReducedEditable = False
        Me.coStyle.ShowHelp = False
        Me.coStyle.Size = New System.Drawing.Size(98, 21)
        Me.coStyle.SqlStatement = Nothing
        Me.coStyle.TabIndex = 8
        Me.coStyle.TextOnlyEditable = False
        Me.coStyle.ToolTipText = ""
        '
        'lbStyle
        '
        Me.lbStyle.AutoSize = True
        Me.lbStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbStyle.Editable = False
        Me.lbStyle.FitToGrid = False
        Me.lbStyle.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbStyle.FixLanguage = False
        Me.lbStyle.Glass = False
        Me.lbStyle.Heading = False
        Me.lbStyle.HelpKeyword = Nothing
        Me.lbStyle.HelpNamespace = Nothing
        Me.lbStyle.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbStyle.HelpString = Nothing
        Me.lbStyle.Location = New System.Drawing.Point(16, 284)
        Me.lbStyle.Mark = False
        Me.lbStyle.Name = "lbStyle"
        Me.lbStyle.ReducedEditable = False
        Me.lbStyle.ShowHelp = False
        Me.lbStyle.Size = New System.Drawing.Size(65, 13)
        Me.lbStyle.TabIndex = 7
        Me.lbStyle.Text = "Farbschema"
        Me.lbStyle.TextOnlyEditable = False
        '
        'lbInfo
        '
        Me.lbInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbInfo.Editable = False
        Me.lbInfo.FitToGrid = False
        Me.lbInfo.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbInfo.FixLanguage = False
        Me.lbInfo.Glass = False
        Me.lbInfo.Heading = False
        Me.lbInfo.HelpKeyword = Nothing
        Me.lbInfo.HelpNamespace = Nothing
        Me.lbInfo.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbInfo.HelpString = Nothing
        Me.lbInfo.Location = New System.Drawing.Point(16, 16)
        Me.lbInfo.Mark = False
        Me.lbInfo.Name = "lbInfo"
        Me.lbInfo.ReducedEditable = False
        Me.lbInfo.ShowHelp = False
        Me.lbInfo.Size = New System.Drawing.Size(580, 52)
        Me.lbInfo.TabIndex = 0
        Me.lbInfo.Text = resources.GetString("lbInfo.Text")
        Me.lbInfo.TextOnlyEditable = False
        '
        'lbCloseprotection
        '
        Me.lbCloseprotection.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCloseprotection.Editable = False
        Me.lbCloseprotection.FitToGrid = False
        Me.lbCloseprotection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCloseprotection.FixLanguage = False
        Me.lbCloseprotection.Glass = False
        Me.lbCloseprotection.Heading = False
        Me.lbCloseprotection.HelpKeyword = Nothing
        Me.lbCloseprotection.HelpNamespace = Nothing
        Me.lbCloseprotection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCloseprotection.HelpString = Nothing
        Me.lbCloseprotection.Location = New System.Drawing.Point(58, 147)
        Me.lbCloseprotection.Mark = False
        Me.lbCloseprotection.Name = "lbCloseprotection"
        Me.lbCloseprotection.ReducedEditable = False
        Me.lbCloseprotection.ShowHelp = False
        Me.lbCloseprotection.Size = New System.Drawing.Size(538, 35)
        Me.lbCloseprotection.TabIndex = 4
        Me.lbCloseprotection.Text = "Nur im Vollbild möglich! Beendigung jeweils nach 10 maligen drücken der F8-Taste!" & _
            " Die Menüleiste oben und die Statusleiste werden in diesen Modus nicht angezeigt" & _
            "!"
        Me.lbCloseprotection.TextOnlyEditable = False
        '
        'lbFullscreen
        '
        Me.lbFullscreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbFullscreen.Editable = False
        Me.lbFullscreen.FitToGrid = False
        Me.lbFullscreen.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbFullscreen.FixLanguage = False
        Me.lbFullscreen.Glass = False
        Me.lbFullscreen.Heading = False
        Me.lbFullscreen.HelpKeyword = Nothing
        Me.lbFullscreen.HelpNamespace = Nothing
        Me.lbFullscreen.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbFullscreen.HelpString = Nothing
        Me.lbFullscreen.Location = New System.Drawing.Point(58, 91)
        Me.lbFullscreen.Mark = False
        Me.lbFullscreen.Name = "lbFullscreen"
        Me.lbFullscreen.ReducedEditable = False
        Me.lbFullscreen.ShowHelp = False
        Me.lbFullscreen.Size = New System.Drawing.Size(541, 33)
        Me.lbFullscreen.TabIndex = 2
        Me.lbFullscreen.Text = "Startet das Programm im Vollbildmodus. Der Parameter -autozoom wird bei gesetzten" & _
            " Parameter -fullscreen automatisch ausgeführt!"
        Me.lbFullscreen.TextOnlyEditable = False
        '
        'lbAutozoom
        '
        Me.lbAutozoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbAutozoom.Editable = False
        Me.lbAutozoom.FitToGrid = False
        Me.lbAutozoom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbAutozoom.FixLanguage = False
        Me.lbAutozoom.Glass = False
        Me.lbAutozoom.Heading = False
        Me.lbAutozoom.HelpKeyword = Nothing
        Me.lbAutozoom.HelpNamespace = Nothing
        Me.lbAutozoom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbAutozoom.HelpString = Nothing
        Me.lbAutozoom.Location = New System.Drawing.Point(58, 205)
        Me.lbAutozoom.Mark = False
        Me.lbAutozoom.Name = "lbAutozoom"
        Me.lbAutozoom.ReducedEditable = False
        Me.lbAutozoom.ShowHelp = False
        Me.lbAutozoom.Size = New System.Drawing.Size(538, 23)
        Me.lbAutozoom.TabIndex = 6
        Me.lbAutozoom.Text = "Automatische Größenanpassung an die Bildschirmgröße."
        Me.lbAutozoom.TextOnlyEditable = False
        '
        'cbAutozoom
        '
        Me.cbAutozoom.AutoSize = True
        Me.cbAutozoom.CheckedColor = System.Drawing.Color.Green
        Me.cbAutozoom.Code = Nothing
        Me.cbAutozoom.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAutozoom.Editable = False
        Me.cbAutozoom.FitToGrid = False
        Me.cbAutozoom.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbAutozoom.FixLanguage = False
        Me.cbAutozoom.Glass = False
        Me.cbAutozoom.HelpKeyword = Nothing
        Me.cbAutozoom.HelpNamespace = Nothing
        Me.cbAutozoom.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbAutozoom.HelpString = Nothing
        Me.cbAutozoom.Location = New System.Drawing.Point(19, 185)
        Me.cbAutozoom.Mark = False
        Me.cbAutozoom.Name = "cbAutozoom"
        Me.cbAutozoom.OldName = ""
        Me.cbAutozoom.ReducedEditable = False
        Me.cbAutozoom.ShowHelp = False
        Me.cbAutozoom.Size = New System.Drawing.Size(201, 17)
        Me.cbAutozoom.TabIndex = 5
        Me.cbAutozoom.Text = "Automatische Zoom (-autozoom)"
        Me.cbAutozoom.TextOnlyEditable = False
        Me.cbAutozoom.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbAutozoom.ToolTipText = ""
        Me.cbAutozoom.UncheckedColor = System.Drawing.Color.Red
        Me.cbAutozoom.UseVisualStyleBackColor = False
        '
        'cbCloseprotection
        '
        Me.cbCloseprotection.AutoSize = True
        Me.cbCloseprotection.CheckedColor = System.Drawing.Color.Green
        Me.cbCloseprotection.Code = Nothing
        Me.cbCloseprotection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCloseprotection.Editable = False
        Me.cbCloseprotection.FitToGrid = False
        Me.cbCloseprotection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbCloseprotection.FixLanguage = False
        Me.cbCloseprotection.Glass = False
        Me.cbCloseprotection.HelpKeyword = Nothing
        Me.cbCloseprotection.HelpNamespace = Nothing
        Me.cbCloseprotection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbCloseprotection.HelpString = Nothing
        Me.cbCloseprotection.Location = New System.Drawing.Point(19, 127)
        Me.cbCloseprotection.Mark = False
        Me.cbCloseprotection.Name = "cbCloseprotection"
        Me.cbCloseprotection.OldName = ""
        Me.cbCloseprotection.ReducedEditable = False
        Me.cbCloseprotection.ShowHelp = False
        Me.cbCloseprotection.Size = New System.Drawing.Size(383, 17)
        Me.cbCloseprotection.TabIndex = 3
        Me.cbCloseprotection.Text = "Tastenschutz vor Programmschließung mit <Alt><F4> (-closeprotection)"
        Me.cbCloseprotection.TextOnlyEditable = False
        Me.cbCloseprotection.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbCloseprotection.ToolTipText = ""
        Me.cbCloseprotection.UncheckedColor = System.Drawing.Color.Red
        Me.cbCloseprotection.UseVisualStyleBackColor = False
        '
        'cbFullscreen
        '
        Me.cbFullscreen.AutoSize = True
        Me.cbFullscreen.CheckedColor = System.Drawing.Color.Green
        Me.cbFullscreen.Code = Nothing
        Me.cbFullscreen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbFullscreen.Editable = False
        Me.cbFullscreen.FitToGrid = False
        Me.cbFullscreen.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbFullscreen.FixLanguage = False
        Me.cbFullscreen.Glass = False
        Me.cbFullscreen.HelpKeyword = Nothing
        Me.cbFullscreen.HelpNamespace = Nothing
        Me.cbFullscreen.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbFullscreen.HelpString = Nothing
        Me.cbFullscreen.Location = New System.Drawing.Point(19, 71)
        Me.cbFullscreen.Mark = False
        Me.cbFullscreen.Name = "cbFullscreen"
        Me.cbFullscreen.OldName = ""
        Me.cbFullscreen.ReducedEditable = False
        Me.cbFullscreen.ShowHelp = False
        Me.cbFullscreen.Size = New System.Drawing.Size(139, 17)
        Me.cbFullscreen.TabIndex = 1
        Me.cbFullscreen.Text = "Vollbild (-fullscreen)"
        Me.cbFullscreen.TextOnlyEditable = False
        Me.cbFullscreen.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbFullscreen.ToolTipText = ""
        Me.cbFullscreen.UncheckedColor = System.Drawing.Color.Red
        Me.cbFullscreen.UseVisualStyleBackColor = False
        '
        'tcDatabase
        '
        Me.tcDatabase.Controls.Add(Me.pbTestConnection)
        Me.tcDatabase.Controls.Add(Me.rbDatabase)
        Me.tcDatabase.Controls.Add(Me.rbDataSource)
        Me.tcDatabase.Controls.Add(Me.frDatabase)
        Me.tcDatabase.Controls.Add(Me.frDataSource)
        Me.tcDatabase.Location = New System.Drawing.Point(4, 22)
        Me.tcDatabase.Name = "tcDatabase"
        Me.tcDatabase.Padding = New System.Windows.Forms.Padding(3)
        Me.tcDatabase.Size = New System.Drawing.Size(624, 347)
        Me.tcDatabase.TabIndex = 1
        Me.tcDatabase.Text = "Datenbankeinstellungen"
        Me.tcDatabase.UseVisualStyleBackColor = True
        '
        'pbTestConnection
        '
        Me.pbTestConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbTestConnection.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbTestConnection.Code = Nothing
        Me.pbTestConnection.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbTestConnection.Editable = False
        Me.pbTestConnection.File = Nothing
        Me.pbTestConnection.FileFilter = Nothing
        Me.pbTestConnection.FitToGrid = False
        Me.pbTestConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbTestConnection.FixLanguage = False
        Me.pbTestConnection.HelpKeyword = Nothing
        Me.pbTestConnection.HelpNamespace = Nothing
        Me.pbTestConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbTestConnection.HelpString = Nothing
        Me.pbTestConnection.Location = New System.Drawing.Point(6, 315)
        Me.pbTestConnection.Mark = False
        Me.pbTestConnection.Name = "pbTestConnection"
        Me.pbTestConnection.Picture = Controls1.PushButton.ePicture.noPicture
        Me.pbTestConnection.ReducedEditable = False
        Me.pbTestConnection.Report = Nothing
        Me.pbTestConnection.ShowHelp = False
        Me.pbTestConnection.Size = New System.Drawing.Size(200, 23)
        Me.pbTestConnection.TabIndex = 4
        Me.pbTestConnection.Text = "Datenbankeinstellungen testen"
        Me.pbTestConnection.TextOnlyEditable = False
        Me.pbTestConnection.ToolTipText = ""
        Me.pbTestConnection.TransparentColor = "#D4D0C8"
        Me.pbTestConnection.UserdefindPicture = Nothing
        Me.pbTestConnection.UseVisualStyleBackColor = False
        Me.pbTestConnection.Valence = 0
        '
        'rbDatabase
        '
        Me.rbDatabase.AutoSize = True
        Me.rbDatabase.Code = Nothing
        Me.rbDatabase.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDatabase.Editable = False
        Me.rbDatabase.FitToGrid = False
        Me.rbDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbDatabase.FixLanguage = False
        Me.rbDatabase.Glass = False
        Me.rbDatabase.GroupName = Nothing
        Me.rbDatabase.HelpKeyword = Nothing
        Me.rbDatabase.HelpNamespace = Nothing
        Me.rbDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbDatabase.HelpString = Nothing
        Me.rbDatabase.Location = New System.Drawing.Point(132, 8)
        Me.rbDatabase.Mark = False
        Me.rbDatabase.Name = "rbDatabase"
        Me.rbDatabase.OldName = ""
        Me.rbDatabase.ReducedEditable = False
        Me.rbDatabase.ShowHelp = False
        Me.rbDatabase.Size = New System.Drawing.Size(107, 17)
        Me.rbDatabase.TabIndex = 1
        Me.rbDatabase.Text = "Datenbankserver"
        Me.rbDatabase.TextOnlyEditable = False
        Me.rbDatabase.ToolTipText = ""
        Me.rbDatabase.UseVisualStyleBackColor = False
        Me.rbDatabase.Valence = 0
        '
        'rbDataSource
        '
        Me.rbDataSource.AutoSize = True
        Me.rbDataSource.Checked = True
        Me.rbDataSource.Code = Nothing
        Me.rbDataSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbDataSource.Editable = False
        Me.rbDataSource.FitToGrid = False
        Me.rbDataSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.rbDataSource.FixLanguage = False
        Me.rbDataSource.Glass = False
        Me.rbDataSource.GroupName = Nothing
        Me.rbDataSource.HelpKeyword = Nothing
        Me.rbDataSource.HelpNamespace = Nothing
        Me.rbDataSource.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.rbDataSource.HelpString = Nothing
        Me.rbDataSource.Location = New System.Drawing.Point(7, 8)
        Me.rbDataSource.Mark = False
        Me.rbDataSource.Name = "rbDataSource"
        Me.rbDataSource.OldName = ""
        Me.rbDataSource.ReducedEditable = False
        Me.rbDataSource.ShowHelp = False
        Me.rbDataSource.Size = New System.Drawing.Size(101, 17)
        Me.rbDataSource.TabIndex = 0
        Me.rbDataSource.TabStop = True
        Me.rbDataSource.Text = "Datenbankdatei"
        Me.rbDataSource.TextOnlyEditable = False
        Me.rbDataSource.ToolTipText = ""
        Me.rbDataSource.UseVisualStyleBackColor = False
        Me.rbDataSource.Valence = 0
        '
        'frDatabase
        '
        Me.frDatabase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frDatabase.Controls.Add(Me.cbTrustServerCertificate)
        Me.frDatabase.Controls.Add(Me.cbEncrypt)
        Me.frDatabase.Controls.Add(Me.coDatabaseType)
        Me.frDatabase.Controls.Add(Me.dfServerName)
        Me.frDatabase.Controls.Add(Me.dfUser)
        Me.frDatabase.Controls.Add(Me.dfSchema)
        Me.frDatabase.Controls.Add(Me.dfDatabase)
        Me.frDatabase.Controls.Add(Me.lbPass)
        Me.frDatabase.Controls.Add(Me.lbUser)
        Me.frDatabase.Controls.Add(Me.cbTrustedConnection)
        Me.frDatabase.Controls.Add(Me.lbDatabaseType)
        Me.frDatabase.Controls.Add(Me.lbSchema)
        Me.frDatabase.Controls.Add(Me.lbDatabase)
        Me.frDatabase.Controls.Add(Me.lbServerName)
        Me.frDatabase.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDatabase.Editable = False
        Me.frDatabase.FitToGrid = False
        Me.frDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDatabase.FixLanguage = False
        Me.frDatabase.Glass = False
        Me.frDatabase.Location = New System.Drawing.Point(6, 159)
        Me.frDatabase.Mark = False
        Me.frDatabase.Name = "frDatabase"
        Me.frDatabase.ReducedEditable = False
        Me.frDatabase.Root = False
        Me.frDatabase.Size = New System.Drawing.Size(612, 150)
        Me.frDatabase.TabIndex = 3
        Me.frDatabase.TabStop = False
        Me.frDatabase.Text = "Datenbankserver (SQLServer, PostgreSQL (Benötigt Npgsql.dll), MySQL (Benötigt MyS" & _
            "ql.Data.dll))"
        Me.frDatabase.TextOnlyEditable = False
        Me.frDatabase.TranslateDeleteQuestion = ""
        '
        'cbTrustServerCertificate
        '
        Me.cbTrustServerCertificate.AutoSize = True
        Me.cbTrustServerCertificate.CheckedColor = System.Drawing.Color.Green
        Me.cbTrustServerCertificate.Code = Nothing
        Me.cbTrustServerCertificate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTrustServerCertificate.Editable = False
        Me.cbTrustServerCertificate.FitToGrid = False
        Me.cbTrustServerCertificate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbTrustServerCertificate.FixLanguage = False
        Me.cbTrustServerCertificate.Glass = False
        Me.cbTrustServerCertificate.HelpKeyword = Nothing
        Me.cbTrustServerCertificate.HelpNamespace = Nothing
        Me.cbTrustServerCertificate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbTrustServerCertificate.HelpString = Nothing
        Me.cbTrustServerCertificate.Location = New System.Drawing.Point(297, 126)
        Me.cbTrustServerCertificate.Mark = False
        Me.cbTrustServerCertificate.Name = "cbTrustServerCertificate"
        Me.cbTrustServerCertificate.OldName = ""
        Me.cbTrustServerCertificate.ReducedEditable = False
        Me.cbTrustServerCertificate.ShowHelp = False
        Me.cbTrustServerCertificate.Size = New System.Drawing.Size(280, 17)
        Me.cbTrustServerCertificate.TabIndex = 13
        Me.cbTrustServerCertificate.Text = "Unsignierte Zertifikate zulassen (Nur SQL Server)"
        Me.cbTrustServerCertificate.TextOnlyEditable = False
        Me.cbTrustServerCertificate.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbTrustServerCertificate.ToolTipText = ""
        Me.cbTrustServerCertificate.UncheckedColor = System.Drawing.Color.Red
        Me.cbTrustServerCertificate.UseVisualStyleBackColor = False
        '
        'cbEncrypt
        '
        Me.cbEncrypt.AutoSize = True
        Me.cbEncrypt.CheckedColor = System.Drawing.Color.Green
        Me.cbEncrypt.Code = Nothing
        Me.cbEncrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbEncrypt.Editable = False
        Me.cbEncrypt.FitToGrid = False
        Me.cbEncrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbEncrypt.FixLanguage = False
        Me.cbEncrypt.Glass = False
        Me.cbEncrypt.HelpKeyword = Nothing
        Me.cbEncrypt.HelpNamespace = Nothing
        Me.cbEncrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbEncrypt.HelpString = Nothing
        Me.cbEncrypt.Location = New System.Drawing.Point(297, 103)
        Me.cbEncrypt.Mark = False
        Me.cbEncrypt.Name = "cbEncrypt"
        Me.cbEncrypt.OldName = ""
        Me.cbEncrypt.ReducedEditable = False
        Me.cbEncrypt.ShowHelp = False
        Me.cbEncrypt.Size = New System.Drawing.Size(290, 17)
        Me.cbEncrypt.TabIndex = 12
        Me.cbEncrypt.Text = "Verschlüsselte Datenübertragung (Nur SQL Server)"
        Me.cbEncrypt.TextOnlyEditable = False
        Me.cbEncrypt.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbEncrypt.ToolTipText = ""
        Me.cbEncrypt.UncheckedColor = System.Drawing.Color.Red
        Me.cbEncrypt.UseVisualStyleBackColor = False
        '
        'coDatabaseType
        '
        Me.coDatabaseType.AutoCompleteInList = False
        Me.coDatabaseType.BackColor = System.Drawing.SystemColors.Window
        Me.coDatabaseType.Code = Nothing
        Me.coDatabaseType.DropDownListAlternativeDrawMode = False
        Me.coDatabaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coDatabaseType.Editable = False
        Me.coDatabaseType.FitToGrid = False
        Me.coDatabaseType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.coDatabaseType.FixLanguage = False
        Me.coDatabaseType.FormattingEnabled = True
        Me.coDatabaseType.HelpKeyword = Nothing
        Me.coDatabaseType.HelpNamespace = Nothing
        Me.coDatabaseType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.coDatabaseType.HelpString = Nothing
        Me.coDatabaseType.LanguageBox = False
        Me.coDatabaseType.Location = New System.Drawing.Point(108, 24)
        Me.coDatabaseType.Mark = False
        Me.coDatabaseType.Name = "coDatabaseType"
        Me.coDatabaseType.NoTextSearchPatch = False
        Me.coDatabaseType.OldName = ""
        Me.coDatabaseType.PrimaryKey = False
        Me.coDatabaseType.PrimaryKeyIndex = 0
        Me.coDatabaseType.PrimayKeyList = False
        Me.coDatabaseType.PrimayKeyListEmptyEntry = False
        Me.coDatabaseType.ReadOnly = False
        Me.coDatabaseType.ReducedEditable = False
        Me.coDatabaseType.ShowHelp = False
        Me.coDatabaseType.Size = New System.Drawing.Size(161, 21)
        Me.coDatabaseType.SqlStatement = Nothing
        Me.coDatabaseType.TabIndex = 1
        Me.coDatabaseType.TextOnlyEditable = False
        Me.coDatabaseType.ToolTipText = ""
        '
        'dfServerName
        '
        Me.dfServerName.AutoTime = False
        Me.dfServerName.BackColor = System.Drawing.SystemColors.Window
        Me.dfServerName.Code = Nothing
        Me.dfServerName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfServerName.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfServerName.Editable = False
        Me.dfServerName.ErrorProvider = True
        Me.dfServerName.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfServerName.FitToGrid = False
        Me.dfServerName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfServerName.FixLanguage = False
        Me.dfServerName.Format = ""
        Me.dfServerName.HelpKeyword = Nothing
        Me.dfServerName.HelpNamespace = Nothing
        Me.dfServerName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfServerName.HelpString = Nothing
        Me.dfServerName.Location = New System.Drawing.Point(420, 24)
        Me.dfServerName.Mark = False
        Me.dfServerName.Mask = ""
        Me.dfServerName.MaxValue = 0R
        Me.dfServerName.MinValue = 0R
        Me.dfServerName.Name = "dfServerName"
        Me.dfServerName.OldName = ""
        Me.dfServerName.PrimaryKey = False
        Me.dfServerName.PrimaryKeyIndex = 0
        Me.dfServerName.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfServerName.ReadOnlyField = False
        Me.dfServerName.ReducedEditable = False
        Me.dfServerName.ShowHelp = False
        Me.dfServerName.Size = New System.Drawing.Size(179, 20)
        Me.dfServerName.SubMask = ""
        Me.dfServerName.TabIndex = 3
        Me.dfServerName.TextOnlyEditable = False
        Me.dfServerName.ToolTipText = ""
        Me.dfServerName.Valence = 0
        Me.dfServerName.Value = ""
        '
        'dfUser
        '
        Me.dfUser.AutoTime = False
        Me.dfUser.BackColor = System.Drawing.SystemColors.Window
        Me.dfUser.Code = Nothing
        Me.dfUser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfUser.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfUser.Editable = False
        Me.dfUser.ErrorProvider = True
        Me.dfUser.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfUser.FitToGrid = False
        Me.dfUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfUser.FixLanguage = False
        Me.dfUser.Format = ""
        Me.dfUser.HelpKeyword = Nothing
        Me.dfUser.HelpNamespace = Nothing
        Me.dfUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfUser.HelpString = Nothing
        Me.dfUser.Location = New System.Drawing.Point(108, 77)
        Me.dfUser.Mark = False
        Me.dfUser.Mask = ""
        Me.dfUser.MaxValue = 0R
        Me.dfUser.MinValue = 0R
        Me.dfUser.Name = "dfUser"
        Me.dfUser.OldName = ""
        Me.dfUser.PrimaryKey = False
        Me.dfUser.PrimaryKeyIndex = 0
        Me.dfUser.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfUser.ReadOnlyField = False
        Me.dfUser.ReducedEditable = False
        Me.dfUser.ShowHelp = False
        Me.dfUser.Size = New System.Drawing.Size(161, 20)
        Me.dfUser.SubMask = ""
        Me.dfUser.TabIndex = 9
        Me.dfUser.TextOnlyEditable = False
        Me.dfUser.ToolTipText = ""
        Me.dfUser.Valence = 0
        Me.dfUser.Value = ""
        '
        'dfSchema
        '
        Me.dfSchema.AutoTime = False
        Me.dfSchema.BackColor = System.Drawing.SystemColors.Window
        Me.dfSchema.Code = Nothing
        Me.dfSchema.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSchema.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfSchema.Editable = False
        Me.dfSchema.ErrorProvider = True
        Me.dfSchema.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfSchema.FitToGrid = False
        Me.dfSchema.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSchema.FixLanguage = False
        Me.dfSchema.Format = ""
        Me.dfSchema.HelpKeyword = Nothing
        Me.dfSchema.HelpNamespace = Nothing
        Me.dfSchema.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSchema.HelpString = Nothing
        Me.dfSchema.Location = New System.Drawing.Point(420, 51)
        Me.dfSchema.Mark = False
        Me.dfSchema.Mask = ""
        Me.dfSchema.MaxValue = 0R
        Me.dfSchema.MinValue = 0R
        Me.dfSchema.Name = "dfSchema"
        Me.dfSchema.OldName = ""
        Me.dfSchema.PrimaryKey = False
        Me.dfSchema.PrimaryKeyIndex = 0
        Me.dfSchema.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSchema.ReadOnlyField = False
        Me.dfSchema.ReducedEditable = False
        Me.dfSchema.ShowHelp = False
        Me.dfSchema.Size = New System.Drawing.Size(179, 20)
        Me.dfSchema.SubMask = ""
        Me.dfSchema.TabIndex = 7
        Me.dfSchema.TextOnlyEditable = False
        Me.dfSchema.ToolTipText = ""
        Me.dfSchema.Valence = 0
        Me.dfSchema.Value = ""
        '
        'dfDatabase
        '
        Me.dfDatabase.AutoTime = False
        Me.dfDatabase.BackColor = System.Drawing.SystemColors.Window
        Me.dfDatabase.Code = Nothing
        Me.dfDatabase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabase.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfDatabase.Editable = False
        Me.dfDatabase.ErrorProvider = True
        Me.dfDatabase.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfDatabase.FitToGrid = False
        Me.dfDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabase.FixLanguage = False
        Me.dfDatabase.Format = ""
        Me.dfDatabase.HelpKeyword = Nothing
        Me.dfDatabase.HelpNamespace = Nothing
        Me.dfDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabase.HelpString = Nothing
        Me.dfDatabase.Location = New System.Drawing.Point(108, 51)
        Me.dfDatabase.Mark = False
        Me.dfDatabase.Mask = ""
        Me.dfDatabase.MaxValue = 0R
        Me.dfDatabase.MinValue = 0R
        Me.dfDatabase.Name = "dfDatabase"
        Me.dfDatabase.OldName = ""
        Me.dfDatabase.PrimaryKey = False
        Me.dfDatabase.PrimaryKeyIndex = 0
        Me.dfDatabase.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDatabase.ReadOnlyField = False
        Me.dfDatabase.ReducedEditable = False
        Me.dfDatabase.ShowHelp = False
        Me.dfDatabase.Size = New System.Drawing.Size(161, 20)
        Me.dfDatabase.SubMask = ""
        Me.dfDatabase.TabIndex = 5
        Me.dfDatabase.TextOnlyEditable = False
        Me.dfDatabase.ToolTipText = ""
        Me.dfDatabase.Valence = 0
        Me.dfDatabase.Value = ""
        '
        'lbPass
        '
        Me.lbPass.AutoSize = True
        Me.lbPass.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbPass.Editable = False
        Me.lbPass.FitToGrid = False
        Me.lbPass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbPass.FixLanguage = False
        Me.lbPass.Glass = False
        Me.lbPass.Heading = False
        Me.lbPass.HelpKeyword = Nothing
        Me.lbPass.HelpNamespace = Nothing
        Me.lbPass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbPass.HelpString = Nothing
        Me.lbPass.Location = New System.Drawing.Point(294, 80)
        Me.lbPass.Mark = False
        Me.lbPass.Name = "lbPass"
        Me.lbPass.ReducedEditable = False
        Me.lbPass.ShowHelp = False
        Me.lbPass.Size = New System.Drawing.Size(311, 13)
        Me.lbPass.TabIndex = 10
        Me.lbPass.Text = "(Kennwortabfrage erfolgt automatisch beim Start des Programms)"
        Me.lbPass.TextOnlyEditable = False
        '
        'lbUser
        '
        Me.lbUser.AutoSize = True
        Me.lbUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbUser.Editable = False
        Me.lbUser.FitToGrid = False
        Me.lbUser.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbUser.FixLanguage = False
        Me.lbUser.Glass = False
        Me.lbUser.Heading = False
        Me.lbUser.HelpKeyword = Nothing
        Me.lbUser.HelpNamespace = Nothing
        Me.lbUser.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbUser.HelpString = Nothing
        Me.lbUser.Location = New System.Drawing.Point(17, 80)
        Me.lbUser.Mark = False
        Me.lbUser.Name = "lbUser"
        Me.lbUser.ReducedEditable = False
        Me.lbUser.ShowHelp = False
        Me.lbUser.Size = New System.Drawing.Size(49, 13)
        Me.lbUser.TabIndex = 8
        Me.lbUser.Text = "Benutzer"
        Me.lbUser.TextOnlyEditable = False
        '
        'cbTrustedConnection
        '
        Me.cbTrustedConnection.AutoSize = True
        Me.cbTrustedConnection.CheckedColor = System.Drawing.Color.Green
        Me.cbTrustedConnection.Code = Nothing
        Me.cbTrustedConnection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbTrustedConnection.Editable = False
        Me.cbTrustedConnection.FitToGrid = False
        Me.cbTrustedConnection.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbTrustedConnection.FixLanguage = False
        Me.cbTrustedConnection.Glass = False
        Me.cbTrustedConnection.HelpKeyword = Nothing
        Me.cbTrustedConnection.HelpNamespace = Nothing
        Me.cbTrustedConnection.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbTrustedConnection.HelpString = Nothing
        Me.cbTrustedConnection.Location = New System.Drawing.Point(20, 103)
        Me.cbTrustedConnection.Mark = False
        Me.cbTrustedConnection.Name = "cbTrustedConnection"
        Me.cbTrustedConnection.OldName = ""
        Me.cbTrustedConnection.ReducedEditable = False
        Me.cbTrustedConnection.ShowHelp = False
        Me.cbTrustedConnection.Size = New System.Drawing.Size(230, 17)
        Me.cbTrustedConnection.TabIndex = 11
        Me.cbTrustedConnection.Text = "Integrierte Sicherheit (Nur SQL Server)"
        Me.cbTrustedConnection.TextOnlyEditable = False
        Me.cbTrustedConnection.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbTrustedConnection.ToolTipText = ""
        Me.cbTrustedConnection.UncheckedColor = System.Drawing.Color.Red
        Me.cbTrustedConnection.UseVisualStyleBackColor = False
        '
        'lbDatabaseType
        '
        Me.lbDatabaseType.AutoSize = True
        Me.lbDatabaseType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseType.Editable = False
        Me.lbDatabaseType.FitToGrid = False
        Me.lbDatabaseType.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseType.FixLanguage = False
        Me.lbDatabaseType.Glass = False
        Me.lbDatabaseType.Heading = False
        Me.lbDatabaseType.HelpKeyword = Nothing
        Me.lbDatabaseType.HelpNamespace = Nothing
        Me.lbDatabaseType.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseType.HelpString = Nothing
        Me.lbDatabaseType.Location = New System.Drawing.Point(17, 28)
        Me.lbDatabaseType.Mark = False
        Me.lbDatabaseType.Name = "lbDatabaseType"
        Me.lbDatabaseType.ReducedEditable = False
        Me.lbDatabaseType.ShowHelp = False
        Me.lbDatabaseType.Size = New System.Drawing.Size(74, 13)
        Me.lbDatabaseType.TabIndex = 0
        Me.lbDatabaseType.Text = "Datenbanktyp"
        Me.lbDatabaseType.TextOnlyEditable = False
        '
        'lbSchema
        '
        Me.lbSchema.AutoSize = True
        Me.lbSchema.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSchema.Editable = False
        Me.lbSchema.FitToGrid = False
        Me.lbSchema.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSchema.FixLanguage = False
        Me.lbSchema.Glass = False
        Me.lbSchema.Heading = False
        Me.lbSchema.HelpKeyword = Nothing
        Me.lbSchema.HelpNamespace = Nothing
        Me.lbSchema.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSchema.HelpString = Nothing
        Me.lbSchema.Location = New System.Drawing.Point(294, 55)
        Me.lbSchema.Mark = False
        Me.lbSchema.Name = "lbSchema"
        Me.lbSchema.ReducedEditable = False
        Me.lbSchema.ShowHelp = False
        Me.lbSchema.Size = New System.Drawing.Size(97, 13)
        Me.lbSchema.TabIndex = 6
        Me.lbSchema.Text = "Datenbankschema"
        Me.lbSchema.TextOnlyEditable = False
        '
        'lbDatabase
        '
        Me.lbDatabase.AutoSize = True
        Me.lbDatabase.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabase.Editable = False
        Me.lbDatabase.FitToGrid = False
        Me.lbDatabase.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabase.FixLanguage = False
        Me.lbDatabase.Glass = False
        Me.lbDatabase.Heading = False
        Me.lbDatabase.HelpKeyword = Nothing
        Me.lbDatabase.HelpNamespace = Nothing
        Me.lbDatabase.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabase.HelpString = Nothing
        Me.lbDatabase.Location = New System.Drawing.Point(17, 55)
        Me.lbDatabase.Mark = False
        Me.lbDatabase.Name = "lbDatabase"
        Me.lbDatabase.ReducedEditable = False
        Me.lbDatabase.ShowHelp = False
        Me.lbDatabase.Size = New System.Drawing.Size(60, 13)
        Me.lbDatabase.TabIndex = 4
        Me.lbDatabase.Text = "Datenbank"
        Me.lbDatabase.TextOnlyEditable = False
        '
        'lbServerName
        '
        Me.lbServerName.AutoSize = True
        Me.lbServerName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbServerName.Editable = False
        Me.lbServerName.FitToGrid = False
        Me.lbServerName.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbServerName.FixLanguage = False
        Me.lbServerName.Glass = False
        Me.lbServerName.Heading = False
        Me.lbServerName.HelpKeyword = Nothing
        Me.lbServerName.HelpNamespace = Nothing
        Me.lbServerName.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbServerName.HelpString = Nothing
        Me.lbServerName.Location = New System.Drawing.Point(294, 28)
        Me.lbServerName.Mark = False
        Me.lbServerName.Name = "lbServerName"
        Me.lbServerName.ReducedEditable = False
        Me.lbServerName.ShowHelp = False
        Me.lbServerName.Size = New System.Drawing.Size(64, 13)
        Me.lbServerName.TabIndex = 2
        Me.lbServerName.Text = "Servername"
        Me.lbServerName.TextOnlyEditable = False
        '
        'frDataSource
        '
        Me.frDataSource.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frDataSource.Controls.Add(Me.dfUsb)
        Me.frDataSource.Controls.Add(Me.lbUsb)
        Me.frDataSource.Controls.Add(Me.cbUsb)
        Me.frDataSource.Controls.Add(Me.cbAccessPass)
        Me.frDataSource.Controls.Add(Me.lbDatabaseFile)
        Me.frDataSource.Controls.Add(Me.pbDatabaseFileSearch)
        Me.frDataSource.Controls.Add(Me.pbDatabaseFileDelete)
        Me.frDataSource.Controls.Add(Me.dfDatabaseFile)
        Me.frDataSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.frDataSource.Editable = False
        Me.frDataSource.FitToGrid = False
        Me.frDataSource.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frDataSource.FixLanguage = False
        Me.frDataSource.Glass = False
        Me.frDataSource.Location = New System.Drawing.Point(7, 31)
        Me.frDataSource.Mark = False
        Me.frDataSource.Name = "frDataSource"
        Me.frDataSource.ReducedEditable = False
        Me.frDataSource.Root = False
        Me.frDataSource.Size = New System.Drawing.Size(611, 122)
        Me.frDataSource.TabIndex = 2
        Me.frDataSource.TabStop = False
        Me.frDataSource.Text = "Datenbankdatei (SQLite, Access)"
        Me.frDataSource.TextOnlyEditable = False
        Me.frDataSource.TranslateDeleteQuestion = ""
        '
        'dfUsb
        '
        Me.dfUsb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfUsb.AutoTime = False
        Me.dfUsb.BackColor = System.Drawing.SystemColors.Control
        Me.dfUsb.Code = Nothing
        Me.dfUsb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfUsb.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfUsb.Editable = False
        Me.dfUsb.ErrorProvider = True
        Me.dfUsb.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfUsb.FitToGrid = False
        Me.dfUsb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfUsb.FixLanguage = False
        Me.dfUsb.Format = ""
        Me.dfUsb.HelpKeyword = Nothing
        Me.dfUsb.HelpNamespace = Nothing
        Me.dfUsb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfUsb.HelpString = Nothing
        Me.dfUsb.Location = New System.Drawing.Point(167, 91)
        Me.dfUsb.Mark = False
        Me.dfUsb.Mask = ""
        Me.dfUsb.MaxValue = 0R
        Me.dfUsb.MinValue = 0R
        Me.dfUsb.Name = "dfUsb"
        Me.dfUsb.OldName = ""
        Me.dfUsb.PrimaryKey = False
        Me.dfUsb.PrimaryKeyIndex = 0
        Me.dfUsb.ReadOnly = True
        Me.dfUsb.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfUsb.ReadOnlyField = True
        Me.dfUsb.ReducedEditable = False
        Me.dfUsb.ShowHelp = False
        Me.dfUsb.Size = New System.Drawing.Size(431, 20)
        Me.dfUsb.SubMask = ""
        Me.dfUsb.TabIndex = 7
        Me.dfUsb.TextOnlyEditable = False
        Me.dfUsb.ToolTipText = ""
        Me.dfUsb.Valence = 0
        Me.dfUsb.Value = ""
        '
        'lbUsb
        '
        Me.lbUsb.AutoSize = True
        Me.lbUsb.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbUsb.Editable = False
        Me.lbUsb.FitToGrid = False
        Me.lbUsb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbUsb.FixLanguage = False
        Me.lbUsb.Glass = False
        Me.lbUsb.Heading = False
        Me.lbUsb.HelpKeyword = Nothing
        Me.lbUsb.HelpNamespace = Nothing
        Me.lbUsb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbUsb.HelpString = Nothing
        Me.lbUsb.Location = New System.Drawing.Point(16, 94)
        Me.lbUsb.Mark = False
        Me.lbUsb.Name = "lbUsb"
        Me.lbUsb.ReducedEditable = False
        Me.lbUsb.ShowHelp = False
        Me.lbUsb.Size = New System.Drawing.Size(139, 13)
        Me.lbUsb.TabIndex = 6
        Me.lbUsb.Text = "Gefundene Datenbankdatei"
        Me.lbUsb.TextOnlyEditable = False
        '
        'cbUsb
        '
        Me.cbUsb.AutoSize = True
        Me.cbUsb.CheckedColor = System.Drawing.Color.Green
        Me.cbUsb.Code = Nothing
        Me.cbUsb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbUsb.Editable = False
        Me.cbUsb.FitToGrid = False
        Me.cbUsb.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbUsb.FixLanguage = False
        Me.cbUsb.Glass = False
        Me.cbUsb.HelpKeyword = Nothing
        Me.cbUsb.HelpNamespace = Nothing
        Me.cbUsb.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbUsb.HelpString = Nothing
        Me.cbUsb.Location = New System.Drawing.Point(19, 69)
        Me.cbUsb.Mark = False
        Me.cbUsb.Name = "cbUsb"
        Me.cbUsb.OldName = ""
        Me.cbUsb.ReducedEditable = False
        Me.cbUsb.ShowHelp = False
        Me.cbUsb.Size = New System.Drawing.Size(334, 17)
        Me.cbUsb.TabIndex = 5
        Me.cbUsb.Text = "Erste gefundene Datenbank laden (Wechsellaufwerke USB)"
        Me.cbUsb.TextOnlyEditable = False
        Me.cbUsb.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbUsb.ToolTipText = ""
        Me.cbUsb.UncheckedColor = System.Drawing.Color.Red
        Me.cbUsb.UseVisualStyleBackColor = False
        '
        'cbAccessPass
        '
        Me.cbAccessPass.AutoSize = True
        Me.cbAccessPass.CheckedColor = System.Drawing.Color.Green
        Me.cbAccessPass.Code = Nothing
        Me.cbAccessPass.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbAccessPass.Editable = False
        Me.cbAccessPass.FitToGrid = False
        Me.cbAccessPass.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbAccessPass.FixLanguage = False
        Me.cbAccessPass.Glass = False
        Me.cbAccessPass.HelpKeyword = Nothing
        Me.cbAccessPass.HelpNamespace = Nothing
        Me.cbAccessPass.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbAccessPass.HelpString = Nothing
        Me.cbAccessPass.Location = New System.Drawing.Point(19, 46)
        Me.cbAccessPass.Mark = False
        Me.cbAccessPass.Name = "cbAccessPass"
        Me.cbAccessPass.OldName = ""
        Me.cbAccessPass.ReducedEditable = False
        Me.cbAccessPass.ShowHelp = False
        Me.cbAccessPass.Size = New System.Drawing.Size(475, 17)
        Me.cbAccessPass.TabIndex = 4
        Me.cbAccessPass.Text = "Kennwortabfrage Access (Kennwortabfrage erfolgt automatisch beim Start des Progra" & _
            "mms)"
        Me.cbAccessPass.TextOnlyEditable = False
        Me.cbAccessPass.ToggleStyle = Controls1.ToggleSwitch.ToggleButtonStyle.MacRoundStyle
        Me.cbAccessPass.ToolTipText = ""
        Me.cbAccessPass.UncheckedColor = System.Drawing.Color.Red
        Me.cbAccessPass.UseVisualStyleBackColor = False
        '
        'lbDatabaseFile
        '
        Me.lbDatabaseFile.AutoSize = True
        Me.lbDatabaseFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbDatabaseFile.Editable = False
        Me.lbDatabaseFile.FitToGrid = False
        Me.lbDatabaseFile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbDatabaseFile.FixLanguage = False
        Me.lbDatabaseFile.Glass = False
        Me.lbDatabaseFile.Heading = False
        Me.lbDatabaseFile.HelpKeyword = Nothing
        Me.lbDatabaseFile.HelpNamespace = Nothing
        Me.lbDatabaseFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbDatabaseFile.HelpString = Nothing
        Me.lbDatabaseFile.Location = New System.Drawing.Point(16, 23)
        Me.lbDatabaseFile.Mark = False
        Me.lbDatabaseFile.Name = "lbDatabaseFile"
        Me.lbDatabaseFile.ReducedEditable = False
        Me.lbDatabaseFile.ShowHelp = False
        Me.lbDatabaseFile.Size = New System.Drawing.Size(83, 13)
        Me.lbDatabaseFile.TabIndex = 0
        Me.lbDatabaseFile.Text = "Datenbankdatei"
        Me.lbDatabaseFile.TextOnlyEditable = False
        '
        'pbDatabaseFileSearch
        '
        Me.pbDatabaseFileSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDatabaseFileSearch.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbDatabaseFileSearch.Code = Nothing
        Me.pbDatabaseFileSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDatabaseFileSearch.Editable = False
        Me.pbDatabaseFileSearch.File = Nothing
        Me.pbDatabaseFileSearch.FileFilter = Nothing
        Me.pbDatabaseFileSearch.FitToGrid = False
        Me.pbDatabaseFileSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDatabaseFileSearch.FixLanguage = False
        Me.pbDatabaseFileSearch.HelpKeyword = Nothing
        Me.pbDatabaseFileSearch.HelpNamespace = Nothing
        Me.pbDatabaseFileSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDatabaseFileSearch.HelpString = Nothing
        Me.pbDatabaseFileSearch.Image = CType(resources.GetObject("pbDatabaseFileSearch.Image"), System.Drawing.Image)
        Me.pbDatabaseFileSearch.Location = New System.Drawing.Point(574, 17)
        Me.pbDatabaseFileSearch.Mark = False
        Me.pbDatabaseFileSearch.Name = "pbDatabaseFileSearch"
        Me.pbDatabaseFileSearch.Picture = Controls1.PushButton.ePicture.find
        Me.pbDatabaseFileSearch.ReducedEditable = False
        Me.pbDatabaseFileSearch.Report = Nothing
        Me.pbDatabaseFileSearch.ShowHelp = False
        Me.pbDatabaseFileSearch.Size = New System.Drawing.Size(24, 24)
        Me.pbDatabaseFileSearch.TabIndex = 3
        Me.pbDatabaseFileSearch.TextOnlyEditable = False
        Me.pbDatabaseFileSearch.ToolTipText = "Datenbankdatei auswählen"
        Me.pbDatabaseFileSearch.TransparentColor = "#D4D0C8"
        Me.pbDatabaseFileSearch.UserdefindPicture = Nothing
        Me.pbDatabaseFileSearch.UseVisualStyleBackColor = False
        Me.pbDatabaseFileSearch.Valence = 0
        '
        'pbDatabaseFileDelete
        '
        Me.pbDatabaseFileDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbDatabaseFileDelete.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbDatabaseFileDelete.Code = Nothing
        Me.pbDatabaseFileDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDatabaseFileDelete.Editable = False
        Me.pbDatabaseFileDelete.File = Nothing
        Me.pbDatabaseFileDelete.FileFilter = Nothing
        Me.pbDatabaseFileDelete.FitToGrid = False
        Me.pbDatabaseFileDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDatabaseFileDelete.FixLanguage = False
        Me.pbDatabaseFileDelete.HelpKeyword = Nothing
        Me.pbDatabaseFileDelete.HelpNamespace = Nothing
        Me.pbDatabaseFileDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDatabaseFileDelete.HelpString = Nothing
        Me.pbDatabaseFileDelete.Image = CType(resources.GetObject("pbDatabaseFileDelete.Image"), System.Drawing.Image)
        Me.pbDatabaseFileDelete.Location = New System.Drawing.Point(544, 17)
        Me.pbDatabaseFileDelete.Mark = False
        Me.pbDatabaseFileDelete.Name = "pbDatabaseFileDelete"
        Me.pbDatabaseFileDelete.Picture = Controls1.PushButton.ePicture.killcell
        Me.pbDatabaseFileDelete.ReducedEditable = False
        Me.pbDatabaseFileDelete.Report = Nothing
        Me.pbDatabaseFileDelete.ShowHelp = False
        Me.pbDatabaseFileDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbDatabaseFileDelete.TabIndex = 2
        Me.pbDatabaseFileDelete.TextOnlyEditable = False
        Me.pbDatabaseFileDelete.ToolTipText = "Eintrag entfernen"
        Me.pbDatabaseFileDelete.TransparentColor = "#D4D0C8"
        Me.pbDatabaseFileDelete.UserdefindPicture = Nothing
        Me.pbDatabaseFileDelete.UseVisualStyleBackColor = False
        Me.pbDatabaseFileDelete.Valence = 0
        '
        'dfDatabaseFile
        '
        Me.dfDatabaseFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfDatabaseFile.AutoTime = False
        Me.dfDatabaseFile.BackColor = System.Drawing.SystemColors.Control
        Me.dfDatabaseFile.Code = Nothing
        Me.dfDatabaseFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfDatabaseFile.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfDatabaseFile.Editable = False
        Me.dfDatabaseFile.ErrorProvider = True
        Me.dfDatabaseFile.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfDatabaseFile.FitToGrid = False
        Me.dfDatabaseFile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfDatabaseFile.FixLanguage = False
        Me.dfDatabaseFile.Format = ""
        Me.dfDatabaseFile.HelpKeyword = Nothing
        Me.dfDatabaseFile.HelpNamespace = Nothing
        Me.dfDatabaseFile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfDatabaseFile.HelpString = Nothing
        Me.dfDatabaseFile.Location = New System.Drawing.Point(107, 20)
        Me.dfDatabaseFile.Mark = False
        Me.dfDatabaseFile.Mask = ""
        Me.dfDatabaseFile.MaxValue = 0R
        Me.dfDatabaseFile.MinValue = 0R
        Me.dfDatabaseFile.Name = "dfDatabaseFile"
        Me.dfDatabaseFile.OldName = ""
        Me.dfDatabaseFile.PrimaryKey = False
        Me.dfDatabaseFile.PrimaryKeyIndex = 0
        Me.dfDatabaseFile.ReadOnly = True
        Me.dfDatabaseFile.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfDatabaseFile.ReadOnlyField = True
        Me.dfDatabaseFile.ReducedEditable = False
        Me.dfDatabaseFile.ShowHelp = False
        Me.dfDatabaseFile.Size = New System.Drawing.Size(431, 20)
        Me.dfDatabaseFile.SubMask = ""
        Me.dfDatabaseFile.TabIndex = 1
        Me.dfDatabaseFile.TextOnlyEditable = False
        Me.dfDatabaseFile.ToolTipText = ""
        Me.dfDatabaseFile.Valence = 0
        Me.dfDatabaseFile.Value = ""
        '
        'tcCrypt
        '
        Me.tcCrypt.Controls.Add(Me.frHash)
        Me.tcCrypt.Controls.Add(Me.frCrypt)
        Me.tcCrypt.Location = New System.Drawing.Point(4, 22)
        Me.tcCrypt.Name = "tcCrypt"
        Me.tcCrypt.Padding = New System.Windows.Forms.Padding(3)
        Me.tcCrypt.Size = New System.Drawing.Size(624, 347)
        Me.tcCrypt.TabIndex = 2
        Me.tcCrypt.Text = "Kennwörter"
        Me.tcCrypt.UseVisualStyleBackColor = True
        '
        'frHash
        '
        Me.frHash.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frHash.BackColor = System.Drawing.Color.Transparent
        Me.frHash.Controls.Add(Me.lbKeyfile)
        Me.frHash.Controls.Add(Me.pbKeyfileSearch)
        Me.frHash.Controls.Add(Me.pbKeyfileDelete)
        Me.frHash.Controls.Add(Me.dfKeyfile)
        Me.frHash.Controls.Add(Me.nudHashRounds)
        Me.frHash.Controls.Add(Me.lbHashRounds)
        Me.frHash.Controls.Add(Me.lbSalt)
        Me.frHash.Controls.Add(Me.dfSalt)
        Me.frHash.Controls.Add(Me.pbSalt)
        Me.frHash.Cursor = System.Windows.Forms.Cursors.Default
        Me.frHash.Editable = False
        Me.frHash.FitToGrid = False
        Me.frHash.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frHash.FixLanguage = False
        Me.frHash.Glass = False
        Me.frHash.Location = New System.Drawing.Point(6, 169)
        Me.frHash.Mark = False
        Me.frHash.Name = "frHash"
        Me.frHash.ReducedEditable = False
        Me.frHash.Root = False
        Me.frHash.Size = New System.Drawing.Size(612, 172)
        Me.frHash.TabIndex = 1
        Me.frHash.TabStop = False
        Me.frHash.Text = "Zusätzliche Sicherheitsmaßnahmen (Änderung nur bei nicht aktiver Datenverschlüssel" & _
            "ung)"
        Me.frHash.TextOnlyEditable = False
        Me.frHash.TranslateDeleteQuestion = ""
        '
        'lbKeyfile
        '
        Me.lbKeyfile.AutoSize = True
        Me.lbKeyfile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbKeyfile.Editable = False
        Me.lbKeyfile.FitToGrid = False
        Me.lbKeyfile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbKeyfile.FixLanguage = False
        Me.lbKeyfile.Glass = False
        Me.lbKeyfile.Heading = False
        Me.lbKeyfile.HelpKeyword = Nothing
        Me.lbKeyfile.HelpNamespace = Nothing
        Me.lbKeyfile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbKeyfile.HelpString = Nothing
        Me.lbKeyfile.Location = New System.Drawing.Point(6, 26)
        Me.lbKeyfile.Mark = False
        Me.lbKeyfile.Name = "lbKeyfile"
        Me.lbKeyfile.ReducedEditable = False
        Me.lbKeyfile.ShowHelp = False
        Me.lbKeyfile.Size = New System.Drawing.Size(75, 13)
        Me.lbKeyfile.TabIndex = 0
        Me.lbKeyfile.Text = "Schlüsseldatei"
        Me.lbKeyfile.TextOnlyEditable = False
        '
        'pbKeyfileSearch
        '
        Me.pbKeyfileSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKeyfileSearch.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbKeyfileSearch.Code = Nothing
        Me.pbKeyfileSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKeyfileSearch.Editable = False
        Me.pbKeyfileSearch.File = Nothing
        Me.pbKeyfileSearch.FileFilter = Nothing
        Me.pbKeyfileSearch.FitToGrid = False
        Me.pbKeyfileSearch.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKeyfileSearch.FixLanguage = False
        Me.pbKeyfileSearch.HelpKeyword = Nothing
        Me.pbKeyfileSearch.HelpNamespace = Nothing
        Me.pbKeyfileSearch.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKeyfileSearch.HelpString = Nothing
        Me.pbKeyfileSearch.Image = CType(resources.GetObject("pbKeyfileSearch.Image"), System.Drawing.Image)
        Me.pbKeyfileSearch.Location = New System.Drawing.Point(576, 20)
        Me.pbKeyfileSearch.Mark = False
        Me.pbKeyfileSearch.Name = "pbKeyfileSearch"
        Me.pbKeyfileSearch.Picture = Controls1.PushButton.ePicture.find
        Me.pbKeyfileSearch.ReducedEditable = False
        Me.pbKeyfileSearch.Report = Nothing
        Me.pbKeyfileSearch.ShowHelp = False
        Me.pbKeyfileSearch.Size = New System.Drawing.Size(24, 24)
        Me.pbKeyfileSearch.TabIndex = 3
        Me.pbKeyfileSearch.TextOnlyEditable = False
        Me.pbKeyfileSearch.ToolTipText = "Datenbankdatei auswählen"
        Me.pbKeyfileSearch.TransparentColor = "#D4D0C8"
        Me.pbKeyfileSearch.UserdefindPicture = Nothing
        Me.pbKeyfileSearch.UseVisualStyleBackColor = False
        Me.pbKeyfileSearch.Valence = 0
        '
        'pbKeyfileDelete
        '
        Me.pbKeyfileDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbKeyfileDelete.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbKeyfileDelete.Code = Nothing
        Me.pbKeyfileDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbKeyfileDelete.Editable = False
        Me.pbKeyfileDelete.File = Nothing
        Me.pbKeyfileDelete.FileFilter = Nothing
        Me.pbKeyfileDelete.FitToGrid = False
        Me.pbKeyfileDelete.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbKeyfileDelete.FixLanguage = False
        Me.pbKeyfileDelete.HelpKeyword = Nothing
        Me.pbKeyfileDelete.HelpNamespace = Nothing
        Me.pbKeyfileDelete.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbKeyfileDelete.HelpString = Nothing
        Me.pbKeyfileDelete.Image = CType(resources.GetObject("pbKeyfileDelete.Image"), System.Drawing.Image)
        Me.pbKeyfileDelete.Location = New System.Drawing.Point(549, 20)
        Me.pbKeyfileDelete.Mark = False
        Me.pbKeyfileDelete.Name = "pbKeyfileDelete"
        Me.pbKeyfileDelete.Picture = Controls1.PushButton.ePicture.killcell
        Me.pbKeyfileDelete.ReducedEditable = False
        Me.pbKeyfileDelete.Report = Nothing
        Me.pbKeyfileDelete.ShowHelp = False
        Me.pbKeyfileDelete.Size = New System.Drawing.Size(24, 24)
        Me.pbKeyfileDelete.TabIndex = 2
        Me.pbKeyfileDelete.TextOnlyEditable = False
        Me.pbKeyfileDelete.ToolTipText = "Eintrag entfernen"
        Me.pbKeyfileDelete.TransparentColor = "#D4D0C8"
        Me.pbKeyfileDelete.UserdefindPicture = Nothing
        Me.pbKeyfileDelete.UseVisualStyleBackColor = False
        Me.pbKeyfileDelete.Valence = 0
        '
        'dfKeyfile
        '
        Me.dfKeyfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfKeyfile.AutoTime = False
        Me.dfKeyfile.BackColor = System.Drawing.SystemColors.Control
        Me.dfKeyfile.Code = Nothing
        Me.dfKeyfile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfKeyfile.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfKeyfile.Editable = False
        Me.dfKeyfile.ErrorProvider = True
        Me.dfKeyfile.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfKeyfile.FitToGrid = False
        Me.dfKeyfile.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfKeyfile.FixLanguage = False
        Me.dfKeyfile.Format = ""
        Me.dfKeyfile.HelpKeyword = Nothing
        Me.dfKeyfile.HelpNamespace = Nothing
        Me.dfKeyfile.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfKeyfile.HelpString = Nothing
        Me.dfKeyfile.Location = New System.Drawing.Point(145, 22)
        Me.dfKeyfile.Mark = False
        Me.dfKeyfile.Mask = ""
        Me.dfKeyfile.MaxValue = 0R
        Me.dfKeyfile.MinValue = 0R
        Me.dfKeyfile.Name = "dfKeyfile"
        Me.dfKeyfile.OldName = ""
        Me.dfKeyfile.PrimaryKey = False
        Me.dfKeyfile.PrimaryKeyIndex = 0
        Me.dfKeyfile.ReadOnly = True
        Me.dfKeyfile.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfKeyfile.ReadOnlyField = True
        Me.dfKeyfile.ReducedEditable = False
        Me.dfKeyfile.ShowHelp = False
        Me.dfKeyfile.Size = New System.Drawing.Size(398, 20)
        Me.dfKeyfile.SubMask = ""
        Me.dfKeyfile.TabIndex = 1
        Me.dfKeyfile.TextOnlyEditable = False
        Me.dfKeyfile.ToolTipText = ""
        Me.dfKeyfile.Valence = 0
        Me.dfKeyfile.Value = ""
        '
        'nudHashRounds
        '
        Me.nudHashRounds.Code = Nothing
        Me.nudHashRounds.Cursor = System.Windows.Forms.Cursors.Default
        Me.nudHashRounds.Editable = False
        Me.nudHashRounds.FitToGrid = False
        Me.nudHashRounds.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nudHashRounds.FixLanguage = False
        Me.nudHashRounds.HelpKeyword = Nothing
        Me.nudHashRounds.HelpNamespace = Nothing
        Me.nudHashRounds.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nudHashRounds.HelpString = Nothing
        Me.nudHashRounds.LanguageBox = False
        Me.nudHashRounds.Location = New System.Drawing.Point(145, 76)
        Me.nudHashRounds.Mark = False
        Me.nudHashRounds.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudHashRounds.Name = "nudHashRounds"
        Me.nudHashRounds.OldName = ""
        Me.nudHashRounds.ReducedEditable = False
        Me.nudHashRounds.SelectedText = ""
        Me.nudHashRounds.SelectionLength = 0
        Me.nudHashRounds.SelectionStart = 0
        Me.nudHashRounds.ShowHelp = False
        Me.nudHashRounds.Size = New System.Drawing.Size(71, 20)
        Me.nudHashRounds.TabIndex = 7
        Me.nudHashRounds.TextOnlyEditable = False
        Me.nudHashRounds.ToolTipText = ""
        '
        'lbHashRounds
        '
        Me.lbHashRounds.AutoSize = True
        Me.lbHashRounds.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbHashRounds.Editable = False
        Me.lbHashRounds.FitToGrid = False
        Me.lbHashRounds.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbHashRounds.FixLanguage = False
        Me.lbHashRounds.Glass = False
        Me.lbHashRounds.Heading = False
        Me.lbHashRounds.HelpKeyword = Nothing
        Me.lbHashRounds.HelpNamespace = Nothing
        Me.lbHashRounds.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbHashRounds.HelpString = Nothing
        Me.lbHashRounds.Location = New System.Drawing.Point(6, 80)
        Me.lbHashRounds.Mark = False
        Me.lbHashRounds.Name = "lbHashRounds"
        Me.lbHashRounds.ReducedEditable = False
        Me.lbHashRounds.ShowHelp = False
        Me.lbHashRounds.Size = New System.Drawing.Size(122, 13)
        Me.lbHashRounds.TabIndex = 6
        Me.lbHashRounds.Text = "Zusätzliche Hashrunden"
        Me.lbHashRounds.TextOnlyEditable = False
        '
        'lbSalt
        '
        Me.lbSalt.AutoSize = True
        Me.lbSalt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbSalt.Editable = False
        Me.lbSalt.FitToGrid = False
        Me.lbSalt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbSalt.FixLanguage = False
        Me.lbSalt.Glass = False
        Me.lbSalt.Heading = False
        Me.lbSalt.HelpKeyword = Nothing
        Me.lbSalt.HelpNamespace = Nothing
        Me.lbSalt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbSalt.HelpString = Nothing
        Me.lbSalt.Location = New System.Drawing.Point(6, 53)
        Me.lbSalt.Mark = False
        Me.lbSalt.Name = "lbSalt"
        Me.lbSalt.ReducedEditable = False
        Me.lbSalt.ShowHelp = False
        Me.lbSalt.Size = New System.Drawing.Size(87, 13)
        Me.lbSalt.TabIndex = 4
        Me.lbSalt.Text = "Zusätzliches Salt"
        Me.lbSalt.TextOnlyEditable = False
        '
        'dfSalt
        '
        Me.dfSalt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfSalt.AutoTime = False
        Me.dfSalt.BackColor = System.Drawing.SystemColors.Window
        Me.dfSalt.Code = Nothing
        Me.dfSalt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfSalt.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfSalt.Editable = False
        Me.dfSalt.ErrorProvider = True
        Me.dfSalt.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfSalt.FitToGrid = False
        Me.dfSalt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfSalt.FixLanguage = False
        Me.dfSalt.Format = ""
        Me.dfSalt.HelpKeyword = Nothing
        Me.dfSalt.HelpNamespace = Nothing
        Me.dfSalt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfSalt.HelpString = Nothing
        Me.dfSalt.Location = New System.Drawing.Point(145, 50)
        Me.dfSalt.Mark = False
        Me.dfSalt.Mask = ""
        Me.dfSalt.MaxLength = 0
        Me.dfSalt.MaxValue = 0R
        Me.dfSalt.MinValue = 0R
        Me.dfSalt.Name = "dfSalt"
        Me.dfSalt.OldName = ""
        Me.dfSalt.PrimaryKey = False
        Me.dfSalt.PrimaryKeyIndex = 0
        Me.dfSalt.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfSalt.ReadOnlyField = False
        Me.dfSalt.ReducedEditable = False
        Me.dfSalt.ShowHelp = False
        Me.dfSalt.Size = New System.Drawing.Size(455, 20)
        Me.dfSalt.SubMask = ""
        Me.dfSalt.TabIndex = 5
        Me.dfSalt.TextOnlyEditable = False
        Me.dfSalt.ToolTipText = ""
        Me.dfSalt.Valence = 0
        Me.dfSalt.Value = ""
        '
        'pbSalt
        '
        Me.pbSalt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSalt.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbSalt.Code = Nothing
        Me.pbSalt.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSalt.Editable = False
        Me.pbSalt.File = Nothing
        Me.pbSalt.FileFilter = Nothing
        Me.pbSalt.FitToGrid = False
        Me.pbSalt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSalt.FixLanguage = False
        Me.pbSalt.HelpKeyword = Nothing
        Me.pbSalt.HelpNamespace = Nothing
        Me.pbSalt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSalt.HelpString = Nothing
        Me.pbSalt.Location = New System.Drawing.Point(430, 142)
        Me.pbSalt.Mark = False
        Me.pbSalt.Name = "pbSalt"
        Me.pbSalt.Picture = Controls1.PushButton.ePicture.noPicture
        Me.pbSalt.ReducedEditable = False
        Me.pbSalt.Report = Nothing
        Me.pbSalt.ShowHelp = False
        Me.pbSalt.Size = New System.Drawing.Size(170, 23)
        Me.pbSalt.TabIndex = 8
        Me.pbSalt.Text = "Änderung übernehmen"
        Me.pbSalt.TextOnlyEditable = False
        Me.pbSalt.ToolTipText = ""
        Me.pbSalt.TransparentColor = "#D4D0C8"
        Me.pbSalt.UserdefindPicture = Nothing
        Me.pbSalt.UseVisualStyleBackColor = False
        Me.pbSalt.Valence = 0
        '
        'frCrypt
        '
        Me.frCrypt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frCrypt.BackColor = System.Drawing.Color.Transparent
        Me.frCrypt.Controls.Add(Me.pbCrypt2)
        Me.frCrypt.Controls.Add(Me.pbCrypt1)
        Me.frCrypt.Controls.Add(Me.pbCryptOld)
        Me.frCrypt.Controls.Add(Me.lbCrypt4)
        Me.frCrypt.Controls.Add(Me.dfCrypt2)
        Me.frCrypt.Controls.Add(Me.dfCryptOld)
        Me.frCrypt.Controls.Add(Me.clCrypt2)
        Me.frCrypt.Controls.Add(Me.dfCrypt)
        Me.frCrypt.Controls.Add(Me.lbCrypt)
        Me.frCrypt.Controls.Add(Me.cbCrypt)
        Me.frCrypt.Controls.Add(Me.pbCrypt)
        Me.frCrypt.Controls.Add(Me.lbCrypte3)
        Me.frCrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.frCrypt.Editable = False
        Me.frCrypt.FitToGrid = False
        Me.frCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frCrypt.FixLanguage = False
        Me.frCrypt.Glass = False
        Me.frCrypt.Location = New System.Drawing.Point(6, 6)
        Me.frCrypt.Mark = False
        Me.frCrypt.Name = "frCrypt"
        Me.frCrypt.ReducedEditable = False
        Me.frCrypt.Root = False
        Me.frCrypt.Size = New System.Drawing.Size(612, 157)
        Me.frCrypt.TabIndex = 0
        Me.frCrypt.TabStop = False
        Me.frCrypt.Text = "Kennwort Datenverschlüsselung setzen/ändern"
        Me.frCrypt.TextOnlyEditable = False
        Me.frCrypt.TranslateDeleteQuestion = ""
        '
        'pbCrypt2
        '
        Me.pbCrypt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCrypt2.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbCrypt2.Code = Nothing
        Me.pbCrypt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCrypt2.Editable = False
        Me.pbCrypt2.File = Nothing
        Me.pbCrypt2.FileFilter = Nothing
        Me.pbCrypt2.FitToGrid = False
        Me.pbCrypt2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCrypt2.FixLanguage = False
        Me.pbCrypt2.HelpKeyword = Nothing
        Me.pbCrypt2.HelpNamespace = Nothing
        Me.pbCrypt2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCrypt2.HelpString = Nothing
        Me.pbCrypt2.Image = CType(resources.GetObject("pbCrypt2.Image"), System.Drawing.Image)
        Me.pbCrypt2.Location = New System.Drawing.Point(576, 98)
        Me.pbCrypt2.Mark = False
        Me.pbCrypt2.Name = "pbCrypt2"
        Me.pbCrypt2.Picture = Controls1.PushButton.ePicture.find
        Me.pbCrypt2.ReducedEditable = False
        Me.pbCrypt2.Report = Nothing
        Me.pbCrypt2.ShowHelp = False
        Me.pbCrypt2.Size = New System.Drawing.Size(24, 24)
        Me.pbCrypt2.TabIndex = 10
        Me.pbCrypt2.TextOnlyEditable = False
        Me.pbCrypt2.ToolTipText = ""
        Me.pbCrypt2.TransparentColor = "#D4D0C8"
        Me.pbCrypt2.UserdefindPicture = Nothing
        Me.pbCrypt2.UseVisualStyleBackColor = False
        Me.pbCrypt2.Valence = 0
        '
        'pbCrypt1
        '
        Me.pbCrypt1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCrypt1.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbCrypt1.Code = Nothing
        Me.pbCrypt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCrypt1.Editable = False
        Me.pbCrypt1.File = Nothing
        Me.pbCrypt1.FileFilter = Nothing
        Me.pbCrypt1.FitToGrid = False
        Me.pbCrypt1.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCrypt1.FixLanguage = False
        Me.pbCrypt1.HelpKeyword = Nothing
        Me.pbCrypt1.HelpNamespace = Nothing
        Me.pbCrypt1.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCrypt1.HelpString = Nothing
        Me.pbCrypt1.Image = CType(resources.GetObject("pbCrypt1.Image"), System.Drawing.Image)
        Me.pbCrypt1.Location = New System.Drawing.Point(576, 69)
        Me.pbCrypt1.Mark = False
        Me.pbCrypt1.Name = "pbCrypt1"
        Me.pbCrypt1.Picture = Controls1.PushButton.ePicture.find
        Me.pbCrypt1.ReducedEditable = False
        Me.pbCrypt1.Report = Nothing
        Me.pbCrypt1.ShowHelp = False
        Me.pbCrypt1.Size = New System.Drawing.Size(24, 24)
        Me.pbCrypt1.TabIndex = 7
        Me.pbCrypt1.TextOnlyEditable = False
        Me.pbCrypt1.ToolTipText = ""
        Me.pbCrypt1.TransparentColor = "#D4D0C8"
        Me.pbCrypt1.UserdefindPicture = Nothing
        Me.pbCrypt1.UseVisualStyleBackColor = False
        Me.pbCrypt1.Valence = 0
        '
        'pbCryptOld
        '
        Me.pbCryptOld.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCryptOld.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbCryptOld.Code = Nothing
        Me.pbCryptOld.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCryptOld.Editable = False
        Me.pbCryptOld.File = Nothing
        Me.pbCryptOld.FileFilter = Nothing
        Me.pbCryptOld.FitToGrid = False
        Me.pbCryptOld.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCryptOld.FixLanguage = False
        Me.pbCryptOld.HelpKeyword = Nothing
        Me.pbCryptOld.HelpNamespace = Nothing
        Me.pbCryptOld.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCryptOld.HelpString = Nothing
        Me.pbCryptOld.Image = CType(resources.GetObject("pbCryptOld.Image"), System.Drawing.Image)
        Me.pbCryptOld.Location = New System.Drawing.Point(576, 43)
        Me.pbCryptOld.Mark = False
        Me.pbCryptOld.Name = "pbCryptOld"
        Me.pbCryptOld.Picture = Controls1.PushButton.ePicture.find
        Me.pbCryptOld.ReducedEditable = False
        Me.pbCryptOld.Report = Nothing
        Me.pbCryptOld.ShowHelp = False
        Me.pbCryptOld.Size = New System.Drawing.Size(24, 24)
        Me.pbCryptOld.TabIndex = 4
        Me.pbCryptOld.TextOnlyEditable = False
        Me.pbCryptOld.ToolTipText = ""
        Me.pbCryptOld.TransparentColor = "#D4D0C8"
        Me.pbCryptOld.UserdefindPicture = Nothing
        Me.pbCryptOld.UseVisualStyleBackColor = False
        Me.pbCryptOld.Valence = 0
        '
        'lbCrypt4
        '
        Me.lbCrypt4.AutoSize = True
        Me.lbCrypt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCrypt4.Editable = False
        Me.lbCrypt4.FitToGrid = False
        Me.lbCrypt4.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCrypt4.FixLanguage = False
        Me.lbCrypt4.Glass = False
        Me.lbCrypt4.Heading = False
        Me.lbCrypt4.HelpKeyword = Nothing
        Me.lbCrypt4.HelpNamespace = Nothing
        Me.lbCrypt4.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCrypt4.HelpString = Nothing
        Me.lbCrypt4.Location = New System.Drawing.Point(6, 103)
        Me.lbCrypt4.Mark = False
        Me.lbCrypt4.Name = "lbCrypt4"
        Me.lbCrypt4.ReducedEditable = False
        Me.lbCrypt4.ShowHelp = False
        Me.lbCrypt4.Size = New System.Drawing.Size(112, 13)
        Me.lbCrypt4.TabIndex = 8
        Me.lbCrypt4.Text = "Kennwort wiederholen"
        Me.lbCrypt4.TextOnlyEditable = False
        '
        'dfCrypt2
        '
        Me.dfCrypt2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCrypt2.AutoTime = False
        Me.dfCrypt2.BackColor = System.Drawing.SystemColors.Window
        Me.dfCrypt2.Code = Nothing
        Me.dfCrypt2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCrypt2.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfCrypt2.Editable = False
        Me.dfCrypt2.ErrorProvider = True
        Me.dfCrypt2.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfCrypt2.FitToGrid = False
        Me.dfCrypt2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCrypt2.FixLanguage = False
        Me.dfCrypt2.Format = ""
        Me.dfCrypt2.HelpKeyword = Nothing
        Me.dfCrypt2.HelpNamespace = Nothing
        Me.dfCrypt2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCrypt2.HelpString = Nothing
        Me.dfCrypt2.Location = New System.Drawing.Point(145, 100)
        Me.dfCrypt2.Mark = False
        Me.dfCrypt2.Mask = ""
        Me.dfCrypt2.MaxValue = 0R
        Me.dfCrypt2.MinValue = 0R
        Me.dfCrypt2.Name = "dfCrypt2"
        Me.dfCrypt2.OldName = ""
        Me.dfCrypt2.PrimaryKey = False
        Me.dfCrypt2.PrimaryKeyIndex = 0
        Me.dfCrypt2.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCrypt2.ReadOnlyField = False
        Me.dfCrypt2.ReducedEditable = False
        Me.dfCrypt2.ShowHelp = False
        Me.dfCrypt2.Size = New System.Drawing.Size(428, 20)
        Me.dfCrypt2.SubMask = ""
        Me.dfCrypt2.TabIndex = 9
        Me.dfCrypt2.TextOnlyEditable = False
        Me.dfCrypt2.ToolTipText = ""
        Me.dfCrypt2.UseSystemPasswordChar = True
        Me.dfCrypt2.Valence = 0
        Me.dfCrypt2.Value = ""
        '
        'dfCryptOld
        '
        Me.dfCryptOld.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCryptOld.AutoTime = False
        Me.dfCryptOld.BackColor = System.Drawing.SystemColors.Window
        Me.dfCryptOld.Code = Nothing
        Me.dfCryptOld.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCryptOld.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfCryptOld.Editable = False
        Me.dfCryptOld.ErrorProvider = True
        Me.dfCryptOld.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfCryptOld.FitToGrid = False
        Me.dfCryptOld.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCryptOld.FixLanguage = False
        Me.dfCryptOld.Format = ""
        Me.dfCryptOld.HelpKeyword = Nothing
        Me.dfCryptOld.HelpNamespace = Nothing
        Me.dfCryptOld.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCryptOld.HelpString = Nothing
        Me.dfCryptOld.Location = New System.Drawing.Point(145, 45)
        Me.dfCryptOld.Mark = False
        Me.dfCryptOld.Mask = ""
        Me.dfCryptOld.MaxValue = 0R
        Me.dfCryptOld.MinValue = 0R
        Me.dfCryptOld.Name = "dfCryptOld"
        Me.dfCryptOld.OldName = ""
        Me.dfCryptOld.PrimaryKey = False
        Me.dfCryptOld.PrimaryKeyIndex = 0
        Me.dfCryptOld.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCryptOld.ReadOnlyField = False
        Me.dfCryptOld.ReducedEditable = False
        Me.dfCryptOld.ShowHelp = False
        Me.dfCryptOld.Size = New System.Drawing.Size(428, 20)
        Me.dfCryptOld.SubMask = ""
        Me.dfCryptOld.TabIndex = 3
        Me.dfCryptOld.TextOnlyEditable = False
        Me.dfCryptOld.ToolTipText = ""
        Me.dfCryptOld.UseSystemPasswordChar = True
        Me.dfCryptOld.Valence = 0
        Me.dfCryptOld.Value = ""
        '
        'clCrypt2
        '
        Me.clCrypt2.AutoSize = True
        Me.clCrypt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.clCrypt2.Editable = False
        Me.clCrypt2.FitToGrid = False
        Me.clCrypt2.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.clCrypt2.FixLanguage = False
        Me.clCrypt2.Glass = False
        Me.clCrypt2.Heading = False
        Me.clCrypt2.HelpKeyword = Nothing
        Me.clCrypt2.HelpNamespace = Nothing
        Me.clCrypt2.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.clCrypt2.HelpString = Nothing
        Me.clCrypt2.Location = New System.Drawing.Point(6, 48)
        Me.clCrypt2.Mark = False
        Me.clCrypt2.Name = "clCrypt2"
        Me.clCrypt2.ReducedEditable = False
        Me.clCrypt2.ShowHelp = False
        Me.clCrypt2.Size = New System.Drawing.Size(78, 13)
        Me.clCrypt2.TabIndex = 2
        Me.clCrypt2.Text = "Altes Kennwort"
        Me.clCrypt2.TextOnlyEditable = False
        '
        'dfCrypt
        '
        Me.dfCrypt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dfCrypt.AutoTime = False
        Me.dfCrypt.BackColor = System.Drawing.SystemColors.Window
        Me.dfCrypt.Code = Nothing
        Me.dfCrypt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.dfCrypt.DataFieldType = Controls1.DataField.eFieldType.TextField
        Me.dfCrypt.Editable = False
        Me.dfCrypt.ErrorProvider = True
        Me.dfCrypt.FieldType = Controls1.DataField.eFieldType2.Normal
        Me.dfCrypt.FitToGrid = False
        Me.dfCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.dfCrypt.FixLanguage = False
        Me.dfCrypt.Format = ""
        Me.dfCrypt.HelpKeyword = Nothing
        Me.dfCrypt.HelpNamespace = Nothing
        Me.dfCrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.dfCrypt.HelpString = Nothing
        Me.dfCrypt.Location = New System.Drawing.Point(145, 71)
        Me.dfCrypt.Mark = False
        Me.dfCrypt.Mask = ""
        Me.dfCrypt.MaxValue = 0R
        Me.dfCrypt.MinValue = 0R
        Me.dfCrypt.Name = "dfCrypt"
        Me.dfCrypt.OldName = ""
        Me.dfCrypt.PrimaryKey = False
        Me.dfCrypt.PrimaryKeyIndex = 0
        Me.dfCrypt.ReadOnlyColor = System.Drawing.Color.Empty
        Me.dfCrypt.ReadOnlyField = False
        Me.dfCrypt.ReducedEditable = False
        Me.dfCrypt.ShowHelp = False
        Me.dfCrypt.Size = New System.Drawing.Size(428, 20)
        Me.dfCrypt.SubMask = ""
        Me.dfCrypt.TabIndex = 6
        Me.dfCrypt.TextOnlyEditable = False
        Me.dfCrypt.ToolTipText = ""
        Me.dfCrypt.UseSystemPasswordChar = True
        Me.dfCrypt.Valence = 0
        Me.dfCrypt.Value = ""
        '
        'lbCrypt
        '
        Me.lbCrypt.AutoSize = True
        Me.lbCrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCrypt.Editable = False
        Me.lbCrypt.FitToGrid = False
        Me.lbCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCrypt.FixLanguage = False
        Me.lbCrypt.Glass = False
        Me.lbCrypt.Heading = False
        Me.lbCrypt.HelpKeyword = Nothing
        Me.lbCrypt.HelpNamespace = Nothing
        Me.lbCrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCrypt.HelpString = Nothing
        Me.lbCrypt.Location = New System.Drawing.Point(6, 25)
        Me.lbCrypt.Mark = False
        Me.lbCrypt.Name = "lbCrypt"
        Me.lbCrypt.ReducedEditable = False
        Me.lbCrypt.ShowHelp = False
        Me.lbCrypt.Size = New System.Drawing.Size(112, 13)
        Me.lbCrypt.TabIndex = 0
        Me.lbCrypt.Text = "Datenverschlüsselung"
        Me.lbCrypt.TextOnlyEditable = False
        '
        'cbCrypt
        '
        Me.cbCrypt.AutoCheck = False
        Me.cbCrypt.AutoSize = True
        Me.cbCrypt.Code = Nothing
        Me.cbCrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbCrypt.Editable = False
        Me.cbCrypt.FitToGrid = False
        Me.cbCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbCrypt.FixLanguage = False
        Me.cbCrypt.Glass = False
        Me.cbCrypt.HelpKeyword = Nothing
        Me.cbCrypt.HelpNamespace = Nothing
        Me.cbCrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbCrypt.HelpString = Nothing
        Me.cbCrypt.Location = New System.Drawing.Point(145, 25)
        Me.cbCrypt.Mark = False
        Me.cbCrypt.Name = "cbCrypt"
        Me.cbCrypt.OldName = ""
        Me.cbCrypt.ReducedEditable = False
        Me.cbCrypt.ShowHelp = False
        Me.cbCrypt.Size = New System.Drawing.Size(15, 14)
        Me.cbCrypt.TabIndex = 1
        Me.cbCrypt.TextOnlyEditable = True
        Me.cbCrypt.ToolTipText = ""
        Me.cbCrypt.UseVisualStyleBackColor = False
        '
        'pbCrypt
        '
        Me.pbCrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbCrypt.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbCrypt.Code = Nothing
        Me.pbCrypt.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbCrypt.Editable = False
        Me.pbCrypt.File = Nothing
        Me.pbCrypt.FileFilter = Nothing
        Me.pbCrypt.FitToGrid = False
        Me.pbCrypt.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbCrypt.FixLanguage = False
        Me.pbCrypt.HelpKeyword = Nothing
        Me.pbCrypt.HelpNamespace = Nothing
        Me.pbCrypt.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbCrypt.HelpString = Nothing
        Me.pbCrypt.Location = New System.Drawing.Point(430, 127)
        Me.pbCrypt.Mark = False
        Me.pbCrypt.Name = "pbCrypt"
        Me.pbCrypt.Picture = Controls1.PushButton.ePicture.noPicture
        Me.pbCrypt.ReducedEditable = False
        Me.pbCrypt.Report = Nothing
        Me.pbCrypt.ShowHelp = False
        Me.pbCrypt.Size = New System.Drawing.Size(170, 23)
        Me.pbCrypt.TabIndex = 11
        Me.pbCrypt.Text = "Änderung übernehmen"
        Me.pbCrypt.TextOnlyEditable = False
        Me.pbCrypt.ToolTipText = ""
        Me.pbCrypt.TransparentColor = "#D4D0C8"
        Me.pbCrypt.UserdefindPicture = Nothing
        Me.pbCrypt.UseVisualStyleBackColor = False
        Me.pbCrypt.Valence = 0
        '
        'lbCrypte3
        '
        Me.lbCrypte3.AutoSize = True
        Me.lbCrypte3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbCrypte3.Editable = False
        Me.lbCrypte3.FitToGrid = False
        Me.lbCrypte3.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbCrypte3.FixLanguage = False
        Me.lbCrypte3.Glass = False
        Me.lbCrypte3.Heading = False
        Me.lbCrypte3.HelpKeyword = Nothing
        Me.lbCrypte3.HelpNamespace = Nothing
        Me.lbCrypte3.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbCrypte3.HelpString = Nothing
        Me.lbCrypte3.Location = New System.Drawing.Point(6, 74)
        Me.lbCrypte3.Mark = False
        Me.lbCrypte3.Name = "lbCrypte3"
        Me.lbCrypte3.ReducedEditable = False
        Me.lbCrypte3.ShowHelp = False
        Me.lbCrypte3.Size = New System.Drawing.Size(86, 13)
        Me.lbCrypte3.TabIndex = 5
        Me.lbCrypte3.Text = "Neues Kennwort"
        Me.lbCrypte3.TextOnlyEditable = False
        '
        'pbDeleteIni
        '
        Me.pbDeleteIni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbDeleteIni.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbDeleteIni.Code = Nothing
        Me.pbDeleteIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbDeleteIni.Editable = False
        Me.pbDeleteIni.File = Nothing
        Me.pbDeleteIni.FileFilter = Nothing
        Me.pbDeleteIni.FitToGrid = False
        Me.pbDeleteIni.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbDeleteIni.FixLanguage = False
        Me.pbDeleteIni.HelpKeyword = Nothing
        Me.pbDeleteIni.HelpNamespace = Nothing
        Me.pbDeleteIni.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbDeleteIni.HelpString = Nothing
        Me.pbDeleteIni.Location = New System.Drawing.Point(3, 382)
        Me.pbDeleteIni.Mark = False
        Me.pbDeleteIni.Name = "pbDeleteIni"
        Me.pbDeleteIni.Picture = Controls1.PushButton.ePicture.noPicture
        Me.pbDeleteIni.ReducedEditable = False
        Me.pbDeleteIni.Report = Nothing
        Me.pbDeleteIni.ShowHelp = False
        Me.pbDeleteIni.Size = New System.Drawing.Size(201, 23)
        Me.pbDeleteIni.TabIndex = 1
        Me.pbDeleteIni.Text = "ReportViewer.ini Datei löschen"
        Me.pbDeleteIni.TextOnlyEditable = False
        Me.pbDeleteIni.ToolTipText = ""
        Me.pbDeleteIni.TransparentColor = "#D4D0C8"
        Me.pbDeleteIni.UserdefindPicture = Nothing
        Me.pbDeleteIni.UseVisualStyleBackColor = False
        Me.pbDeleteIni.Valence = 0
        '
        'pbSaveIni
        '
        Me.pbSaveIni.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbSaveIni.ButtonType = Controls1.PushButton.eButtonType.NoTextNoBitmap
        Me.pbSaveIni.Code = Nothing
        Me.pbSaveIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbSaveIni.Editable = False
        Me.pbSaveIni.File = Nothing
        Me.pbSaveIni.FileFilter = Nothing
        Me.pbSaveIni.FitToGrid = False
        Me.pbSaveIni.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.pbSaveIni.FixLanguage = False
        Me.pbSaveIni.HelpKeyword = Nothing
        Me.pbSaveIni.HelpNamespace = Nothing
        Me.pbSaveIni.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.pbSaveIni.HelpString = Nothing
        Me.pbSaveIni.Location = New System.Drawing.Point(430, 382)
        Me.pbSaveIni.Mark = False
        Me.pbSaveIni.Name = "pbSaveIni"
        Me.pbSaveIni.Picture = Controls1.PushButton.ePicture.noPicture
        Me.pbSaveIni.ReducedEditable = False
        Me.pbSaveIni.Report = Nothing
        Me.pbSaveIni.ShowHelp = False
        Me.pbSaveIni.Size = New System.Drawing.Size(201, 23)
        Me.pbSaveIni.TabIndex = 2
        Me.pbSaveIni.Text = "Einstellungen speichern"
        Me.pbSaveIni.TextOnlyEditable = False
        Me.pbSaveIni.ToolTipText = ""
        Me.pbSaveIni.TransparentColor = "#D4D0C8"
        Me.pbSaveIni.UserdefindPicture = Nothing
        Me.pbSaveIni.UseVisualStyleBackColor = False
        Me.pbSaveIni.Valence = 0
        '
        'ReportIni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(639, 413)
        Me.Controls.Add(Me.pbSaveIni)
        Me.Controls.Add(Me.pbDeleteIni)
        Me.Controls.Add(Me.tcMain)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(655, 431)
        Me.Name = "ReportIni"
        Me.Text = "Report Starteinstellungen (ReportViewer.ini)"
        Me.tcMain.ResumeLayout(False)
        Me.tcOptions.ResumeLayout(False)
        Me.tcOptions.PerformLayout()
        Me.tcDatabase.ResumeLayout(False)
        Me.tcDatabase.PerformLayout()
        Me.frDatabase.ResumeLayout(False)
        Me.frDatabase.PerformLayout()
        Me.frDataSource.ResumeLayout(False)
        Me.frDataSource.PerformLayout()
        Me.tcCrypt.ResumeLayout(False)
        Me.frHash.ResumeLayout(False)
        Me.frHash.PerformLayout()
        CType(Me.nudHashRounds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frCrypt.ResumeLayout(False)
        Me.frCrypt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
