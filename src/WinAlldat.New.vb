Imports System.IO
Imports System.Threading

Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches of the command line as ShowParams lists them (without the leading - or /). A switch
    ''' that takes a value reads the argument after it, unless that argument is a switch itself.
    ''' </summary>
    Private Shared ReadOnly asSwitches() As String = {"?", "x64", "sqlite", "sqlserver", "server", "globalpath", "dbpath", "jet", "norvivex", "languageid",
        "transfername", "log", "pass", "report", "fw4", "update", "dbupdate", "dbbackup", "dbbackuppass", "dbtest", "localreport", "extendedgender", "kiscaseid",
        "patientdefaultcountry", "systeminfo", "encrypt", "trustservercertificate", "nolanguage", "nolanguagetest", "localdbadmin",
        "localimportexportadmin", "locallanguageadmin", "telemetry", "dkgcopy", "te", "tv", "tk", "tp", "tl", "td", "repair", "clog"}

    ''' <summary>
    ''' Builds the main window in stages: timing and fields, then the command line, registry options
    ''' and language. After that comes either the switch list or login, then the unattended backup,
    ''' optional repair, connection test and optional update or test runs, and finally the case
    ''' panel. Each early exit sets bCloseForm and returns, so the constructor never closes the form
    ''' itself.
    ''' </summary>
    Public Sub New()
        ' Started first, so every later sStartTimerLog entry gives the time elapsed since
        ' construction began, InitializeComponent included.
        oStartTimer = New xxlTimer
        oStartTimer.Start()
        sStartTimerLog = "Start Sub New: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine

        InitializeComponent()

        ' oOptions is created empty here; the Style key is looked up in it only after
        ' ImportRegistry has run.
        oOptions = New Dictionary(Of String, Object)
        oHandler = New List(Of Object)
        dicDocumentationFiles = New Dictionary(Of String, Object)
        ' Created empty now and filled by InitConnection below; Login and WadCase receive this
        ' same object.
        tConnection = New DB_Connection
        sBaseName = "WinAlldat"
        ' InitConnection may later move sDatabasePath to the folder of sDbPath, of an ODBC file or
        ' to the global path.
        sDatabasePath = Directorys.GetBaseDirectory()
        ' Load, bgwNotActual and bgwClearOldDkgBackupDBs each count one finish; the last one stops
        ' the start timer.
        nStartTimerLogFinishMax = 2
        ' While bLoad is True, coActualLanguage_SelectedIndexChanged ignores changes, so
        ' PopulateLanguage can fill the combo box without starting a language switch.
        bLoad = True

        ' Attached before login and database work, so exceptions raised from here on reach these
        ' handlers.
        AddHandler Application.ThreadException, AddressOf CatchThreadException
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf SystemUnhandledException

        ' Must run before InitConnection, because flags such as bForceSQLite, sServer, sDbPath and
        ' bUserLoginIsDbPass decide the backend there.
        Dim bShowParams As Boolean = ReadCommandLine()
        ' A failed write test marks a read-only install, which sends the password file and error
        ' log to sGlobalPath when one is given.
        bReadOnlyInstall = Not Files.ReadWriteTest(Directorys.GetBaseDirectory())
        ImportRegistry()
        ' Without a Style key, nStyle keeps its current value; a non-numeric value makes
        ' Convert.ToInt32 throw.
        If oOptions.ContainsKey("Style") Then nStyle = Convert.ToInt32(oOptions("Style"))
        oLanguage = New Language
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        sStartTimerLog &= "Options: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine

        ' With -? the switch list is shown and startup stops before any connection or login.
        If bShowParams Then
            ShowParams(False)
            bCloseForm = True
            Return
        End If

        ' The password file lies beside the database, or in the global path of a read-only install.
        InitConnection("", "")
        If Not bBackupPath Then
            Dim sPasswordFile As String = Path.Combine(sDatabasePath, "cynedexpwd.ini")
            If bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then sPasswordFile = Path.Combine(sGlobalPath, "cynedexpwd.ini")
            Dim sTitle As String = Application.ProductName
            Using oLogin As New Login(tConnection, sTitle, sPasswordFile, nStyle)
                oLogin.NORVIVEX = bNorvivex
                If bEnhancedSecurity Then oLogin.EnhancedSecurity()
                ' The result is read by position: element 0 is parsed as the admin level and
                ' element 1 is the user name. With -pass, elements 1 and 2 also become the
                ' database user and password.
                Dim sLogin() As String = oLogin.ShowDialog()
                If Not oLogin.UserValidated Then
                    bCloseForm = True
                    Return
                End If
                nAdmin = CInt(sLogin(0))
                sUser = sLogin(1).Trim
                ' With -pass the connection is set up again with the login credentials, replacing
                ' the empty ones from the first call.
                If bUserLoginIsDbPass Then InitConnection(sLogin(1), sLogin(2))
            End Using
            sStartTimerLog &= "Login: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
        End If

        ' The unattended backup (-dbbackup) runs without login and ends the program when done.
        If bBackupPath Then
            ' Runs on the connection configured by InitConnection and skips the connection test
            ' below.
            Backup()
            Return
        End If

        ' -repair closes the connection and compacts the database before the connection is tested.
        If bRepairDatabase Then
            Using tDataBase As New Database(tConnection, "")
                tDataBase.CloseConnection()
                tDataBase.CompactDatabase()
            End Using
        End If

        Dim sError As String = ""
        ' On failure sError is shown and startup ends; oLogging is created only after a successful
        ' test.
        If Not TestConnection(sError) Then
            MessageBox.Show(sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            bCloseForm = True
            Return
        End If
        oLogging = New WadLogging(tConnection)
        sStartTimerLog &= "TestConnection: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine

        ' -dbupdate runs before the -dbtest check, so a test run sees the updated database;
        ' -dbtest then ends the program.
        If bDbUpdate Then UpdateDb(True)
        If bDbTest Then
            mnuDbTest_Click(Me, EventArgs.Empty)
            bCloseForm = True
            Return
        End If
        If bForceInternetUpdate Then Internetupdate(False, False)

        ' The case panel shares this form's connection, options and language objects and receives
        ' the running start timer and its log.
        frmWadCase = New WadCase(tConnection, oLanguage.GetZoomSetting(), oOptions, oLanguage, bExtendedGender, nAdmin, sPatientCountry, bKisCaseId, bEnhancedSecurity, oStartTimer, sStartTimerLog)
        frmWadCase.Dock = DockStyle.Fill
        tscMain.ContentPanel.Controls.Add(frmWadCase)
        ' The panel raises its start state (no case, not historic) in its constructor, before these
        ' handlers are attached, so the menus take that state here.
        EnableDisableMenues(False, False)
        mnuAdditionalQuestions2.Enabled = False
        lbHistoric.Visible = False

        ' Relabelling comes first, so sTitleStore keeps the translated title.
        oLanguage.FormChangeLanguage(Me, "")
        sTitleStore = Me.Text
        PopulateLanguage()
        ' The background cleanup is started only after the window is fully set up.
        bgwClearOldDkgBackupDBs.RunWorkerAsync()

        sStartTimerLog &= "End Sub New: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
    End Sub

    ''' <summary>
    ''' Reads the switches of the command line into their fields. A leading comma is dropped (an
    ''' older restart joined the arguments by " ,"). Returns True for -? (show the switches).
    ''' </summary>
    Private Function ReadCommandLine() As Boolean
        Dim bShowParams As Boolean = False
        Dim lstArgs As New List(Of String)
        ' Skip(1) drops the executable path. Each argument loses spaces and leading commas, e.g. "
        ' ,-log" becomes "-log"; arguments left empty are dropped.
        For Each sArg As String In Environment.GetCommandLineArgs().Skip(1)
            sArg = sArg.Trim.TrimStart(","c).Trim
            If Not String.IsNullOrEmpty(sArg) Then lstArgs.Add(sArg)
        Next
        ' Keeps the cleaned arguments joined by single spaces.
        sExtendedCommandLine = String.Join(" ", lstArgs)

        Dim i As Integer = 0
        ' The value after a switch, or "" when the next argument is a switch or there is none.
        Dim NextValue = Function() As String
                            If i + 1 < lstArgs.Count AndAlso Not IsSwitch(lstArgs(i + 1)) Then
                                i += 1
                                Return lstArgs(i)
                            End If
                            Return ""
                        End Function
        ' Unknown arguments are stepped over one at a time. A value taken by NextValue advances i,
        ' so the step at the end of the loop moves past it: "-server db01 -log" reads -server at
        ' 0, db01 at 1, then -log at 2.
        While i < lstArgs.Count
            If IsSwitch(lstArgs(i)) Then
                ' Substring(1) removes the - or /, and lower-casing makes "/SQLite" match
                ' "sqlite".
                Select Case lstArgs(i).Substring(1).ToLower
                    Case "?" : bShowParams = True
                    Case "sqlite" : bForceSQLite = True
                    Case "sqlserver" : bForceSqlServer = True
                    ' A switch without a value gets "", e.g. -server directly followed by -log.
                    Case "server" : sServer = NextValue()
                    Case "globalpath"
                        sGlobalPath = NextValue()
                        bGlobalPath = Not String.IsNullOrWhiteSpace(sGlobalPath)
                    Case "dbpath" : sDbPath = NextValue()
                    Case "jet" : bForceJet40 = True
                    Case "norvivex" : bNorvivex = True
                    Case "languageid"
                        sLanguage = NextValue()
                        bLanguage = Not String.IsNullOrWhiteSpace(sLanguage)
                    Case "transfername"
                        sFtpTransferName = NextValue()
                        bFtpTransferName = Not String.IsNullOrWhiteSpace(sFtpTransferName)
                    Case "log" : bLog = True
                    Case "pass" : bUserLoginIsDbPass = True
                    Case "report" : bShowList = True
                    Case "fw4" : bFW4Update = True
                    Case "update"
                        bForceInternetUpdate = True
                        Dim sFolder As String = NextValue()
                        ' Without a folder, sIntranetFolder keeps its current value.
                        If Not String.IsNullOrWhiteSpace(sFolder) Then sIntranetFolder = sFolder
                    Case "dbupdate" : bDbUpdate = True
                    Case "dbbackup"
                        ' The backup mode is switched on even when no path follows.
                        bBackupPath = True
                        sBackupPath = NextValue()
                    Case "dbbackuppass"
                        sBackupPwd = NextValue()
                        bBackupPwd = True
                    Case "dbtest" : bDbTest = True
                    Case "localreport" : bLocalReport = True
                    Case "extendedgender" : bExtendedGender = True
                    Case "kiscaseid" : bKisCaseId = True
                    Case "patientdefaultcountry"
                        sPatientCountry = NextValue()
                        bPatientCountry = Not String.IsNullOrWhiteSpace(sPatientCountry)
                    Case "systeminfo" : bSystemInfo = True
                    Case "encrypt"
                        bEncrypt = True
                        ' Only a value starting with f turns encryption off: "-encrypt false"
                        ' gives False, while "-encrypt" alone or "-encrypt yes" gives True.
                        bEncryptValue = Not NextValue().ToLower.StartsWith("f")
                    Case "trustservercertificate"
                        bTrustServerCertificate = True
                        bTrustServerCertificateValue = Not NextValue().ToLower.StartsWith("f")
                    Case "nolanguage" : bNoLanguage = True
                    Case "nolanguagetest" : bLanguageId = True
                    Case "localdbadmin" : bLocalDbAdmin = True
                    Case "localimportexportadmin" : bLocalImportExportAdmin = True
                    Case "locallanguageadmin" : bLocalLanguageAdmin = True
                    Case "dkgcopy" : bDkgCopy = True
                    ' bRemoveRepairDatabase makes the language restart leave -repair out, so the
                    ' new instance does not repair again.
                    Case "repair"
                        bRepairDatabase = True
                        bRemoveRepairDatabase = True
                    Case "clog" : bCLog = True
                End Select
            End If
            i += 1
        End While
        Return bShowParams
    End Function

    ''' <summary>
    ''' A lone "-" is not a switch, and only names in asSwitches count. Any other dashed text can be
    ''' taken as a value, so "-server -foo" sets sServer to "-foo".
    ''' </summary>
    Private Shared Function IsSwitch(ByVal sArg As String) As Boolean
        Return sArg.Length > 1 AndAlso (sArg.StartsWith("-") OrElse sArg.StartsWith("/")) AndAlso asSwitches.Contains(sArg.Substring(1).ToLower)
    End Function

End Class
