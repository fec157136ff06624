Partial Class WinAlldat
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WinAlldat))
        Me.mnuMenu = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPatient = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewPatient = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditPatient = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnamese = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestblock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBlockPatient = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBlock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlainText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReaction = New System.Windows.Forms.ToolStripMenuItem()
        Me.nuRelevance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocumentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQmCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintRelevance = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintProtocol = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintFindings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUtilities = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestblock4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestblock2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTestblock3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBackupDB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShrinkDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabasePseudonymization2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRepairDatabase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteCase = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDublicatePatients = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListOfBlockTestsubstances = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListOfTestsubstances = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListOfTestsubstancesWithPatients = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuListOfBlocks = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDoubleTesting = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRelationshipTR = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdditionalQuestions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAccessAuthorization = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCheckDatabaseIntegrity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRepairDatabaseIntegrity = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRepairDatabaseIntegrity2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDbEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDbTest = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSQLite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSQLServer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAccess = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTextSeparat = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHfgExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHfgExportAndDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDKGUpdateAccesstoSQLite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDecompressDirectory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntern = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLaunchLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCrashProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.nmuTestUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReportViewer = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGenerate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabasePseudonymization = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteCaseList = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuResources = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanguage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanguages = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanguages3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLanguages2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.coActualLanguage = New System.Windows.Forms.ToolStripComboBox()
        Me.mnuIvdkDocumentation = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuExtra = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTestProtocol = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDkgUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTransfer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQM = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuViewBasic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnamnese2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTattoo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdditionalQuestions2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintBackImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllergyPass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpMain = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpVideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuChangeLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDbUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuErrorLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTelemetry = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSystem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUserPermission = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator0 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuLicense = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContributors = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tssStatus = New System.Windows.Forms.StatusStrip()
        Me.prbStat = New System.Windows.Forms.ToolStripProgressBar()
        Me.lbStat2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbStat = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lbHistoric = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tscMain = New System.Windows.Forms.ToolStripContainer()
        Me.oPrintDocument = New System.Drawing.Printing.PrintDocument()
        Me.fbdDatabaseBackup = New System.Windows.Forms.FolderBrowserDialog()
        Me.timerTimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.ofdLoad = New System.Windows.Forms.OpenFileDialog()
        Me.bgwImport = New System.ComponentModel.BackgroundWorker()
        Me.bgwBackup = New System.ComponentModel.BackgroundWorker()
        Me.dtTimer = New System.Windows.Forms.Timer(Me.components)
        Me.fbdDirectory = New System.Windows.Forms.FolderBrowserDialog()
        Me.dtTimerChangeLanguage = New System.Windows.Forms.Timer(Me.components)
        Me.bgwClean = New System.ComponentModel.BackgroundWorker()
        Me.ofdSave = New System.Windows.Forms.SaveFileDialog()
        Me.bgwPseudonymization = New System.ComponentModel.BackgroundWorker()
        Me.bgwNotActual = New System.ComponentModel.BackgroundWorker()
        Me.bgwClearOldDkgBackupDBs = New System.ComponentModel.BackgroundWorker()
        Me.mnuMenu.SuspendLayout()
        Me.tssStatus.SuspendLayout()
        Me.tscMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMenu
        '
        Me.mnuMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuUtilities, Me.mnuIntern, Me.mnuLanguage, Me.mnuIvdkDocumentation, Me.mnuExtra, Me.mnuHelp})
        Me.mnuMenu.Location = New System.Drawing.Point(0, 0)
        Me.mnuMenu.Name = "mnuMenu"
        Me.mnuMenu.Size = New System.Drawing.Size(915, 24)
        Me.mnuMenu.TabIndex = 1
        Me.mnuMenu.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewCase, Me.mnuPatient, Me.mnuAnamese, Me.mnuTestblock, Me.mnuPlainText, Me.mnuReaction, Me.nuRelevance, Me.mnuDocumentation, Me.mnuQmCase, Me.mnuPrint, Me.ToolStripSeparator1, Me.mnuClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(87, 20)
        Me.mnuFile.Text = "&Tagesroutine"
        '
        'mnuNewCase
        '
        Me.mnuNewCase.Image = CType(resources.GetObject("mnuNewCase.Image"), System.Drawing.Image)
        Me.mnuNewCase.Name = "mnuNewCase"
        Me.mnuNewCase.Size = New System.Drawing.Size(206, 22)
        Me.mnuNewCase.Text = "Neuer Fall"
        '
        'mnuPatient
        '
        Me.mnuPatient.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewPatient, Me.mnuEditPatient})
        Me.mnuPatient.Image = CType(resources.GetObject("mnuPatient.Image"), System.Drawing.Image)
        Me.mnuPatient.Name = "mnuPatient"
        Me.mnuPatient.Size = New System.Drawing.Size(206, 22)
        Me.mnuPatient.Text = "Patient"
        '
        'mnuNewPatient
        '
        Me.mnuNewPatient.Name = "mnuNewPatient"
        Me.mnuNewPatient.Size = New System.Drawing.Size(130, 22)
        Me.mnuNewPatient.Text = "Neu.."
        '
        'mnuEditPatient
        '
        Me.mnuEditPatient.Name = "mnuEditPatient"
        Me.mnuEditPatient.Size = New System.Drawing.Size(130, 22)
        Me.mnuEditPatient.Text = "Bearbeiten"
        '
        'mnuAnamese
        '
        Me.mnuAnamese.Name = "mnuAnamese"
        Me.mnuAnamese.Size = New System.Drawing.Size(206, 22)
        Me.mnuAnamese.Text = "Anamnese"
        '
        'mnuTestblock
        '
        Me.mnuTestblock.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBlockPatient, Me.mnuBlock})
        Me.mnuTestblock.Name = "mnuTestblock"
        Me.mnuTestblock.Size = New System.Drawing.Size(206, 22)
        Me.mnuTestblock.Text = "Testblöcke"
        '
        'mnuBlockPatient
        '
        Me.mnuBlockPatient.Name = "mnuBlockPatient"
        Me.mnuBlockPatient.Size = New System.Drawing.Size(223, 22)
        Me.mnuBlockPatient.Text = "Patientenblock hinzufügen"
        '
        'mnuBlock
        '
        Me.mnuBlock.Name = "mnuBlock"
        Me.mnuBlock.Size = New System.Drawing.Size(223, 22)
        Me.mnuBlock.Text = "DKG/Klinik-Block auswählen"
        '
        'mnuPlainText
        '
        Me.mnuPlainText.Name = "mnuPlainText"
        Me.mnuPlainText.Size = New System.Drawing.Size(206, 22)
        Me.mnuPlainText.Text = "Klartextblock (s.s.T.)"
        '
        'mnuReaction
        '
        Me.mnuReaction.Name = "mnuReaction"
        Me.mnuReaction.Size = New System.Drawing.Size(206, 22)
        Me.mnuReaction.Text = "Ablesung"
        '
        'nuRelevance
        '
        Me.nuRelevance.Name = "nuRelevance"
        Me.nuRelevance.Size = New System.Drawing.Size(206, 22)
        Me.nuRelevance.Text = "Relevanzbewertung"
        '
        'mnuDocumentation
        '
        Me.mnuDocumentation.Name = "mnuDocumentation"
        Me.mnuDocumentation.Size = New System.Drawing.Size(206, 22)
        Me.mnuDocumentation.Text = "Abschlußdokumentation"
        '
        'mnuQmCase
        '
        Me.mnuQmCase.Name = "mnuQmCase"
        Me.mnuQmCase.Size = New System.Drawing.Size(206, 22)
        Me.mnuQmCase.Text = "Qualitätskontrolle"
        '
        'mnuPrint
        '
        Me.mnuPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPrintTest, Me.mnuPrintRelevance, Me.mnuPrintProtocol, Me.mnuPrintFindings})
        Me.mnuPrint.Image = CType(resources.GetObject("mnuPrint.Image"), System.Drawing.Image)
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(206, 22)
        Me.mnuPrint.Text = "Ausdrucke"
        '
        'mnuPrintTest
        '
        Me.mnuPrintTest.Name = "mnuPrintTest"
        Me.mnuPrintTest.Size = New System.Drawing.Size(194, 22)
        Me.mnuPrintTest.Text = "Testprotokoll Formular"
        '
        'mnuPrintRelevance
        '
        Me.mnuPrintRelevance.Name = "mnuPrintRelevance"
        Me.mnuPrintRelevance.Size = New System.Drawing.Size(194, 22)
        Me.mnuPrintRelevance.Text = "Relevanzformular"
        '
        'mnuPrintProtocol
        '
        Me.mnuPrintProtocol.Name = "mnuPrintProtocol"
        Me.mnuPrintProtocol.Size = New System.Drawing.Size(194, 22)
        Me.mnuPrintProtocol.Text = "Testprotokoll"
        '
        'mnuPrintFindings
        '
        Me.mnuPrintFindings.Name = "mnuPrintFindings"
        Me.mnuPrintFindings.Size = New System.Drawing.Size(194, 22)
        Me.mnuPrintFindings.Text = "Befundprotokoll"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(203, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Image = CType(resources.GetObject("mnuClose.Image"), System.Drawing.Image)
        Me.mnuClose.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuClose.Size = New System.Drawing.Size(206, 22)
        Me.mnuClose.Text = "&Beenden"
        '
        'mnuUtilities
        '
        Me.mnuUtilities.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTestblock4, Me.mnuTestblock2, Me.mnuTestblock3, Me.mnuBackup, Me.mnuRepairDatabase, Me.mnuDeleteCase, Me.mnuDublicatePatients, Me.mnuListOfBlockTestsubstances, Me.mnuListOfTestsubstances, Me.mnuListOfTestsubstancesWithPatients, Me.mnuListOfBlocks, Me.mnuDoubleTesting, Me.mnuRelationshipTR, Me.mnuAdditionalQuestions, Me.mnuAccessAuthorization, Me.mnuToolStripSeparator3, Me.mnuCheckDatabaseIntegrity, Me.mnuRepairDatabaseIntegrity, Me.mnuRepairDatabaseIntegrity2, Me.mnuToolStripSeparator5, Me.mnuDbEditor, Me.mnuDbTest, Me.mnuImport, Me.mnuExport, Me.mnuDecompressDirectory})
        Me.mnuUtilities.Name = "mnuUtilities"
        Me.mnuUtilities.Size = New System.Drawing.Size(115, 20)
        Me.mnuUtilities.Text = "&Dienstprogramme"
        '
        'mnuTestblock4
        '
        Me.mnuTestblock4.Name = "mnuTestblock4"
        Me.mnuTestblock4.Size = New System.Drawing.Size(270, 22)
        Me.mnuTestblock4.Text = "Testreihenverwaltung DKG"
        '
        'mnuTestblock2
        '
        Me.mnuTestblock2.Name = "mnuTestblock2"
        Me.mnuTestblock2.Size = New System.Drawing.Size(270, 22)
        Me.mnuTestblock2.Text = "Testreihenverwaltung"
        '
        'mnuTestblock3
        '
        Me.mnuTestblock3.Name = "mnuTestblock3"
        Me.mnuTestblock3.Size = New System.Drawing.Size(270, 22)
        Me.mnuTestblock3.Text = "Testreihen deaktivieren"
        '
        'mnuBackup
        '
        Me.mnuBackup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBackupDB, Me.mnuShrinkDatabase, Me.mnuDatabasePseudonymization2})
        Me.mnuBackup.Image = CType(resources.GetObject("mnuBackup.Image"), System.Drawing.Image)
        Me.mnuBackup.Name = "mnuBackup"
        Me.mnuBackup.Size = New System.Drawing.Size(270, 22)
        Me.mnuBackup.Text = "Datensicherung"
        '
        'mnuBackupDB
        '
        Me.mnuBackupDB.Image = CType(resources.GetObject("mnuBackupDB.Image"), System.Drawing.Image)
        Me.mnuBackupDB.Name = "mnuBackupDB"
        Me.mnuBackupDB.Size = New System.Drawing.Size(304, 22)
        Me.mnuBackupDB.Text = "Sicherung der Datenbank"
        '
        'mnuShrinkDatabase
        '
        Me.mnuShrinkDatabase.Image = CType(resources.GetObject("mnuShrinkDatabase.Image"), System.Drawing.Image)
        Me.mnuShrinkDatabase.Name = "mnuShrinkDatabase"
        Me.mnuShrinkDatabase.Size = New System.Drawing.Size(304, 22)
        Me.mnuShrinkDatabase.Text = "Datenbank verkleinern"
        Me.mnuShrinkDatabase.Visible = False
        '
        'mnuDatabasePseudonymization2
        '
        Me.mnuDatabasePseudonymization2.Name = "mnuDatabasePseudonymization2"
        Me.mnuDatabasePseudonymization2.Size = New System.Drawing.Size(304, 22)
        Me.mnuDatabasePseudonymization2.Text = "Pseudonymisierte Datenbankkopie erstellen"
        '
        'mnuRepairDatabase
        '
        Me.mnuRepairDatabase.Image = CType(resources.GetObject("mnuRepairDatabase.Image"), System.Drawing.Image)
        Me.mnuRepairDatabase.Name = "mnuRepairDatabase"
        Me.mnuRepairDatabase.Size = New System.Drawing.Size(270, 22)
        Me.mnuRepairDatabase.Text = "Datenbank bereinigen/reparieren"
        '
        'mnuDeleteCase
        '
        Me.mnuDeleteCase.Image = CType(resources.GetObject("mnuDeleteCase.Image"), System.Drawing.Image)
        Me.mnuDeleteCase.Name = "mnuDeleteCase"
        Me.mnuDeleteCase.Size = New System.Drawing.Size(270, 22)
        Me.mnuDeleteCase.Text = "Lösche aktuellen Fall/Patient"
        '
        'mnuDublicatePatients
        '
        Me.mnuDublicatePatients.Name = "mnuDublicatePatients"
        Me.mnuDublicatePatients.Size = New System.Drawing.Size(270, 22)
        Me.mnuDublicatePatients.Text = "Dublettenkorrektur Patienten"
        '
        'mnuListOfBlockTestsubstances
        '
        Me.mnuListOfBlockTestsubstances.Name = "mnuListOfBlockTestsubstances"
        Me.mnuListOfBlockTestsubstances.Size = New System.Drawing.Size(270, 22)
        Me.mnuListOfBlockTestsubstances.Text = "Testsubstanzliste Testreihen"
        '
        'mnuListOfTestsubstances
        '
        Me.mnuListOfTestsubstances.Name = "mnuListOfTestsubstances"
        Me.mnuListOfTestsubstances.Size = New System.Drawing.Size(270, 22)
        Me.mnuListOfTestsubstances.Text = "Testsubstanzliste mit Filter"
        '
        'mnuListOfTestsubstancesWithPatients
        '
        Me.mnuListOfTestsubstancesWithPatients.Name = "mnuListOfTestsubstancesWithPatients"
        Me.mnuListOfTestsubstancesWithPatients.Size = New System.Drawing.Size(270, 22)
        Me.mnuListOfTestsubstancesWithPatients.Text = "Testsubstanzliste mit Patienten"
        '
        'mnuListOfBlocks
        '
        Me.mnuListOfBlocks.Name = "mnuListOfBlocks"
        Me.mnuListOfBlocks.Size = New System.Drawing.Size(270, 22)
        Me.mnuListOfBlocks.Text = "Testreihenliste"
        '
        'mnuDoubleTesting
        '
        Me.mnuDoubleTesting.Name = "mnuDoubleTesting"
        Me.mnuDoubleTesting.Size = New System.Drawing.Size(270, 22)
        Me.mnuDoubleTesting.Text = "Liste mehrfach getesteter Substanzen"
        '
        'mnuRelationshipTR
        '
        Me.mnuRelationshipTR.Name = "mnuRelationshipTR"
        Me.mnuRelationshipTR.Size = New System.Drawing.Size(270, 22)
        Me.mnuRelationshipTR.Text = "Beziehung Testart-Relevanz"
        '
        'mnuAdditionalQuestions
        '
        Me.mnuAdditionalQuestions.Name = "mnuAdditionalQuestions"
        Me.mnuAdditionalQuestions.Size = New System.Drawing.Size(270, 22)
        Me.mnuAdditionalQuestions.Text = "Zusatzfragenverwaltung"
        '
        'mnuAccessAuthorization
        '
        Me.mnuAccessAuthorization.Image = CType(resources.GetObject("mnuAccessAuthorization.Image"), System.Drawing.Image)
        Me.mnuAccessAuthorization.Name = "mnuAccessAuthorization"
        Me.mnuAccessAuthorization.Size = New System.Drawing.Size(270, 22)
        Me.mnuAccessAuthorization.Text = "Zugangsberechtigung"
        '
        'mnuToolStripSeparator3
        '
        Me.mnuToolStripSeparator3.Name = "mnuToolStripSeparator3"
        Me.mnuToolStripSeparator3.Size = New System.Drawing.Size(267, 6)
        '
        'mnuCheckDatabaseIntegrity
        '
        Me.mnuCheckDatabaseIntegrity.Name = "mnuCheckDatabaseIntegrity"
        Me.mnuCheckDatabaseIntegrity.Size = New System.Drawing.Size(270, 22)
        Me.mnuCheckDatabaseIntegrity.Text = "Datenbankintegrität überprüfen"
        '
        'mnuRepairDatabaseIntegrity
        '
        Me.mnuRepairDatabaseIntegrity.Name = "mnuRepairDatabaseIntegrity"
        Me.mnuRepairDatabaseIntegrity.Size = New System.Drawing.Size(270, 22)
        Me.mnuRepairDatabaseIntegrity.Text = "Datenbankintegrität reparieren"
        '
        'mnuRepairDatabaseIntegrity2
        '
        Me.mnuRepairDatabaseIntegrity2.Name = "mnuRepairDatabaseIntegrity2"
        Me.mnuRepairDatabaseIntegrity2.Size = New System.Drawing.Size(270, 22)
        Me.mnuRepairDatabaseIntegrity2.Text = "Typ 4 Korrektur Ablesedatum"
        '
        'mnuToolStripSeparator5
        '
        Me.mnuToolStripSeparator5.Name = "mnuToolStripSeparator5"
        Me.mnuToolStripSeparator5.Size = New System.Drawing.Size(267, 6)
        '
        'mnuDbEditor
        '
        Me.mnuDbEditor.Name = "mnuDbEditor"
        Me.mnuDbEditor.Size = New System.Drawing.Size(270, 22)
        Me.mnuDbEditor.Text = "DB Editor"
        '
        'mnuDbTest
        '
        Me.mnuDbTest.Name = "mnuDbTest"
        Me.mnuDbTest.Size = New System.Drawing.Size(270, 22)
        Me.mnuDbTest.Text = "DB Test"
        '
        'mnuImport
        '
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.Size = New System.Drawing.Size(270, 22)
        Me.mnuImport.Text = "Daten importieren"
        '
        'mnuExport
        '
        Me.mnuExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSQLite, Me.mnuSQLServer, Me.mnuAccess, Me.mnuText, Me.mnuTextSeparat, Me.mnuHfgExport, Me.mnuHfgExportAndDelete, Me.mnuDKGUpdateAccesstoSQLite})
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(270, 22)
        Me.mnuExport.Text = "Daten exportieren"
        '
        'mnuSQLite
        '
        Me.mnuSQLite.Name = "mnuSQLite"
        Me.mnuSQLite.Size = New System.Drawing.Size(300, 22)
        Me.mnuSQLite.Text = "-> SQLite"
        '
        'mnuSQLServer
        '
        Me.mnuSQLServer.Name = "mnuSQLServer"
        Me.mnuSQLServer.Size = New System.Drawing.Size(300, 22)
        Me.mnuSQLServer.Text = "-> SQL Server"
        '
        'mnuAccess
        '
        Me.mnuAccess.Name = "mnuAccess"
        Me.mnuAccess.Size = New System.Drawing.Size(300, 22)
        Me.mnuAccess.Text = "-> Access"
        '
        'mnuText
        '
        Me.mnuText.Name = "mnuText"
        Me.mnuText.Size = New System.Drawing.Size(300, 22)
        Me.mnuText.Text = "-> Text"
        '
        'mnuTextSeparat
        '
        Me.mnuTextSeparat.Name = "mnuTextSeparat"
        Me.mnuTextSeparat.Size = New System.Drawing.Size(300, 22)
        Me.mnuTextSeparat.Text = "-> Text (Tabellen getrennt)"
        '
        'mnuHfgExport
        '
        Me.mnuHfgExport.Name = "mnuHfgExport"
        Me.mnuHfgExport.Size = New System.Drawing.Size(300, 22)
        Me.mnuHfgExport.Text = "-> Text (Nur HFG)"
        '
        'mnuHfgExportAndDelete
        '
        Me.mnuHfgExportAndDelete.Name = "mnuHfgExportAndDelete"
        Me.mnuHfgExportAndDelete.Size = New System.Drawing.Size(300, 22)
        Me.mnuHfgExportAndDelete.Text = "-> Text (Nur HFG und HFG Tabellen leeren)"
        '
        'mnuDKGUpdateAccesstoSQLite
        '
        Me.mnuDKGUpdateAccesstoSQLite.Name = "mnuDKGUpdateAccesstoSQLite"
        Me.mnuDKGUpdateAccesstoSQLite.Size = New System.Drawing.Size(300, 22)
        Me.mnuDKGUpdateAccesstoSQLite.Text = "DKG Update Access -> SQLite"
        '
        'mnuDecompressDirectory
        '
        Me.mnuDecompressDirectory.Name = "mnuDecompressDirectory"
        Me.mnuDecompressDirectory.Size = New System.Drawing.Size(270, 22)
        Me.mnuDecompressDirectory.Text = "Dateien entpacken (ZIP, 7-Zip)"
        '
        'mnuIntern
        '
        Me.mnuIntern.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLaunchLog, Me.mnuCrashProgram, Me.nmuTestUpdate, Me.mnuReportViewer, Me.ToolStripSeparator4, Me.mnuGenerate, Me.mnuDatabasePseudonymization, Me.mnuDeleteCaseList, Me.ToolStripSeparator5, Me.mnuResources})
        Me.mnuIntern.Name = "mnuIntern"
        Me.mnuIntern.Size = New System.Drawing.Size(50, 20)
        Me.mnuIntern.Text = "&Intern"
        '
        'mnuLaunchLog
        '
        Me.mnuLaunchLog.Name = "mnuLaunchLog"
        Me.mnuLaunchLog.Size = New System.Drawing.Size(232, 22)
        Me.mnuLaunchLog.Text = "Startprotokoll"
        '
        'mnuCrashProgram
        '
        Me.mnuCrashProgram.Name = "mnuCrashProgram"
        Me.mnuCrashProgram.Size = New System.Drawing.Size(232, 22)
        Me.mnuCrashProgram.Text = "Programmabsturz"
        '
        'nmuTestUpdate
        '
        Me.nmuTestUpdate.Name = "nmuTestUpdate"
        Me.nmuTestUpdate.Size = New System.Drawing.Size(232, 22)
        Me.nmuTestUpdate.Text = "Test Internetupdate"
        '
        'mnuReportViewer
        '
        Me.mnuReportViewer.Name = "mnuReportViewer"
        Me.mnuReportViewer.Size = New System.Drawing.Size(232, 22)
        Me.mnuReportViewer.Text = "Report Viewer"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(229, 6)
        '
        'mnuGenerate
        '
        Me.mnuGenerate.Name = "mnuGenerate"
        Me.mnuGenerate.Size = New System.Drawing.Size(232, 22)
        Me.mnuGenerate.Text = "Testdaten generieren"
        '
        'mnuDatabasePseudonymization
        '
        Me.mnuDatabasePseudonymization.Name = "mnuDatabasePseudonymization"
        Me.mnuDatabasePseudonymization.Size = New System.Drawing.Size(232, 22)
        Me.mnuDatabasePseudonymization.Text = "Datenbank pseudonymisieren"
        '
        'mnuDeleteCaseList
        '
        Me.mnuDeleteCaseList.Name = "mnuDeleteCaseList"
        Me.mnuDeleteCaseList.Size = New System.Drawing.Size(232, 22)
        Me.mnuDeleteCaseList.Text = "Fälle/Patienten löschen (Liste)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(229, 6)
        '
        'mnuResources
        '
        Me.mnuResources.Name = "mnuResources"
        Me.mnuResources.Size = New System.Drawing.Size(232, 22)
        Me.mnuResources.Text = "Resourcen verschlüsseln"
        Me.mnuResources.Visible = False
        '
        'mnuLanguage
        '
        Me.mnuLanguage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLanguages, Me.mnuLanguages3, Me.mnuLanguages2})
        Me.mnuLanguage.Name = "mnuLanguage"
        Me.mnuLanguage.Size = New System.Drawing.Size(68, 20)
        Me.mnuLanguage.Text = "&Sprachen"
        '
        'mnuLanguages
        '
        Me.mnuLanguages.Name = "mnuLanguages"
        Me.mnuLanguages.Size = New System.Drawing.Size(199, 22)
        Me.mnuLanguages.Text = "Spracheinstellung"
        '
        'mnuLanguages3
        '
        Me.mnuLanguages3.Name = "mnuLanguages3"
        Me.mnuLanguages3.Size = New System.Drawing.Size(199, 22)
        Me.mnuLanguages3.Text = "Sprachdatenbank füllen"
        '
        'mnuLanguages2
        '
        Me.mnuLanguages2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.coActualLanguage})
        Me.mnuLanguages2.Name = "mnuLanguages2"
        Me.mnuLanguages2.Size = New System.Drawing.Size(199, 22)
        Me.mnuLanguages2.Text = "Sprachauswahl"
        '
        'coActualLanguage
        '
        Me.coActualLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.coActualLanguage.Name = "coActualLanguage"
        Me.coActualLanguage.Size = New System.Drawing.Size(121, 23)
        '
        'mnuIvdkDocumentation
        '
        Me.mnuIvdkDocumentation.Name = "mnuIvdkDocumentation"
        Me.mnuIvdkDocumentation.Size = New System.Drawing.Size(81, 20)
        Me.mnuIvdkDocumentation.Text = "D&okumente"
        '
        'mnuExtra
        '
        Me.mnuExtra.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOptions, Me.ToolStripSeparator3, Me.mnuTestProtocol, Me.mnuDkgUpdate, Me.mnuTransfer, Me.mnuQM, Me.mnuViewBasic, Me.mnuAnamnese2, Me.mnuTattoo, Me.mnuAdditionalQuestions2, Me.mnuPrintBackImage, Me.mnuAllergyPass})
        Me.mnuExtra.Name = "mnuExtra"
        Me.mnuExtra.Size = New System.Drawing.Size(49, 20)
        Me.mnuExtra.Text = "&Extras"
        '
        'mnuOptions
        '
        Me.mnuOptions.Image = CType(resources.GetObject("mnuOptions.Image"), System.Drawing.Image)
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(194, 22)
        Me.mnuOptions.Text = "Optionen"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(191, 6)
        '
        'mnuTestProtocol
        '
        Me.mnuTestProtocol.Name = "mnuTestProtocol"
        Me.mnuTestProtocol.Size = New System.Drawing.Size(194, 22)
        Me.mnuTestProtocol.Text = "Testprotokoll Formular"
        '
        'mnuDkgUpdate
        '
        Me.mnuDkgUpdate.Name = "mnuDkgUpdate"
        Me.mnuDkgUpdate.Size = New System.Drawing.Size(194, 22)
        Me.mnuDkgUpdate.Text = "DKG Testreihenupdate"
        '
        'mnuTransfer
        '
        Me.mnuTransfer.Name = "mnuTransfer"
        Me.mnuTransfer.Size = New System.Drawing.Size(194, 22)
        Me.mnuTransfer.Text = "Datenübertragung"
        '
        'mnuQM
        '
        Me.mnuQM.Name = "mnuQM"
        Me.mnuQM.Size = New System.Drawing.Size(194, 22)
        Me.mnuQM.Text = "Qualitätskontrolle"
        '
        'mnuViewBasic
        '
        Me.mnuViewBasic.Name = "mnuViewBasic"
        Me.mnuViewBasic.Size = New System.Drawing.Size(194, 22)
        Me.mnuViewBasic.Text = "Berichte und Listen"
        '
        'mnuAnamnese2
        '
        Me.mnuAnamnese2.Name = "mnuAnamnese2"
        Me.mnuAnamnese2.Size = New System.Drawing.Size(194, 22)
        Me.mnuAnamnese2.Text = "Erweiterte Anamnese"
        '
        'mnuTattoo
        '
        Me.mnuTattoo.Name = "mnuTattoo"
        Me.mnuTattoo.Size = New System.Drawing.Size(194, 22)
        Me.mnuTattoo.Text = "Tattoo Zusatzfragen"
        '
        'mnuAdditionalQuestions2
        '
        Me.mnuAdditionalQuestions2.Name = "mnuAdditionalQuestions2"
        Me.mnuAdditionalQuestions2.Size = New System.Drawing.Size(194, 22)
        Me.mnuAdditionalQuestions2.Text = "Zusatzfragen"
        '
        'mnuPrintBackImage
        '
        Me.mnuPrintBackImage.Image = CType(resources.GetObject("mnuPrintBackImage.Image"), System.Drawing.Image)
        Me.mnuPrintBackImage.Name = "mnuPrintBackImage"
        Me.mnuPrintBackImage.Size = New System.Drawing.Size(194, 22)
        Me.mnuPrintBackImage.Text = "Rückengrafik drucken"
        '
        'mnuAllergyPass
        '
        Me.mnuAllergyPass.Name = "mnuAllergyPass"
        Me.mnuAllergyPass.Size = New System.Drawing.Size(194, 22)
        Me.mnuAllergyPass.Text = "Allergiepass erstellen"
        Me.mnuAllergyPass.Visible = False
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpMain, Me.mnuContact, Me.mnuHelpVideo, Me.mnuChangeLog, Me.mnuUpdate, Me.mnuDbUpdate, Me.ToolStripSeparator2, Me.mnuErrorLog, Me.mnuTelemetry, Me.mnuSystem, Me.mnuUserPermission, Me.mnuSeparator0, Me.mnuLicense, Me.mnuContributors, Me.mnuAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Hilfe"
        '
        'mnuHelpMain
        '
        Me.mnuHelpMain.Image = CType(resources.GetObject("mnuHelpMain.Image"), System.Drawing.Image)
        Me.mnuHelpMain.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuHelpMain.Name = "mnuHelpMain"
        Me.mnuHelpMain.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelpMain.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpMain.Text = "&Handbuch"
        '
        'mnuContact
        '
        Me.mnuContact.Image = CType(resources.GetObject("mnuContact.Image"), System.Drawing.Image)
        Me.mnuContact.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuContact.Name = "mnuContact"
        Me.mnuContact.Size = New System.Drawing.Size(204, 22)
        Me.mnuContact.Text = "&Kontakt und Support"
        '
        'mnuHelpVideo
        '
        Me.mnuHelpVideo.Image = CType(resources.GetObject("mnuHelpVideo.Image"), System.Drawing.Image)
        Me.mnuHelpVideo.Name = "mnuHelpVideo"
        Me.mnuHelpVideo.Size = New System.Drawing.Size(204, 22)
        Me.mnuHelpVideo.Text = "Videotutorials"
        '
        'mnuChangeLog
        '
        Me.mnuChangeLog.Image = CType(resources.GetObject("mnuChangeLog.Image"), System.Drawing.Image)
        Me.mnuChangeLog.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuChangeLog.Name = "mnuChangeLog"
        Me.mnuChangeLog.Size = New System.Drawing.Size(204, 22)
        Me.mnuChangeLog.Text = "&Änderungsprotokoll"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.Image = CType(resources.GetObject("mnuUpdate.Image"), System.Drawing.Image)
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(204, 22)
        Me.mnuUpdate.Text = "&Internetupdate"
        '
        'mnuDbUpdate
        '
        Me.mnuDbUpdate.Image = CType(resources.GetObject("mnuDbUpdate.Image"), System.Drawing.Image)
        Me.mnuDbUpdate.Name = "mnuDbUpdate"
        Me.mnuDbUpdate.Size = New System.Drawing.Size(204, 22)
        Me.mnuDbUpdate.Text = "Datenbankupdate"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(201, 6)
        '
        'mnuErrorLog
        '
        Me.mnuErrorLog.Image = CType(resources.GetObject("mnuErrorLog.Image"), System.Drawing.Image)
        Me.mnuErrorLog.Name = "mnuErrorLog"
        Me.mnuErrorLog.Size = New System.Drawing.Size(204, 22)
        Me.mnuErrorLog.Text = "Fehlerprotokoll"
        '
        'mnuTelemetry
        '
        Me.mnuTelemetry.Image = CType(resources.GetObject("mnuTelemetry.Image"), System.Drawing.Image)
        Me.mnuTelemetry.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuTelemetry.Name = "mnuTelemetry"
        Me.mnuTelemetry.Size = New System.Drawing.Size(204, 22)
        Me.mnuTelemetry.Text = "Telemetrie"
        '
        'mnuSystem
        '
        Me.mnuSystem.Image = CType(resources.GetObject("mnuSystem.Image"), System.Drawing.Image)
        Me.mnuSystem.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.mnuSystem.Name = "mnuSystem"
        Me.mnuSystem.Size = New System.Drawing.Size(204, 22)
        Me.mnuSystem.Text = "&Systeminformation"
        '
        'mnuUserPermission
        '
        Me.mnuUserPermission.Image = CType(resources.GetObject("mnuUserPermission.Image"), System.Drawing.Image)
        Me.mnuUserPermission.Name = "mnuUserPermission"
        Me.mnuUserPermission.Size = New System.Drawing.Size(204, 22)
        Me.mnuUserPermission.Text = "Benutzerberechtigungen"
        '
        'mnuSeparator0
        '
        Me.mnuSeparator0.Name = "mnuSeparator0"
        Me.mnuSeparator0.Size = New System.Drawing.Size(201, 6)
        '
        'mnuLicense
        '
        Me.mnuLicense.Image = CType(resources.GetObject("mnuLicense.Image"), System.Drawing.Image)
        Me.mnuLicense.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuLicense.Name = "mnuLicense"
        Me.mnuLicense.Size = New System.Drawing.Size(204, 22)
        Me.mnuLicense.Text = "&Fremdlizenzen"
        '
        'mnuContributors
        '
        Me.mnuContributors.Image = CType(resources.GetObject("mnuContributors.Image"), System.Drawing.Image)
        Me.mnuContributors.Name = "mnuContributors"
        Me.mnuContributors.Size = New System.Drawing.Size(204, 22)
        Me.mnuContributors.Text = "&Mitwirkende"
        '
        'mnuAbout
        '
        Me.mnuAbout.Image = CType(resources.GetObject("mnuAbout.Image"), System.Drawing.Image)
        Me.mnuAbout.ImageTransparentColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.mnuAbout.Name = "mnuAbout"
        Me.mnuAbout.Size = New System.Drawing.Size(204, 22)
        Me.mnuAbout.Text = "&Über"
        '
        'tssStatus
        '
        Me.tssStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.prbStat, Me.lbStat2, Me.lbStat, Me.lbHistoric})
        Me.tssStatus.Location = New System.Drawing.Point(0, 623)
        Me.tssStatus.Name = "tssStatus"
        Me.tssStatus.Size = New System.Drawing.Size(915, 24)
        Me.tssStatus.TabIndex = 2
        Me.tssStatus.Text = "StatusStrip1"
        '
        'prbStat
        '
        Me.prbStat.Name = "prbStat"
        Me.prbStat.Size = New System.Drawing.Size(117, 18)
        Me.prbStat.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        '
        'lbStat2
        '
        Me.lbStat2.Name = "lbStat2"
        Me.lbStat2.Size = New System.Drawing.Size(45, 19)
        Me.lbStat2.Text = "Status2"
        '
        'lbStat
        '
        Me.lbStat.Name = "lbStat"
        Me.lbStat.Size = New System.Drawing.Size(39, 19)
        Me.lbStat.Text = "Status"
        '
        'lbHistoric
        '
        Me.lbHistoric.ForeColor = System.Drawing.Color.Red
        Me.lbHistoric.Name = "lbHistoric"
        Me.lbHistoric.Size = New System.Drawing.Size(100, 19)
        Me.lbHistoric.Text = "Historische Daten"
        '
        'tscMain
        '
        '
        'tscMain.ContentPanel
        '
        Me.tscMain.ContentPanel.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tscMain.ContentPanel.Size = New System.Drawing.Size(915, 574)
        Me.tscMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tscMain.Location = New System.Drawing.Point(0, 24)
        Me.tscMain.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tscMain.Name = "tscMain"
        Me.tscMain.Size = New System.Drawing.Size(915, 599)
        Me.tscMain.TabIndex = 3
        Me.tscMain.Text = "ToolStripContainer1"
        '
        'fbdDatabaseBackup
        '
        Me.fbdDatabaseBackup.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'timerTimerStart
        '
        Me.timerTimerStart.Interval = 1
        '
        'ofdLoad
        '
        Me.ofdLoad.Title = "Auswahl Datendatei"
        '
        'bgwImport
        '
        '
        'bgwBackup
        '
        '
        'dtTimer
        '
        Me.dtTimer.Interval = 10000
        '
        'fbdDirectory
        '
        Me.fbdDirectory.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'dtTimerChangeLanguage
        '
        '
        'bgwClean
        '
        '
        'ofdSave
        '
        Me.ofdSave.Title = "Auswahl Datendatei"
        '
        'bgwPseudonymization
        '
        '
        'bgwNotActual
        '
        '
        'bgwClearOldDkgBackupDBs
        '
        '
        'WinAlldat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(915, 647)
        Me.Controls.Add(Me.tscMain)
        Me.Controls.Add(Me.tssStatus)
        Me.Controls.Add(Me.mnuMenu)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MinimumSize = New System.Drawing.Size(866, 634)
        Me.Name = "WinAlldat"
        Me.Text = "WinAlldat"
        Me.mnuMenu.ResumeLayout(False)
        Me.mnuMenu.PerformLayout()
        Me.tssStatus.ResumeLayout(False)
        Me.tssStatus.PerformLayout()
        Me.tscMain.ResumeLayout(False)
        Me.tscMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


End Class
