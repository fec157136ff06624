<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WinAlldat
    Inherits System.Windows.Forms.Form

    Private nAccessStat As Integer
    Private nSqlServerStat As Integer
    Private nNorvivexStat As Integer
    Private nSQLiteStat As Integer
    Private bLog As Boolean
    Private bLoad As Boolean
    Private bCLog As Boolean
    Private oLanguage As Language
    Private nAdmin As Integer
    Private bForceODBC As Boolean
    Private bForceSQLite As Boolean
    Private bForceSqlServer As Boolean
    Private bForceDB2 As Boolean
    Private bForceJet40 As Boolean
    Private bForceInternetUpdate As Boolean
    Private bNorvivex As Boolean
    Private bRepairDatabase As Boolean
    Private tConnection As DB_Connection
    Private oOptions As Dictionary(Of String, Object)
    Private sBaseName As String
    Private sServer As String
    Private sDbPath As String
    Private bDbName As Boolean
    Private sDbName As String
    Private sTitleStore As String
    Private sDatabasePath As String
    Private sGlobalPath As String
    Private bGlobalPath As Boolean
    Private sUser As String
    Private frmWait As Wait
    Private bBreak As Boolean
    Private bFirst As Boolean
    Private dicDocumentationFiles As Dictionary(Of String, Object)
    Private oHandler As List(Of Object)
    Private oLogging As WadLogging
    Private bUserLoginIsDbPass As Boolean
    Private sIntranetFolder As String
    Private nWindowsState As Integer
    Private bShowList As Boolean
    Private bRemoveRepairDatabase As Boolean
    Private oProcess As Process
    Private sOutput As String
    Private sPseudonymizationError As String
    Private sErrorAccessPath As String
    Private bCloseForm As Boolean
    Private bImportEnd As Boolean
    Private tTruecrypt As TRUECRYPT
    Private sTruecrypt As String
    Private bAlvarelCopy As Boolean
    Private bDbTest As Boolean
    Private nEastereggCount As Integer
    Private bNoLanguage As Boolean
    Private bDbUpdate As Boolean
    Private bLocalDbAdmin As Boolean
    Private bLocalImportExportAdmin As Boolean
    Private bLocalLanguageAdmin As Boolean
    Private tAlvarelConnection As DB_Connection
    Private sBackupPath As String
    Private bBackup As Boolean
    Private bBackupPath As Boolean
    Private sBackupPwd As String
    Private bBackupPwd As Boolean
    Private bLanguage As Boolean
    Private sLanguage As String
    Private bLanguageId As Boolean
    Private bFtpTransferName As Boolean
    Private sFtpTransferName As String
    Private bPatientCountry As Boolean
    Private sPatientCountry As String
    Private nStyle As Integer
    Private bForceLogin As Boolean
    Private dicExtendedGender As Dictionary(Of String, String)
    Private bExtendedGender As Boolean
    Private bLocalReport As Boolean
    Private bVersion As Boolean
    Private sVersion As String
    Private bSystemInfo As Boolean
    Private sExtendedCommandLine As String
    Private bReadOnlyInstall As Boolean
    Private bExistDirectoryConnection As Boolean
    Private oStartTimer As xxlTimer
    Private sStartTimerLog As String
    Private bFW4Update As Boolean
    Private bDataExportNoQM As Boolean
    Private bKisCaseId As Boolean
    Private bEnhancedSecurity As Boolean
    Private bEncrypt As Boolean
    Private bTrustServerCertificate As Boolean
    Private bEncryptValue As Boolean
    Private bTrustServerCertificateValue As Boolean
    Private bNoDB As Boolean
    Private nStartTimerLogFinish As Integer
    Private nStartTimerLogFinishMax As Integer
    Friend WithEvents mnuMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLicense As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSystem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator0 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewCase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPatient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewPatient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditPatient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnamese As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestblock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBlockPatient As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBlock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlainText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReaction As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nuRelevance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocumentation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuUtilities As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestblock2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteCase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListOfTestsubstances As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRelationshipTR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdditionalQuestions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAccessAuthorization As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLanguage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLanguages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLanguages2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents coActualLanguage As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents mnuExtra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAdditionalQuestions2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintBackImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents tscMain As System.Windows.Forms.ToolStripContainer
    Friend WithEvents mnuPrintTest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintRelevance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintProtocol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrintFindings As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents oPrintDocument As System.Drawing.Printing.PrintDocument

    Private components As System.ComponentModel.IContainer
    Friend WithEvents fbdDatabaseBackup As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents timerTimerStart As System.Windows.Forms.Timer
    Friend WithEvents lbStat As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuRepairDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofdLoad As System.Windows.Forms.OpenFileDialog
    Friend WithEvents bgwImport As System.ComponentModel.BackgroundWorker
    Friend WithEvents bgwBackup As System.ComponentModel.BackgroundWorker
    Friend WithEvents prbStat As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents lbStat2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mnuTestblock3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBackupDB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAlvarelUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTransfer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpVideo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListOfBlocks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtTimer As System.Windows.Forms.Timer
    Friend WithEvents mnuTestblock4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbdDirectory As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents mnuAldatraDocumentation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuChangeLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuViewBasic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListOfBlockTestsubstances As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDoubleTesting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dtTimerChangeLanguage As System.Windows.Forms.Timer
    Friend WithEvents mnuLanguages3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAllergyPass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAnamnese2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwClean As System.ComponentModel.BackgroundWorker
    Friend WithEvents mnuDbTest As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTelemetry As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSQLite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSQLServer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTextSeparat As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAccess As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHfgExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHfgExportAndDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuTattoo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDbUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDbEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwPseudonymization As System.ComponentModel.BackgroundWorker
    Friend WithEvents mnuDatabasePseudonymization2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDKGUpdateAccesstoSQLite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDublicatePatients As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbHistoric As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuErrorLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTestProtocol As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bgwNotActual As System.ComponentModel.BackgroundWorker
    Friend WithEvents mnuCheckDatabaseIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRepairDatabaseIntegrity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDecompressDirectory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShrinkfile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShrinkDatabase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRepairDatabaseIntegrity2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUserPermission As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuListOfTestsubstancesWithPatients As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIntern As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCrashProgram As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGenerate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDatabasePseudonymization As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuResources As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteCaseList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLaunchLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents nmuTestUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQmCase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuContributors As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportViewer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bgwClearOldDkgBackupDBs As System.ComponentModel.BackgroundWorker
End Class
