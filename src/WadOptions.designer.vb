Partial Class WadOptions
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tpOptions = New System.Windows.Forms.TabPage
        Me.frOptions = New Controls1.Frame
        Me.cbExamdateAsTestdate = New Controls1.CheckBox
        Me.cbZip = New Controls1.CheckBox
        Me.cbManyCases = New Controls1.CheckBox
        Me.cbDoubleTesting = New Controls1.CheckBox
        Me.cbSubstance = New Controls1.CheckBox
        Me.cbStation = New Controls1.CheckBox
        Me.cbPasswordFromServer = New Controls1.CheckBox
        Me.frOptionsProtocol = New Controls1.Frame
        Me.cbNorvivexExtendedTestSeriesManagement = New Controls1.CheckBox
        Me.cbExtendedHight = New Controls1.CheckBox
        Me.cbExtendedRelevanceDescription = New Controls1.CheckBox
        Me.cbGlobalProtocolReadingTimes = New Controls1.CheckBox
        Me.cbReadingTimeMin = New Controls1.CheckBox
        Me.cbReadingTimeDays = New Controls1.CheckBox
        Me.cbReadingTimeStandard = New Controls1.CheckBox
        Me.cbSortPrinting = New Controls1.CheckBox
        Me.cbNoTyp1Printing = New Controls1.CheckBox
        Me.cbFullReactionOnly = New Controls1.CheckBox
        Me.cbExtendedPrinting = New Controls1.CheckBox
        Me.cbWastePaper = New Controls1.CheckBox
        Me.frOptionsSpecial = New Controls1.Frame
        Me.cbHfg = New Controls1.CheckBox
        Me.cbSort = New Controls1.CheckBox
        Me.lbErrorDate = New Controls1.Label
        Me.nudErrorDate = New Controls1.NumericUpDown
        Me.frOptionsExport = New Controls1.Frame
        Me.pbPrintFormatDelete = New Controls1.PushButton
        Me.pbEditorDelete = New Controls1.PushButton
        Me.pbTextFileDelete = New Controls1.PushButton
        Me.pbPrintFormatHelp = New Controls1.PushButton
        Me.cbPrintFormat = New Controls1.CheckBox
        Me.dfPrintFormat = New Controls1.DataField
        Me.pbEditor = New Controls1.PushButton
        Me.pbTextFile = New Controls1.PushButton
        Me.dfEditor = New Controls1.DataField
        Me.dfTextFile = New Controls1.DataField
        Me.rbTextFileOveride = New Controls1.RadioButton
        Me.rbTextFileAppend = New Controls1.RadioButton
        Me.lbTextFileMode = New Controls1.Label
        Me.lbEditor = New Controls1.Label
        Me.lbTextFile = New Controls1.Label
        Me.lbDisableYears = New Controls1.Label
        Me.nudDisableYears = New Controls1.NumericUpDown
        Me.tpDesign = New System.Windows.Forms.TabPage
        Me.cbMaximizeReaction = New Controls1.CheckBox
        Me.cbMaximizeAnamnese = New Controls1.CheckBox
        Me.cbClassicTabPage = New Controls1.CheckBox
        Me.cbMaximize = New Controls1.CheckBox
        Me.coStyle = New Controls1.ComboBox
        Me.lbStyle = New Controls1.Label
        Me.cbZoom = New Controls1.CheckBox
        Me.picAlternatingRowsColor = New System.Windows.Forms.PictureBox
        Me.pbAlternatingRowColor = New Controls1.PushButton
        Me.lbZoom = New Controls1.Label
        Me.nudZoom = New Controls1.NumericUpDown
        Me.tpPrintHeader = New System.Windows.Forms.TabPage
        Me.frPrintPages = New Controls1.Frame
        Me.cbPrintPreview = New Controls1.CheckBox
        Me.cbPrintSimplePageNumber = New Controls1.CheckBox
        Me.frPrintFooter = New Controls1.Frame
        Me.cbPrintFooterBold = New Controls1.CheckBox
        Me.rbPrintFooterR = New Controls1.RadioButton
        Me.rbPrintFooterM = New Controls1.RadioButton
        Me.rbPrintFooterL = New Controls1.RadioButton
        Me.dfPrintFooter1 = New Controls1.DataField
        Me.dfPrintFooter2 = New Controls1.DataField
        Me.lbPrintFooter1 = New Controls1.Label
        Me.lbPrintFooter2 = New Controls1.Label
        Me.frPrintHeader = New Controls1.Frame
        Me.cbPrintHeaderBold = New Controls1.CheckBox
        Me.rbPrintHeaderR = New Controls1.RadioButton
        Me.rbPrintHeaderM = New Controls1.RadioButton
        Me.rbPrintHeaderL = New Controls1.RadioButton
        Me.dfPrintHeader1 = New Controls1.DataField
        Me.dfPrintHeader2 = New Controls1.DataField
        Me.dfPrintHeader3 = New Controls1.DataField
        Me.lbPrintHeader1 = New Controls1.Label
        Me.lbPrintHeader3 = New Controls1.Label
        Me.lbPrintHeader2 = New Controls1.Label
        Me.frPrintLogo = New Controls1.Frame
        Me.picPrintLogo = New Controls1.ImageBox
        Me.pbPrintLogoDelete = New Controls1.PushButton
        Me.lbPrintLogo = New Controls1.Label
        Me.rbPrintLogoR = New Controls1.RadioButton
        Me.rbPrintLogoM = New Controls1.RadioButton
        Me.rbPrintLogoL = New Controls1.RadioButton
        Me.cbPrintLogoBackground = New Controls1.CheckBox
        Me.dfPrintLogo = New Controls1.DataField
        Me.pbPrintLogo = New Controls1.PushButton
        Me.tpKeyboard = New System.Windows.Forms.TabPage
        Me.frFreeText = New Controls1.Frame
        Me.dfFreeText = New Controls1.RichTextBoxPrintCtrl
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuUndo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuRedo = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuInsert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem
        Me.frLetterTo = New Controls1.Frame
        Me.dfLetterTo = New Controls1.RichTextBoxPrintCtrl
        Me.frDefaultTime = New Controls1.Frame
        Me.pbDefaultTimeDau = New Controls1.PushButton
        Me.coDefaultTime1 = New Controls1.ComboBox
        Me.lbDefaultTime4 = New Controls1.Label
        Me.lbDefaultTime3 = New Controls1.Label
        Me.coDefaultTime2 = New Controls1.ComboBox
        Me.lbDefaultTime2 = New Controls1.Label
        Me.coDefaultTime3 = New Controls1.ComboBox
        Me.lbDefaultTime1 = New Controls1.Label
        Me.coDefaultTime4 = New Controls1.ComboBox
        Me.frAnamnese = New Controls1.Frame
        Me.cbRelevanceTree = New Controls1.CheckBox
        Me.cbEccsa = New Controls1.CheckBox
        Me.cbAnamnese2 = New Controls1.CheckBox
        Me.frKeyboard = New Controls1.Frame
        Me.cbTab = New Controls1.CheckBox
        Me.cbHome = New Controls1.CheckBox
        Me.cbEnd = New Controls1.CheckBox
        Me.lbTab = New Controls1.Label
        Me.lbHome = New Controls1.Label
        Me.lbEnd = New Controls1.Label
        Me.tpDataTransmission = New System.Windows.Forms.TabPage
        Me.frProxy = New Controls1.Frame
        Me.dfProxy = New Controls1.DataField
        Me.udProxyPort = New System.Windows.Forms.NumericUpDown
        Me.lbProxyPort = New Controls1.Label
        Me.lbProxy = New Controls1.Label
        Me.frIntranetUpdate = New Controls1.Frame
        Me.pbIntranetUpdateDelete = New Controls1.PushButton
        Me.pbIntranetUpdate = New Controls1.PushButton
        Me.lbIntranetUpdate = New Controls1.Label
        Me.dfIntranetUpdate = New Controls1.DataField
        Me.frTransfer = New Controls1.Frame
        Me.cbDataExportVersion2 = New Controls1.CheckBox
        Me.lbTransferNext = New Controls1.Label
        Me.nudTransferNext = New Controls1.NumericUpDown
        Me.coSubject = New Controls1.ComboBox
        Me.pbTransferDelete = New Controls1.PushButton
        Me.lbTransfer = New Controls1.Label
        Me.pbTransfer = New Controls1.PushButton
        Me.dfTransfer = New Controls1.DataField
        Me.lbSubject = New Controls1.Label
        Me.rbOther = New Controls1.RadioButton
        Me.rbSmtp = New Controls1.RadioButton
        Me.frSmtp = New Controls1.Frame
        Me.pbSMTPSearchDirectoryDelete = New Controls1.PushButton
        Me.pbSMTPSearchDirectory = New Controls1.PushButton
        Me.dfSMTPFolder = New Controls1.DataField
        Me.cbSMTPSendToFolder = New Controls1.CheckBox
        Me.pbSMTPInfo = New Controls1.PushButton
        Me.cbSMTPSsl = New Controls1.CheckBox
        Me.rbSMTPNoSecurity = New Controls1.RadioButton
        Me.dfSMTPUser = New Controls1.DataField
        Me.lbSMTPUser = New Controls1.Label
        Me.lbSMTPMailAdress = New Controls1.Label
        Me.lbSMTPTimeout = New Controls1.Label
        Me.dfSMTPMailAdress = New Controls1.DataField
        Me.udSMTPTimeout = New System.Windows.Forms.NumericUpDown
        Me.lbSMTPPort = New Controls1.Label
        Me.udSMTPPort = New System.Windows.Forms.NumericUpDown
        Me.cbSMTPSelfCopy = New Controls1.CheckBox
        Me.rbSMTPWithLogin = New Controls1.RadioButton
        Me.dfSMTPLogin = New Controls1.DataField
        Me.lbSMTPLogin = New Controls1.Label
        Me.dfSMTPServer = New Controls1.DataField
        Me.lbSMTPServer = New Controls1.Label
        Me.tpUser = New System.Windows.Forms.TabPage
        Me.frUser = New Controls1.Frame
        Me.cbTestblock2 = New Controls1.CheckBox
        Me.cbAdditionalQuestions = New Controls1.CheckBox
        Me.cbViewBasic = New Controls1.CheckBox
        Me.cbQM = New Controls1.CheckBox
        Me.cbTransfer = New Controls1.CheckBox
        Me.cbDeleteCase = New Controls1.CheckBox
        Me.tpKis = New System.Windows.Forms.TabPage
        Me.frmCsv = New Controls1.Frame
        Me.coDelimiter = New Controls1.ComboBox
        Me.lbCsvExtension = New Controls1.Label
        Me.lbDelimiter = New Controls1.Label
        Me.rbCsvExtensionCsv = New Controls1.RadioButton
        Me.rbCsvExtensionTxt = New Controls1.RadioButton
        Me.frKisImport = New Controls1.Frame
        Me.cbKisImportTesting = New Controls1.ToggleSwitch
        Me.pbKisImportHelp = New Controls1.PushButton
        Me.pbKisImport = New Controls1.PushButton
        Me.pbKisImportOptions = New Controls1.PushButton
        Me.cbKisImportCase = New Controls1.ToggleSwitch
        Me.cbKisImportPatient = New Controls1.ToggleSwitch
        Me.frKisExport = New Controls1.Frame
        Me.pbKisBaseInfo = New Controls1.PushButton
        Me.pbKisExportHelp = New Controls1.PushButton
        Me.cbKisExportProtocol = New Controls1.ToggleSwitch
        Me.cbKisExportFindings = New Controls1.ToggleSwitch
        Me.cbKisExportBaseTables = New Controls1.ToggleSwitch
        Me.cbKisExportCase = New Controls1.ToggleSwitch
        Me.cbKisExportPatient = New Controls1.ToggleSwitch
        Me.pbKisBaseExport = New Controls1.PushButton
        Me.pbKisExportOptions = New Controls1.PushButton
        Me.frKisOutput = New Controls1.Frame
        Me.pbKisOutputDelete4 = New Controls1.PushButton
        Me.lbKisOutput4 = New Controls1.Label
        Me.pbKisOutput4 = New Controls1.PushButton
        Me.dfKisOutputFolder4 = New Controls1.DataField
        Me.pbKisOutputDelete3 = New Controls1.PushButton
        Me.lbKisOutput3 = New Controls1.Label
        Me.pbKisOutput3 = New Controls1.PushButton
        Me.dfKisOutputFolder3 = New Controls1.DataField
        Me.pbKisOutputDelete2 = New Controls1.PushButton
        Me.lbKisOutput2 = New Controls1.Label
        Me.pbKisOutput2 = New Controls1.PushButton
        Me.dfKisOutputFolder2 = New Controls1.DataField
        Me.rbKisSystemPdfXml = New Controls1.RadioButton
        Me.rbKisSystemHtml = New Controls1.RadioButton
        Me.pbKisOutputFormatDelete = New Controls1.PushButton
        Me.rbKisSystemNone = New Controls1.RadioButton
        Me.pbKisOutputFormatHelp = New Controls1.PushButton
        Me.rbKisSystemCsv = New Controls1.RadioButton
        Me.lbKisOutputFormat = New Controls1.Label
        Me.rbKisSystemText = New Controls1.RadioButton
        Me.dfKisOutputFormat = New Controls1.DataField
        Me.rbKisSystemXml = New Controls1.RadioButton
        Me.pbKisOutputDelete = New Controls1.PushButton
        Me.rbKisSystemPdf = New Controls1.RadioButton
        Me.lbKisOutput = New Controls1.Label
        Me.pbKisOutput = New Controls1.PushButton
        Me.dfKisOutputFolder = New Controls1.DataField
        Me.pbCancel = New Controls1.PushButton
        Me.pbSave = New Controls1.PushButton
        Me.codAlternatingRowsColor = New System.Windows.Forms.ColorDialog
        Me.ofdLoad = New System.Windows.Forms.OpenFileDialog
        Me.fbdDirectory = New System.Windows.Forms.FolderBrowserDialog
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog
        Me.bgwSMTPInfo = New System.ComponentModel.BackgroundWorker
        Me.hpHelp = New System.Windows.Forms.HelpProvider
        Me.coKisOutputFolder = New Controls1.ComboBox
        Me.coKisOutputFolder2 = New Controls1.ComboBox
        Me.coKisOutputFolder3 = New Controls1.ComboBox
        Me.coKisOutputFolder4 = New Controls1.ComboBox
        Me.tcMain.SuspendLayout()
        Me.tpOptions.SuspendLayout()
        Me.frOptions.SuspendLayout()
        Me.frOptionsProtocol.SuspendLayout()
        Me.frOptionsSpecial.SuspendLayout()
        CType(Me.nudErrorDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frOptionsExport.SuspendLayout()
        CType(Me.nudDisableYears, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpDesign.SuspendLayout()
        CType(Me.picAlternatingRowsColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpPrintHeader.SuspendLayout()
        Me.frPrintPages.SuspendLayout()
        Me.frPrintFooter.SuspendLayout()
        Me.frPrintHeader.SuspendLayout()
        Me.frPrintLogo.SuspendLayout()
        Me.tpKeyboard.SuspendLayout()
        Me.frFreeText.SuspendLayout()
        Me.mnuContext.SuspendLayout()
        Me.frLetterTo.SuspendLayout()
        Me.frDefaultTime.SuspendLayout()
        Me.frAnamnese.SuspendLayout()
        Me.frKeyboard.SuspendLayout()
        Me.tpDataTransmission.SuspendLayout()
        Me.frProxy.SuspendLayout()
        CType(Me.udProxyPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frIntranetUpdate.SuspendLayout()
        Me.frTransfer.SuspendLayout()
        CType(Me.nudTransferNext, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frSmtp.SuspendLayout()
        CType(Me.udSMTPTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udSMTPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpUser.SuspendLayout()
        Me.frUser.SuspendLayout()
        Me.tpKis.SuspendLayout()
        Me.frmCsv.SuspendLayout()
        Me.frKisImport.SuspendLayout()
        Me.frKisExport.SuspendLayout()
        Me.frKisOutput.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcMain.Controls.Add(Me.tpOptions)
        Me.tcMain.Controls.Add(Me.tpDesign)
        Me.tcMain.Controls.Add(Me.tpPrintHeader)
        Me.tcMain.Controls.Add(Me.tpKeyboard)
        Me.tcMain.Controls.Add(Me.tpDataTransmission)
        Me.tcMain.Controls.Add(Me.tpUser)
        Me.tcMain.Controls.Add(Me.tpKis)
        Me.tcMain.Location = New System.Drawing.Point(7, 3)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(773, 547)
        Me.tcMain.TabIndex = 0
        '
        'tpOptions
        '
        Me.tpOptions.Controls.Add(Me.frOptions)
        Me.tpOptions.Controls.Add(Me.frOptionsProtocol)
        Me.tpOptions.Controls.Add(Me.frOptionsSpecial)
        Me.tpOptions.Controls.Add(Me.lbErrorDate)
        Me.tpOptions.Controls.Add(Me.nudErrorDate)
        Me.tpOptions.Controls.Add(Me.frOptionsExport)
        Me.tpOptions.Controls.Add(Me.lbDisableYears)
        Me.tpOptions.Controls.Add(Me.nudDisableYears)
        Me.tpOptions.Location = New System.Drawing.Point(4, 22)
        Me.tpOptions.Name = "tpOptions"
        Me.tpOptions.Size = New System.Drawing.Size(765, 521)
        Me.tpOptions.TabIndex = 3
        Me.tpOptions.Text = "Programmeinstellungen"
        Me.tpOptions.UseVisualStyleBackColor = True
        '
        'frOptions
        '
        Me.frOptions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frOptions.Controls.Add(Me.cbExamdateAsTestdate)
        Me.frOptions.Controls.Add(Me.cbZip)
        Me.frOptions.Controls.Add(Me.cbManyCases)
        Me.frOptions.Controls.Add(Me.cbDoubleTesting)
        Me.frOptions.Controls.Add(Me.cbSubstance)
        Me.frOptions.Controls.Add(Me.cbStation)
        Me.frOptions.Controls.Add(Me.cbPasswordFromServer)
        Me.frOptions.Cursor = System.Windows.Forms.Cursors.Default
        Me.frOptions.Editable = False
        Me.frOptions.FitToGrid = False
        Me.frOptions.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frOptions.FixLanguage = False
        Me.frOptions.Glass = False
        Me.frOptions.Location = New System.Drawing.Point(14, 3)
        Me.frOptions.Mark = False
        Me.frOptions.Name = "frOptions"
        Me.frOptions.ReducedEditable = False
        Me.frOptions.Root = False
        Me.frOptions.Size = New System.Drawing.Size(740, 89)
        Me.frOptions.TabIndex = 0
        Me.frOptions.TabStop = False
        Me.frOptions.Text = "Allgemein"
        Me.frOptions.TextOnlyEditable = False
        Me.frOptions.TranslateDeleteQuestion = ""
        '
        'cbExamdateAsTestdate
        '
        Me.cbExamdateAsTestdate.AutoSize = True
        Me.cbExamdateAsTestdate.Code = Nothing
        Me.cbExamdateAsTestdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExamdateAsTestdate.Editable = False
        Me.cbExamdateAsTestdate.FitToGrid = False
        Me.cbExamdateAsTestdate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExamdateAsTestdate.FixLanguage = False
        Me.cbExamdateAsTestdate.Glass = False
        Me.cbExamdateAsTestdate.HelpKeyword = Nothing
        Me.cbExamdateAsTestdate.HelpNamespace = Nothing
        Me.cbExamdateAsTestdate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExamdateAsTestdate.HelpString = Nothing
        Me.cbExamdateAsTestdate.Location = New System.Drawing.Point(448, 66)
        Me.cbExamdateAsTestdate.Mark = False
        Me.cbExamdateAsTestdate.Name = "cbExamdateAsTestdate"
        Me.cbExamdateAsTestdate.OldName = ""
        Me.cbExamdateAsTestdate.ReducedEditable = False
        Me.cbExamdateAsTestdate.ShowHelp = False
        Me.cbExamdateAsTestdate.Size = New System.Drawing.Size(257, 17)
        Me.cbExamdateAsTestdate.TabIndex = 6
        Me.cbExamdateAsTestdate.Text = "Untersuchungsdatum als Testdatum vorschlagen"
        Me.cbExamdateAsTestdate.TextOnlyEditable = False
        Me.cbExamdateAsTestdate.ToolTipText = ""
        Me.cbExamdateAsTestdate.UseVisualStyleBackColor = True
        '
        'cbZip
        '
        Me.cbZip.AutoSize = True
        Me.cbZip.Code = Nothing
        Me.cbZip.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbZip.Editable = False
        Me.cbZip.FitToGrid = False
        Me.cbZip.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbZip.FixLanguage = False
        Me.cbZip.Glass = False
        Me.cbZip.HelpKeyword = Nothing
        Me.cbZip.HelpNamespace = Nothing
        Me.cbZip.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbZip.HelpString = Nothing
        Me.cbZip.Location = New System.Drawing.Point(448, 20)
        Me.cbZip.Mark = False
        Me.cbZip.Name = "cbZip"
        Me.cbZip.OldName = ""
        Me.cbZip.ReducedEditable = False
        Me.cbZip.ShowHelp = False
        Me.cbZip.Size = New System.Drawing.Size(253, 17)
        Me.cbZip.TabIndex = 3
        Me.cbZip.Text = "7-Zip für Backups verwenden (Dateiendung .7z)"
        Me.cbZip.TextOnlyEditable = False
        Me.cbZip.ToolTipText = ""
        Me.cbZip.UseVisualStyleBackColor = True
        '
        'cbManyCases
        '
        Me.cbManyCases.AutoSize = True
        Me.cbManyCases.Code = Nothing
        Me.cbManyCases.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbManyCases.Editable = False
        Me.cbManyCases.FitToGrid = False
        Me.cbManyCases.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbManyCases.FixLanguage = False
        Me.cbManyCases.Glass = False
        Me.cbManyCases.HelpKeyword = Nothing
        Me.cbManyCases.HelpNamespace = Nothing
        Me.cbManyCases.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbManyCases.HelpString = Nothing
        Me.cbManyCases.Location = New System.Drawing.Point(13, 66)
        Me.cbManyCases.Mark = False
        Me.cbManyCases.Name = "cbManyCases"
        Me.cbManyCases.OldName = ""
        Me.cbManyCases.ReducedEditable = False
        Me.cbManyCases.ShowHelp = False
        Me.cbManyCases.Size = New System.Drawing.Size(421, 17)
        Me.cbManyCases.TabIndex = 2
        Me.cbManyCases.Text = "Fallübersicht bei Auswahl eines Patienten mit mehreren Untersuchungen einblenden"
        Me.cbManyCases.TextOnlyEditable = False
        Me.cbManyCases.ToolTipText = ""
        Me.cbManyCases.UseVisualStyleBackColor = True
        '
        'cbDoubleTesting
        '
        Me.cbDoubleTesting.AutoSize = True
        Me.cbDoubleTesting.Code = Nothing
        Me.cbDoubleTesting.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbDoubleTesting.Editable = False
        Me.cbDoubleTesting.FitToGrid = False
        Me.cbDoubleTesting.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbDoubleTesting.FixLanguage = False
        Me.cbDoubleTesting.Glass = False
        Me.cbDoubleTesting.HelpKeyword = Nothing
        Me.cbDoubleTesting.HelpNamespace = Nothing
        Me.cbDoubleTesting.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbDoubleTesting.HelpString = Nothing
        Me.cbDoubleTesting.Location = New System.Drawing.Point(13, 43)
        Me.cbDoubleTesting.Mark = False
        Me.cbDoubleTesting.Name = "cbDoubleTesting"
        Me.cbDoubleTesting.OldName = ""
        Me.cbDoubleTesting.ReducedEditable = False
        Me.cbDoubleTesting.ShowHelp = False
        Me.cbDoubleTesting.Size = New System.Drawing.Size(288, 17)
        Me.cbDoubleTesting.TabIndex = 1
        Me.cbDoubleTesting.Text = "Liste der Testsubstanzen bei Doppeltestung einblenden"
        Me.cbDoubleTesting.TextOnlyEditable = False
        Me.cbDoubleTesting.ToolTipText = ""
        Me.cbDoubleTesting.UseVisualStyleBackColor = True
        '
        'cbSubstance
        '
        Me.cbSubstance.AutoSize = True
        Me.cbSubstance.Code = Nothing
        Me.cbSubstance.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSubstance.Editable = False
        Me.cbSubstance.FitToGrid = False
        Me.cbSubstance.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbSubstance.FixLanguage = False
        Me.cbSubstance.Glass = False
        Me.cbSubstance.HelpKeyword = Nothing
        Me.cbSubstance.HelpNamespace = Nothing
        Me.cbSubstance.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbSubstance.HelpString = Nothing
        Me.cbSubstance.Location = New System.Drawing.Point(448, 43)
        Me.cbSubstance.Mark = False
        Me.cbSubstance.Name = "cbSubstance"
        Me.cbSubstance.OldName = ""
        Me.cbSubstance.ReducedEditable = False
        Me.cbSubstance.ShowHelp = False
        Me.cbSubstance.Size = New System.Drawing.Size(182, 17)
        Me.cbSubstance.TabIndex = 4
        Me.cbSubstance.Text = "Aktiviere <Liste Testsubstanzen>"
        Me.cbSubstance.TextOnlyEditable = False
        Me.cbSubstance.ToolTipText = ""
        Me.cbSubstance.UseVisualStyleBackColor = True
        '
        'cbStation
        '
        Me.cbStation.AutoSize = True
        Me.cbStation.Code = Nothing
        Me.cbStation.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbStation.Editable = False
        Me.cbStation.FitToGrid = False
        Me.cbStation.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbStation.FixLanguage = False
        Me.cbStation.Glass = False
        Me.cbStation.HelpKeyword = Nothing
        Me.cbStation.HelpNamespace = Nothing
        Me.cbStation.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbStation.HelpString = Nothing
        Me.cbStation.Location = New System.Drawing.Point(13, 20)
        Me.cbStation.Mark = False
        Me.cbStation.Name = "cbStation"
        Me.cbStation.OldName = ""
        Me.cbStation.ReducedEditable = False
        Me.cbStation.ShowHelp = False
        Me.cbStation.Size = New System.Drawing.Size(281, 17)
        Me.cbStation.TabIndex = 0
        Me.cbStation.Text = "Prüfen, ob Station/Behandlungsart eingegeben wurde"
        Me.cbStation.TextOnlyEditable = False
        Me.cbStation.ToolTipText = ""
        Me.cbStation.UseVisualStyleBackColor = True
        '
        'cbPasswordFromServer
        '
        Me.cbPasswordFromServer.AutoSize = True
        Me.cbPasswordFromServer.Code = Nothing
        Me.cbPasswordFromServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbPasswordFromServer.Editable = False
        Me.cbPasswordFromServer.FitToGrid = False
        Me.cbPasswordFromServer.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbPasswordFromServer.FixLanguage = False
        Me.cbPasswordFromServer.Glass = False
        Me.cbPasswordFromServer.HelpKeyword = Nothing
        Me.cbPasswordFromServer.HelpNamespace = Nothing
        Me.cbPasswordFromServer.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbPasswordFromServer.HelpString = Nothing
        Me.cbPasswordFromServer.Location = New System.Drawing.Point(636, 43)
        Me.cbPasswordFromServer.Mark = False
        Me.cbPasswordFromServer.Name = "cbPasswordFromServer"
        Me.cbPasswordFromServer.OldName = ""
        Me.cbPasswordFromServer.ReducedEditable = False
        Me.cbPasswordFromServer.ShowHelp = False
        Me.cbPasswordFromServer.Size = New System.Drawing.Size(128, 17)
        Me.cbPasswordFromServer.TabIndex = 5
        Me.cbPasswordFromServer.Text = "Kennwort vom Server"
        Me.cbPasswordFromServer.TextOnlyEditable = False
        Me.cbPasswordFromServer.ToolTipText = ""
        Me.cbPasswordFromServer.UseVisualStyleBackColor = True
        Me.cbPasswordFromServer.Visible = False
        '
        'frOptionsProtocol
        '
        Me.frOptionsProtocol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frOptionsProtocol.Controls.Add(Me.cbNorvivexExtendedTestSeriesManagement)
        Me.frOptionsProtocol.Controls.Add(Me.cbExtendedHight)
        Me.frOptionsProtocol.Controls.Add(Me.cbExtendedRelevanceDescription)
        Me.frOptionsProtocol.Controls.Add(Me.cbGlobalProtocolReadingTimes)
        Me.frOptionsProtocol.Controls.Add(Me.cbReadingTimeMin)
        Me.frOptionsProtocol.Controls.Add(Me.cbReadingTimeDays)
        Me.frOptionsProtocol.Controls.Add(Me.cbReadingTimeStandard)
        Me.frOptionsProtocol.Controls.Add(Me.cbSortPrinting)
        Me.frOptionsProtocol.Controls.Add(Me.cbNoTyp1Printing)
        Me.frOptionsProtocol.Controls.Add(Me.cbFullReactionOnly)
        Me.frOptionsProtocol.Controls.Add(Me.cbExtendedPrinting)
        Me.frOptionsProtocol.Controls.Add(Me.cbWastePaper)
        Me.frOptionsProtocol.Cursor = System.Windows.Forms.Cursors.Default
        Me.frOptionsProtocol.Editable = False
        Me.frOptionsProtocol.FitToGrid = False
        Me.frOptionsProtocol.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frOptionsProtocol.FixLanguage = False
        Me.frOptionsProtocol.Glass = False
        Me.frOptionsProtocol.Location = New System.Drawing.Point(14, 98)
        Me.frOptionsProtocol.Mark = False
        Me.frOptionsProtocol.Name = "frOptionsProtocol"
        Me.frOptionsProtocol.ReducedEditable = False
        Me.frOptionsProtocol.Root = False
        Me.frOptionsProtocol.Size = New System.Drawing.Size(740, 162)
        Me.frOptionsProtocol.TabIndex = 1
        Me.frOptionsProtocol.TabStop = False
        Me.frOptionsProtocol.Text = "Protokolle und Ablesezeiten"
        Me.frOptionsProtocol.TextOnlyEditable = False
        Me.frOptionsProtocol.TranslateDeleteQuestion = ""
        '
        'cbNorvivexExtendedTestSeriesManagement
        '
        Me.cbNorvivexExtendedTestSeriesManagement.AutoSize = True
        Me.cbNorvivexExtendedTestSeriesManagement.Code = Nothing
        Me.cbNorvivexExtendedTestSeriesManagement.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNorvivexExtendedTestSeriesManagement.Editable = False
        Me.cbNorvivexExtendedTestSeriesManagement.FitToGrid = False
        Me.cbNorvivexExtendedTestSeriesManagement.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbNorvivexExtendedTestSeriesManagement.FixLanguage = False
        Me.cbNorvivexExtendedTestSeriesManagement.Glass = False
        Me.cbNorvivexExtendedTestSeriesManagement.HelpKeyword = Nothing
        Me.cbNorvivexExtendedTestSeriesManagement.HelpNamespace = Nothing
        Me.cbNorvivexExtendedTestSeriesManagement.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNorvivexExtendedTestSeriesManagement.HelpString = Nothing
        Me.cbNorvivexExtendedTestSeriesManagement.Location = New System.Drawing.Point(481, 135)
        Me.cbNorvivexExtendedTestSeriesManagement.Mark = False
        Me.cbNorvivexExtendedTestSeriesManagement.Name = "cbNorvivexExtendedTestSeriesManagement"
        Me.cbNorvivexExtendedTestSeriesManagement.OldName = ""
        Me.cbNorvivexExtendedTestSeriesManagement.ReducedEditable = False
        Me.cbNorvivexExtendedTestSeriesManagement.ShowHelp = False
        Me.cbNorvivexExtendedTestSeriesManagement.Size = New System.Drawing.Size(222, 17)
        Me.cbNorvivexExtendedTestSeriesManagement.TabIndex = 11
        Me.cbNorvivexExtendedTestSeriesManagement.Text = "Datumserweiterung Testreihenverwaltung"
        Me.cbNorvivexExtendedTestSeriesManagement.TextOnlyEditable = False
        Me.cbNorvivexExtendedTestSeriesManagement.ToolTipText = ""
        Me.cbNorvivexExtendedTestSeriesManagement.UseVisualStyleBackColor = True
        Me.cbNorvivexExtendedTestSeriesManagement.Visible = False
        '
        'cbExtendedHight
        '
        Me.cbExtendedHight.AutoSize = True
        Me.cbExtendedHight.Code = Nothing
        Me.cbExtendedHight.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExtendedHight.Editable = False
        Me.cbExtendedHight.FitToGrid = False
        Me.cbExtendedHight.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExtendedHight.FixLanguage = False
        Me.cbExtendedHight.Glass = False
        Me.cbExtendedHight.HelpKeyword = Nothing
        Me.cbExtendedHight.HelpNamespace = Nothing
        Me.cbExtendedHight.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExtendedHight.HelpString = Nothing
        Me.cbExtendedHight.Location = New System.Drawing.Point(448, 112)
        Me.cbExtendedHight.Mark = False
        Me.cbExtendedHight.Name = "cbExtendedHight"
        Me.cbExtendedHight.OldName = ""
        Me.cbExtendedHight.ReducedEditable = False
        Me.cbExtendedHight.ShowHelp = False
        Me.cbExtendedHight.Size = New System.Drawing.Size(236, 17)
        Me.cbExtendedHight.TabIndex = 10
        Me.cbExtendedHight.Text = "Erweiterte Zeilenhöhe Testprotokoll Formular"
        Me.cbExtendedHight.TextOnlyEditable = False
        Me.cbExtendedHight.ToolTipText = ""
        Me.cbExtendedHight.UseVisualStyleBackColor = True
        '
        'cbExtendedRelevanceDescription
        '
        Me.cbExtendedRelevanceDescription.AutoSize = True
        Me.cbExtendedRelevanceDescription.Code = Nothing
        Me.cbExtendedRelevanceDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExtendedRelevanceDescription.Editable = False
        Me.cbExtendedRelevanceDescription.FitToGrid = False
        Me.cbExtendedRelevanceDescription.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExtendedRelevanceDescription.FixLanguage = False
        Me.cbExtendedRelevanceDescription.Glass = False
        Me.cbExtendedRelevanceDescription.HelpKeyword = Nothing
        Me.cbExtendedRelevanceDescription.HelpNamespace = Nothing
        Me.cbExtendedRelevanceDescription.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExtendedRelevanceDescription.HelpString = Nothing
        Me.cbExtendedRelevanceDescription.Location = New System.Drawing.Point(448, 89)
        Me.cbExtendedRelevanceDescription.Mark = False
        Me.cbExtendedRelevanceDescription.Name = "cbExtendedRelevanceDescription"
        Me.cbExtendedRelevanceDescription.OldName = ""
        Me.cbExtendedRelevanceDescription.ReducedEditable = False
        Me.cbExtendedRelevanceDescription.ShowHelp = False
        Me.cbExtendedRelevanceDescription.Size = New System.Drawing.Size(185, 17)
        Me.cbExtendedRelevanceDescription.TabIndex = 9
        Me.cbExtendedRelevanceDescription.Text = "Erweiterte Relevanzbeschreibung"
        Me.cbExtendedRelevanceDescription.TextOnlyEditable = False
        Me.cbExtendedRelevanceDescription.ToolTipText = ""
        Me.cbExtendedRelevanceDescription.UseVisualStyleBackColor = True
        '
        'cbGlobalProtocolReadingTimes
        '
        Me.cbGlobalProtocolReadingTimes.AutoSize = True
        Me.cbGlobalProtocolReadingTimes.Code = Nothing
        Me.cbGlobalProtocolReadingTimes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbGlobalProtocolReadingTimes.Editable = False
        Me.cbGlobalProtocolReadingTimes.FitToGrid = False
        Me.cbGlobalProtocolReadingTimes.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbGlobalProtocolReadingTimes.FixLanguage = False
        Me.cbGlobalProtocolReadingTimes.Glass = False
        Me.cbGlobalProtocolReadingTimes.HelpKeyword = Nothing
        Me.cbGlobalProtocolReadingTimes.HelpNamespace = Nothing
        Me.cbGlobalProtocolReadingTimes.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbGlobalProtocolReadingTimes.HelpString = Nothing
        Me.cbGlobalProtocolReadingTimes.Location = New System.Drawing.Point(13, 135)
        Me.cbGlobalProtocolReadingTimes.Mark = False
        Me.cbGlobalProtocolReadingTimes.Name = "cbGlobalProtocolReadingTimes"
        Me.cbGlobalProtocolReadingTimes.OldName = ""
        Me.cbGlobalProtocolReadingTimes.ReducedEditable = False
        Me.cbGlobalProtocolReadingTimes.ShowHelp = False
        Me.cbGlobalProtocolReadingTimes.Size = New System.Drawing.Size(441, 17)
        Me.cbGlobalProtocolReadingTimes.TabIndex = 5
        Me.cbGlobalProtocolReadingTimes.Text = "Zeiten aus Testprotokoll Formular für Patienteneigene Testprotokoll Formular verwe" & _
            "nden"
        Me.cbGlobalProtocolReadingTimes.TextOnlyEditable = False
        Me.cbGlobalProtocolReadingTimes.ToolTipText = ""
        Me.cbGlobalProtocolReadingTimes.UseVisualStyleBackColor = True
        '
        'cbReadingTimeMin
        '
        Me.cbReadingTimeMin.AutoSize = True
        Me.cbReadingTimeMin.Code = Nothing
        Me.cbReadingTimeMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbReadingTimeMin.Editable = False
        Me.cbReadingTimeMin.FitToGrid = False
        Me.cbReadingTimeMin.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbReadingTimeMin.FixLanguage = False
        Me.cbReadingTimeMin.Glass = False
        Me.cbReadingTimeMin.HelpKeyword = Nothing
        Me.cbReadingTimeMin.HelpNamespace = Nothing
        Me.cbReadingTimeMin.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbReadingTimeMin.HelpString = Nothing
        Me.cbReadingTimeMin.Location = New System.Drawing.Point(481, 66)
        Me.cbReadingTimeMin.Mark = False
        Me.cbReadingTimeMin.Name = "cbReadingTimeMin"
        Me.cbReadingTimeMin.OldName = ""
        Me.cbReadingTimeMin.ReducedEditable = False
        Me.cbReadingTimeMin.ShowHelp = False
        Me.cbReadingTimeMin.Size = New System.Drawing.Size(159, 17)
        Me.cbReadingTimeMin.TabIndex = 8
        Me.cbReadingTimeMin.Text = "Ablesezeitsymbol min statt m"
        Me.cbReadingTimeMin.TextOnlyEditable = False
        Me.cbReadingTimeMin.ToolTipText = ""
        Me.cbReadingTimeMin.UseVisualStyleBackColor = True
        '
        'cbReadingTimeDays
        '
        Me.cbReadingTimeDays.AutoSize = True
        Me.cbReadingTimeDays.Code = Nothing
        Me.cbReadingTimeDays.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbReadingTimeDays.Editable = False
        Me.cbReadingTimeDays.FitToGrid = False
        Me.cbReadingTimeDays.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbReadingTimeDays.FixLanguage = False
        Me.cbReadingTimeDays.Glass = False
        Me.cbReadingTimeDays.HelpKeyword = Nothing
        Me.cbReadingTimeDays.HelpNamespace = Nothing
        Me.cbReadingTimeDays.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbReadingTimeDays.HelpString = Nothing
        Me.cbReadingTimeDays.Location = New System.Drawing.Point(481, 43)
        Me.cbReadingTimeDays.Mark = False
        Me.cbReadingTimeDays.Name = "cbReadingTimeDays"
        Me.cbReadingTimeDays.OldName = ""
        Me.cbReadingTimeDays.ReducedEditable = False
        Me.cbReadingTimeDays.ShowHelp = False
        Me.cbReadingTimeDays.Size = New System.Drawing.Size(227, 17)
        Me.cbReadingTimeDays.TabIndex = 7
        Me.cbReadingTimeDays.Text = "Ablesezeitsymbol Tage statt h für Tage > 4"
        Me.cbReadingTimeDays.TextOnlyEditable = False
        Me.cbReadingTimeDays.ToolTipText = ""
        Me.cbReadingTimeDays.UseVisualStyleBackColor = True
        '
        'cbReadingTimeStandard
        '
        Me.cbReadingTimeStandard.AutoSize = True
        Me.cbReadingTimeStandard.Code = Nothing
        Me.cbReadingTimeStandard.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbReadingTimeStandard.Editable = False
        Me.cbReadingTimeStandard.FitToGrid = False
        Me.cbReadingTimeStandard.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbReadingTimeStandard.FixLanguage = False
        Me.cbReadingTimeStandard.Glass = False
        Me.cbReadingTimeStandard.HelpKeyword = Nothing
        Me.cbReadingTimeStandard.HelpNamespace = Nothing
        Me.cbReadingTimeStandard.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbReadingTimeStandard.HelpString = Nothing
        Me.cbReadingTimeStandard.Location = New System.Drawing.Point(448, 20)
        Me.cbReadingTimeStandard.Mark = False
        Me.cbReadingTimeStandard.Name = "cbReadingTimeStandard"
        Me.cbReadingTimeStandard.OldName = ""
        Me.cbReadingTimeStandard.ReducedEditable = False
        Me.cbReadingTimeStandard.ShowHelp = False
        Me.cbReadingTimeStandard.Size = New System.Drawing.Size(132, 17)
        Me.cbReadingTimeStandard.TabIndex = 6
        Me.cbReadingTimeStandard.Text = "Standard Ablesezeiten"
        Me.cbReadingTimeStandard.TextOnlyEditable = False
        Me.cbReadingTimeStandard.ToolTipText = ""
        Me.cbReadingTimeStandard.UseVisualStyleBackColor = True
        '
        'cbSortPrinting
        '
        Me.cbSortPrinting.AutoSize = True
        Me.cbSortPrinting.Code = Nothing
        Me.cbSortPrinting.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSortPrinting.Editable = False
        Me.cbSortPrinting.FitToGrid = False
        Me.cbSortPrinting.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbSortPrinting.FixLanguage = False
        Me.cbSortPrinting.Glass = False
        Me.cbSortPrinting.HelpKeyword = Nothing
        Me.cbSortPrinting.HelpNamespace = Nothing
        Me.cbSortPrinting.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbSortPrinting.HelpString = Nothing
        Me.cbSortPrinting.Location = New System.Drawing.Point(13, 89)
        Me.cbSortPrinting.Mark = False
        Me.cbSortPrinting.Name = "cbSortPrinting"
        Me.cbSortPrinting.OldName = ""
        Me.cbSortPrinting.ReducedEditable = False
        Me.cbSortPrinting.ShowHelp = False
        Me.cbSortPrinting.Size = New System.Drawing.Size(340, 17)
        Me.cbSortPrinting.TabIndex = 3
        Me.cbSortPrinting.Text = "Sortierung nach Testart und Testsubstanzname im Befundprotokoll" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cbSortPrinting.TextOnlyEditable = False
        Me.cbSortPrinting.ToolTipText = ""
        Me.cbSortPrinting.UseVisualStyleBackColor = True
        '
        'cbNoTyp1Printing
        '
        Me.cbNoTyp1Printing.AutoSize = True
        Me.cbNoTyp1Printing.Code = Nothing
        Me.cbNoTyp1Printing.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbNoTyp1Printing.Editable = False
        Me.cbNoTyp1Printing.FitToGrid = False
        Me.cbNoTyp1Printing.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbNoTyp1Printing.FixLanguage = False
        Me.cbNoTyp1Printing.Glass = False
        Me.cbNoTyp1Printing.HelpKeyword = Nothing
        Me.cbNoTyp1Printing.HelpNamespace = Nothing
        Me.cbNoTyp1Printing.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbNoTyp1Printing.HelpString = Nothing
        Me.cbNoTyp1Printing.Location = New System.Drawing.Point(13, 66)
        Me.cbNoTyp1Printing.Mark = False
        Me.cbNoTyp1Printing.Name = "cbNoTyp1Printing"
        Me.cbNoTyp1Printing.OldName = ""
        Me.cbNoTyp1Printing.ReducedEditable = False
        Me.cbNoTyp1Printing.ShowHelp = False
        Me.cbNoTyp1Printing.Size = New System.Drawing.Size(357, 17)
        Me.cbNoTyp1Printing.TabIndex = 2
        Me.cbNoTyp1Printing.Text = "Positive Typ 1 Testsubstanzen im Typ 4 Befundprotokoll unterdrücken"
        Me.cbNoTyp1Printing.TextOnlyEditable = False
        Me.cbNoTyp1Printing.ToolTipText = ""
        Me.cbNoTyp1Printing.UseVisualStyleBackColor = True
        '
        'cbFullReactionOnly
        '
        Me.cbFullReactionOnly.AutoSize = True
        Me.cbFullReactionOnly.Code = Nothing
        Me.cbFullReactionOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbFullReactionOnly.Editable = False
        Me.cbFullReactionOnly.FitToGrid = False
        Me.cbFullReactionOnly.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbFullReactionOnly.FixLanguage = False
        Me.cbFullReactionOnly.Glass = False
        Me.cbFullReactionOnly.HelpKeyword = Nothing
        Me.cbFullReactionOnly.HelpNamespace = Nothing
        Me.cbFullReactionOnly.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbFullReactionOnly.HelpString = Nothing
        Me.cbFullReactionOnly.Location = New System.Drawing.Point(13, 43)
        Me.cbFullReactionOnly.Mark = False
        Me.cbFullReactionOnly.Name = "cbFullReactionOnly"
        Me.cbFullReactionOnly.OldName = ""
        Me.cbFullReactionOnly.ReducedEditable = False
        Me.cbFullReactionOnly.ShowHelp = False
        Me.cbFullReactionOnly.Size = New System.Drawing.Size(261, 17)
        Me.cbFullReactionOnly.TabIndex = 1
        Me.cbFullReactionOnly.Text = "Reaktionen (?, f) im Befundprotokoll unterdrücken"
        Me.cbFullReactionOnly.TextOnlyEditable = False
        Me.cbFullReactionOnly.ToolTipText = ""
        Me.cbFullReactionOnly.UseVisualStyleBackColor = True
        '
        'cbExtendedPrinting
        '
        Me.cbExtendedPrinting.AutoSize = True
        Me.cbExtendedPrinting.Code = Nothing
        Me.cbExtendedPrinting.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbExtendedPrinting.Editable = False
        Me.cbExtendedPrinting.FitToGrid = False
        Me.cbExtendedPrinting.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbExtendedPrinting.FixLanguage = False
        Me.cbExtendedPrinting.Glass = False
        Me.cbExtendedPrinting.HelpKeyword = Nothing
        Me.cbExtendedPrinting.HelpNamespace = Nothing
        Me.cbExtendedPrinting.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbExtendedPrinting.HelpString = Nothing
        Me.cbExtendedPrinting.Location = New System.Drawing.Point(13, 112)
        Me.cbExtendedPrinting.Mark = False
        Me.cbExtendedPrinting.Name = "cbExtendedPrinting"
        Me.cbExtendedPrinting.OldName = ""
        Me.cbExtendedPrinting.ReducedEditable = False
        Me.cbExtendedPrinting.ShowHelp = False
        Me.cbExtendedPrinting.Size = New System.Drawing.Size(321, 17)
        Me.cbExtendedPrinting.TabIndex = 4
        Me.cbExtendedPrinting.Text = "Klartext-Block im Befundprotokoll am Ende anfügen (Drucken) "
        Me.cbExtendedPrinting.TextOnlyEditable = False
        Me.cbExtendedPrinting.ToolTipText = ""
        Me.cbExtendedPrinting.UseVisualStyleBackColor = True
        '
        'cbWastePaper
        '
        Me.cbWastePaper.AutoSize = True
        Me.cbWastePaper.Code = Nothing
        Me.cbWastePaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbWastePaper.Editable = False
        Me.cbWastePaper.FitToGrid = False
        Me.cbWastePaper.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbWastePaper.FixLanguage = False
        Me.cbWastePaper.Glass = False
        Me.cbWastePaper.HelpKeyword = Nothing
        Me.cbWastePaper.HelpNamespace = Nothing
        Me.cbWastePaper.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbWastePaper.HelpString = Nothing
        Me.cbWastePaper.Location = New System.Drawing.Point(13, 20)
        Me.cbWastePaper.Mark = False
        Me.cbWastePaper.Name = "cbWastePaper"
        Me.cbWastePaper.OldName = ""
        Me.cbWastePaper.ReducedEditable = False
        Me.cbWastePaper.ShowHelp = False
        Me.cbWastePaper.Size = New System.Drawing.Size(332, 17)
        Me.cbWastePaper.TabIndex = 0
        Me.cbWastePaper.Text = "Befundprotokoll mit Reaktionsverlauf (Erhöhter Papierverbrauch!)"
        Me.cbWastePaper.TextOnlyEditable = False
        Me.cbWastePaper.ToolTipText = ""
        Me.cbWastePaper.UseVisualStyleBackColor = True
        '
        'frOptionsSpecial
        '
        Me.frOptionsSpecial.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frOptionsSpecial.Controls.Add(Me.cbHfg)
        Me.frOptionsSpecial.Controls.Add(Me.cbSort)
        Me.frOptionsSpecial.Cursor = System.Windows.Forms.Cursors.Default
        Me.frOptionsSpecial.Editable = False
        Me.frOptionsSpecial.FitToGrid = False
        Me.frOptionsSpecial.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.frOptionsSpecial.FixLanguage = False
        Me.frOptionsSpecial.Glass = False
        Me.frOptionsSpecial.Location = New System.Drawing.Point(14, 266)
        Me.frOptionsSpecial.Mark = False
        Me.frOptionsSpecial.Name = "frOptionsSpecial"
        Me.frOptionsSpecial.ReducedEditable = False
        Me.frOptionsSpecial.Root = False
        Me.frOptionsSpecial.Size = New System.Drawing.Size(740, 45)
        Me.frOptionsSpecial.TabIndex = 2
        Me.frOptionsSpecial.TabStop = False
        Me.frOptionsSpecial.Text = "Sondereinstellungen"
        Me.frOptionsSpecial.TextOnlyEditable = False
        Me.frOptionsSpecial.TranslateDeleteQuestion = ""
        '
        'cbHfg
        '
        Me.cbHfg.AutoSize = True
        Me.cbHfg.Code = Nothing
        Me.cbHfg.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbHfg.Editable = False
        Me.cbHfg.FitToGrid = False
        Me.cbHfg.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbHfg.FixLanguage = False
        Me.cbHfg.Glass = False
        Me.cbHfg.HelpKeyword = Nothing
        Me.cbHfg.HelpNamespace = Nothing
        Me.cbHfg.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbHfg.HelpString = Nothing
        Me.cbHfg.Location = New System.Drawing.Point(13, 19)
        Me.cbHfg.Mark = False
        Me.cbHfg.Name = "cbHfg"
        Me.cbHfg.OldName = ""
        Me.cbHfg.ReducedEditable = False
        Me.cbHfg.ShowHelp = False
        Me.cbHfg.Size = New System.Drawing.Size(349, 17)
        Me.cbHfg.TabIndex = 0
        Me.cbHfg.Text = "Protokollierung nach dem Schweizer Humanforschungsgesetz (HFG)"
        Me.cbHfg.TextOnlyEditable = False
        Me.cbHfg.ToolTipText = ""
        Me.cbHfg.UseVisualStyleBackColor = True
        '
        'cbSort
        '
        Me.cbSort.AutoSize = True
        Me.cbSort.Code = Nothing
        Me.cbSort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cbSort.Editable = False
        Me.cbSort.FitToGrid = False
        Me.cbSort.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.cbSort.FixLanguage = False
        Me.cbSort.Glass = False
        Me.cbSort.HelpKeyword = Nothing
        Me.cbSort.HelpNamespace = Nothing
        Me.cbSort.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.cbSort.HelpString = Nothing
        Me.cbSort.Location = New System.Drawing.Point(448, 19)
        Me.cbSort.Mark = False
        Me.cbSort.Name = "cbSort"
        Me.cbSort.OldName = ""
        Me.cbSort.ReducedEditable = False
        Me.cbSort.ShowHelp = False
        Me.cbSort.Size = New System.Drawing.Size(280, 17)
        Me.cbSort.TabIndex = 1
        Me.cbSort.Text = "Spezielle Sortierung der Testblöcke (1, 401, 2, 402 ...)"
        Me.cbSort.TextOnlyEditable = False
        Me.cbSort.ToolTipText = ""
        Me.cbSort.UseVisualStyleBackColor = True
        '
        'lbErrorDate
        '
        Me.lbErrorDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbErrorDate.AutoSize = True
        Me.lbErrorDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbErrorDate.Editable = False
        Me.lbErrorDate.FitToGrid = False
        Me.lbErrorDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.lbErrorDate.FixLanguage = False
        Me.lbErrorDate.Glass = False
        Me.lbErrorDate.Heading = False
        Me.lbErrorDate.HelpKeyword = Nothing
        Me.lbErrorDate.HelpNamespace = Nothing
        Me.lbErrorDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.lbErrorDate.HelpString = Nothing
        Me.lbErrorDate.Location = New System.Drawing.Point(116, 348)
        Me.lbErrorDate.Mark = False
        Me.lbErrorDate.Name = "lbErrorDate"
        Me.lbErrorDate.ReducedEditable = False
        Me.lbErrorDate.ShowHelp = False
        Me.lbErrorDate.Size = New System.Drawing.Size(505, 13)
        Me.lbErrorDate.TabIndex = 6
        Me.lbErrorDate.Text = "Anzahl der Tage die das Testdatum vor dem Untersuchungsdatum liegen darf (IVDK Em" & _
            "pfehlung: 0 Tage)"
        Me.lbErrorDate.TextOnlyEditable = False
        '
        'nudErrorDate
        '
        Me.nudErrorDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.nudErrorDate.Code = Nothing
        Me.nudErrorDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.nudErrorDate.Editable = False
        Me.nudErrorDate.FitToGrid = False
        Me.nudErrorDate.FitToGridSize = New System.Drawing.Point(10, 23)
        Me.nudErrorDate.FixLanguage = False
        Me.nudErrorDate.HelpKeyword = Nothing
        Me.nudErrorDate.HelpNamespace = Nothing
        Me.nudErrorDate.HelpNavigator = System.Windows.Forms.HelpNavigator.AssociateIndex
        Me.nudErrorDate.HelpString = Nothing
        Me.nudErrorDate.LanguageBox = False
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
