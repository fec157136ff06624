' Handles the main form's function keys and its database menu commands. ProcessCmdKey claims F12,
' F11, F9 and F8 for a window screenshot, a borderless full-window toggle, the launch-log viewer
' and a counted dialog, and hands every other key to the base form. The copy handlers build a
' second DB_Connection for a SQLite file, an Access file or a user-chosen SQL Server. They pass
' it, with the current tConnection and scripts read from resources, to a CopyDatabase dialog. The
' export handlers write the whole database, one file per table, or the two log tables through
' Database dump methods, and one variant then empties those log tables. The handlers share form
' state: tConnection, oOptions, oLanguage for translated captions, nStyle for dialog styling,
' bNorvivex and the read-only-install path rule.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Reflection.Assembly
Imports System.IO
Imports System.IO.StringReader
Imports System.Collections.Generic
Imports System.Net.Dns
Imports System.Net.Mail
Imports System.Net.Mime
Imports System.Management
Imports cynedex.Directorys
Imports cynedex.Functions
Imports cynedex.DB_Connection.eDatabaseType

Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Intercepts F12, F11, F9 and F8 before any focused control sees them. For these four keys the
    ''' function returns True, which tells Windows Forms the key was handled. Any other key goes to
    ''' the base implementation, and its answer is returned.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F12
                Using Sd As New SaveFileDialog
                    Dim sText As String
                    sText = Me.Text
                    ' The caption becomes the program name plus the case text only for the
                    ' capture, and is restored afterwards from sText. This way both the saved
                    ' image and the dialog title carry the case instead of the normal title.
                    Me.Text = "WinAlldat " & Me.frmWadCase.coCase.Text
                    ' Collapses runs of spaces one pair at a time until none remain. For example,
                    ' three spaces become two after the first pass and one after the second, which
                    ' is why a single Replace is not enough.
                    While Me.Text.IndexOf("  ") > -1
                        Me.Text = Me.Text.Replace("  ", " ")
                    End While
                    ' The patient control is hidden and DoEvents lets the form repaint before the
                    ' screen copy below, so that field is left out of the image. It is made
                    ' visible again only after the save dialog closes.
                    Me.frmWadCase.coPatient.Visible = False
                    Application.DoEvents()
                    Sd.Title = Me.Text & " " & Me.oLanguage.CT("als Bild speichern")
                    Sd.Filter = "PNG (*.png)|*.png"
                    ' The proposed name is the cleaned caption, an underscore, today's ISO date
                    ' with its dashes removed, and ".png". FilenameRemoveWrongChar is given an
                    ' empty replacement string.
                    Sd.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    ' On a read-only install with a global path set, the dialog starts in that
                    ' path; otherwise it starts in the program's base directory. SaveBackupPath
                    ' applies the same rule to the options file.
                    If Me.bReadOnlyInstall = True AndAlso (Not String.IsNullOrWhiteSpace(sGlobalPath)) Then
                        Sd.InitialDirectory = Me.sGlobalPath
                    Else
                        Sd.InitialDirectory = Directorys.GetBaseDirectory()
                    End If
                    ' The window's client area is copied from the screen before the save dialog
                    ' opens, so the dialog itself never appears in the image (Mono's DrawToBitmap
                    ' draws no child controls).
                    Using Bi As New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height)
                        Using G As Graphics = Graphics.FromImage(Bi)
                            G.CopyFromScreen(Me.PointToScreen(Point.Empty), Point.Empty, Bi.Size)
                        End Using
                        ' Only an OK result writes the file; cancelling discards the bitmap.
                        ' Either way, the caption and the patient control are restored below.
                        If Sd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            Bi.Save(Sd.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                    Me.Text = sText
                    Me.frmWadCase.coPatient.Visible = True
                    Application.DoEvents()
                End Using
            Case Keys.F11
                ' Toggles between a sizable window and a borderless maximized one. nWindowsState
                ' remembers the state before going borderless: 2 when the window was maximized, 1
                ' otherwise, so the next press can return to that state.
                If Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable Then
                    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                    ' A window that is already maximized is set to Normal first. This makes the
                    ' Maximized assignment below a real state change, so the window is laid out
                    ' again without its border.
                    If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                        Me.nWindowsState = 2
                    Else
                        Me.nWindowsState = 1
                    End If
                    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
                Else
                    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
                    ' Any value other than 2, including the initial value when the window was
                    ' never made borderless, restores a Normal window.
                    If Me.nWindowsState = 2 Then
                        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
                    Else
                        Me.WindowState = System.Windows.Forms.FormWindowState.Normal
                    End If
                End If
            Case Keys.F9
                ' Shows the launch-timer log text in a modal viewer, captioned with the launch-log
                ' menu item's text.
                Using W As New WadTextViewer(sStartTimerLog, mnuLaunchLog.Text, True, Me.oLanguage.Style)
                    W.ShowDialog()
                End Using
            Case Keys.F8
                ' Counts presses: the first four raise the counter from 0 to 4. The fifth finds it
                ' at 4, resets it to 0 and opens the dialog, so the dialog appears on every fifth
                ' F8.
                If Me.nEastereggCount < 4 Then
                    Me.nEastereggCount += 1
                Else
                    Me.nEastereggCount = 0
                    Using o As New Easteregg
                        o.ShowDialog()
                    End Using
                End If
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        ' Reached only by the four handled keys, marking them as consumed.
        Return True
    End Function

    Private Sub mnuAllergyPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAllergyPass.Click
    End Sub

    ''' <summary>
    ''' Stores the backup path in oOptions, then rewrites the whole options file from oOptions with
    ''' one Name/Value row per entry.
    ''' </summary>
    Private Sub SaveBackupPath(ByVal sDatabaseBackupPath As String)
        Try
            ' Removing first keeps Add from failing on an existing key. Any exception from either
            ' call is swallowed, and the file is still written with whatever oOptions then holds.
            Me.oOptions.Remove("BackupPath")
            Me.oOptions.Add("BackupPath", sDatabaseBackupPath)
        Catch
        End Try
        Using Db As New Database
            Using Dt As System.Data.DataTable = Db.GetDataSet.Tables.Add("Option")
                Db.DataTableName = "Options"
                Dt.Columns.Add("Name", GetType(System.String))
                Dt.Columns.Add("Value", GetType(System.String))
                ' Each value is written as its ToString text, so non-string options become strings
                ' in the file.
                For Each K As KeyValuePair(Of String, Object) In Me.oOptions
                    Dt.Rows.Add(K.Key, K.Value.ToString)
                Next
                ' Uses the same location rule as the screenshot dialog: the global path on a
                ' read-only install when it is set, otherwise the base directory.
                If Me.bReadOnlyInstall = True AndAlso (Not String.IsNullOrWhiteSpace(sGlobalPath)) Then
                    Db.WriteXMLData(System.IO.Path.Combine(Me.sGlobalPath, "WinAlldatOptions.ini"))
                Else
                    Db.WriteXMLData(System.IO.Path.Combine(Directorys.GetBaseDirectory(), "WinAlldatOptions.ini"))
                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Opens the database test dialog for the current backend. When the database password is the
    ''' user login, it first rebuilds the connection with the entered credentials.
    ''' </summary>
    Private Sub mnuDbTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDbTest.Click
        Dim nStat As Integer
        ' The status number follows the active backend with this precedence: NORVIVEX, then SQL
        ' Server, then SQLite, then Access.
        If Me.bNorvivex Then
            nStat = nNorvivexStat
        ElseIf bForceSqlServer Then
            nStat = nSqlServerStat
        ElseIf bForceSQLite Then
            nStat = nSQLiteStat
        Else
            nStat = nAccessStat
        End If
        ' When the user login doubles as the database password, the login dialog returns a string
        ' array. Its first two entries go to InitConnection and are also passed on to the test
        ' dialog.
        If Me.bUserLoginIsDbPass Then
            Using L As New Login(Me.nStyle)
                If Me.bEnhancedSecurity Then L.EnhancedSecurity()
                Dim sLogin() As String
                sLogin = L.ShowDialog
                Me.InitConnection(sLogin(0), sLogin(1))
                If Me.bNorvivex Then
                    ' Only NORVIVEX installs pass an AboutNorvivex instance; all others pass
                    ' Nothing.
                    Dim oAboutForm As New AboutNorvivex("", False, Me.nNorvivexStat)
                    Using D As New WadDbTest(Me.bNorvivex, tConnection, Me.sDbPath, Me.sServer, sLogin(0), sLogin(1), nStat, Me.oOptions, oAboutForm)
                        D.ShowDialog()
                    End Using
                Else
                    Using D As New WadDbTest(Me.bNorvivex, tConnection, Me.sDbPath, Me.sServer, sLogin(0), sLogin(1), nStat, Me.oOptions, Nothing)
                        D.ShowDialog()
                    End Using
                End If
            End Using
        Else
            ' Without the login option, the connection is rebuilt with empty strings and the test
            ' dialog gets Nothing for both credential arguments.
            Me.InitConnection("", "")
            If Me.bNorvivex Then
                Dim oAboutForm As New AboutNorvivex("", False, Me.nNorvivexStat)
                Using D As New WadDbTest(Me.bNorvivex, tConnection, Me.sDbPath, Me.sServer, Nothing, Nothing, nStat, Me.oOptions, oAboutForm)
                    D.ShowDialog()
                End Using
            Else
                Using D As New WadDbTest(Me.bNorvivex, tConnection, Me.sDbPath, Me.sServer, Nothing, Nothing, nStat, Me.oOptions, Nothing)
                    D.ShowDialog()
                End Using
            End If
        End If
    End Sub

    Private Sub mnuTelemetry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTelemetry.Click
        ' The third argument is True when TestCreateTablePermission reports False for the current
        ' connection. This tells the telemetry dialog whether table creation is permitted.
        Using frmTelemetry As New WadTelemetry(tConnection, Me.oOptions, WadFunctions.TestCreateTablePermission(tConnection) = False)
            frmTelemetry.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Copies the current database into a SQLite file the user picks. The proposed name is the base
    ''' name with ".db3" in the database folder.
    ''' </summary>
    Private Sub mnuSQLite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSQLite.Click
        Me.ofdSave.Filter = "SQLite (*.db3)|*.db3|" & Me.oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        Me.ofdSave.Title = Me.oLanguage.CT("Auswahl Datendatei")
        Me.ofdSave.FileName = IO.Path.Combine(Me.sDatabasePath, Me.sBaseName & ".db3")
        Me.ofdSave.InitialDirectory = Me.sDatabasePath
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The target connection asks for logging, transactions and creation of the file, and
            ' reuses the current connection's error log path.
            Dim tConnectionx As New DB_Connection
            tConnectionx.sDataSource = Me.ofdSave.FileName
            tConnectionx.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
            tConnectionx.bTrustedConnection = False
            tConnectionx.bLog = True
            tConnectionx.bTransaction = True
            tConnectionx.bCreateDatabaseFile = True
            tConnectionx.sErrorLogPath = Me.tConnection.sErrorLogPath
            Dim Col As Color
            ' The alternating row colour comes from the stored option as an integer ARGB value.
            ' Without that option, a pale yellow, RGB 254/254/216, is used; the Access and SQL
            ' Server copies use the same fallback.
            If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
                Col = Color.FromArgb(CInt(Me.oOptions("AlternatingRowsColor")))
            Else
                Col = Color.FromArgb(254, 254, 216)
            End If
            Dim rm As New System.Resources.ResourceManager("cynedex.Text", Me.GetType.Assembly)
            ' Both script arguments come from the "cynedex.Text" resources. Each named entry's
            ' text is passed through Crypt.Base64DecodeBinary and then Crypt.DecompressString
            ' before reaching CopyDatabase: here the "SQLite" entry first and the "DbUpdate" entry
            ' second.
            Using cp As New CopyDatabase(Me.tConnection, tConnectionx, Crypt.DecompressString(Crypt.Base64DecodeBinary(rm.GetObject("SQLite").ToString), False), Crypt.DecompressString(Crypt.Base64DecodeBinary(rm.GetObject("DbUpdate").ToString), False), Col, Me.nStyle, False)
                cp.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Copies the current database into an Access file, .mdb or .accdb. It chooses an OLE DB
    ''' provider from the extension and creates the file if it does not exist.
    ''' </summary>
    Private Sub mnuAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAccess.Click
        Me.ofdSave.Filter = "Access (*.mdb)|*.mdb|Access " & Me.oLanguage.CT("neues Format") & " (*.accdb)|*.accdb"
        Me.ofdSave.Title = Me.oLanguage.CT("Auswahl Datendatei")
        Me.ofdSave.FileName = IO.Path.Combine(Me.sDatabasePath, Me.sBaseName & ".mdb")
        Me.ofdSave.InitialDirectory = Me.sDatabasePath
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim tConnectionx As New DB_Connection
            tConnectionx.sDataSource = Me.ofdSave.FileName
            tConnectionx.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
            tConnectionx.bTrustedConnection = False
            tConnectionx.bLog = True
            tConnectionx.bTransaction = True
            tConnectionx.bCreateDatabaseFile = True
            tConnectionx.sErrorLogPath = Me.tConnection.sErrorLogPath
            ' On the Core framework, the target connection runs without transactions.
            If Functions.IsCoreFramework = True Then tConnectionx.bTransaction = False
            ' The extension is lower-cased first, so "X.MDB" counts as .mdb. Every other
            ' extension, not only .accdb, asks for the provider with the second argument True. A
            ' blank provider string leaves sProvider unchanged.
            If Files.GetFileExtension(tConnectionx.sDataSource).ToLower = ".mdb" Then
                Dim sProvider As String = Functions.GetOLEDBProviderString(Me.bForceJet40, False)
                If Not String.IsNullOrWhiteSpace(sProvider) Then
                    tConnectionx.sProvider = sProvider
                End If
            Else
                Dim sProvider As String = Functions.GetOLEDBProviderString(Me.bForceJet40, True)
                If Not String.IsNullOrWhiteSpace(sProvider) Then
                    tConnectionx.sProvider = sProvider
                End If
            End If
            ' Stops with an error message when no provider is set, before any file is created or
            ' copied.
            If String.IsNullOrWhiteSpace(tConnectionx.sProvider) Then
                MessageBox.Show(Me.oLanguage.CT("Kein Access Treiber installiert!"), Me.oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End If
            Dim Col As Color
            If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
                Col = Color.FromArgb(CInt(Me.oOptions("AlternatingRowsColor")))
            Else
                Col = Color.FromArgb(254, 254, 216)
            End If
            Dim rm As New System.Resources.ResourceManager("cynedex.Text", Me.GetType.Assembly)
            ' A new file is created in the format matching its extension and receives the "Access"
            ' resource script. An existing file gets an empty first script, so only the copy and
            ' the "DbUpdate" script are applied to it.
            If Not Files.ExistFile(tConnectionx.sDataSource) Then
                If Files.GetFileExtension(tConnectionx.sDataSource).ToLower = ".mdb" Then
                    Database.CreateAccessDatabase(tConnectionx.sDataSource, False, "")
                Else
                    Database.CreateAccessDatabase(tConnectionx.sDataSource, True, "")
                End If
                Using cp As New CopyDatabase(Me.tConnection, tConnectionx, Crypt.DecompressString(Crypt.Base64DecodeBinary(rm.GetObject("Access").ToString), False), Crypt.DecompressString(Crypt.Base64DecodeBinary(rm.GetObject("DbUpdate").ToString), False), Col, Me.nStyle, False)
                    cp.ShowDialog()
                End Using
            Else
                Using cp As New CopyDatabase(Me.tConnection, tConnectionx, "", Crypt.DecompressString(Crypt.Base64DecodeBinary(rm.GetObject("DbUpdate").ToString), False), Col, Me.nStyle, False)
                    cp.ShowDialog()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the current database to a SQL Server chosen in the server login dialog. Nothing
    ''' happens unless that dialog returns OK.
    ''' </summary>
    Private Sub mnuSQLServer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSQLServer.Click
        Using Lg As New ServerLogin(Me.nStyle)
            If Lg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim tConnectionx As New DB_Connection
                tConnectionx.sDataSource = ""
                ' The configured database name takes precedence; otherwise the target name depends
                ' on the NORVIVEX setting.
                If Not String.IsNullOrWhiteSpace(Me.sDbName) Then
                    tConnectionx.sDatabase = Me.sDbName
                Else
                    If Me.bNorvivex Then
                        tConnectionx.sDatabase = "WinAlldatNORVIVEX"
                    Else
                        tConnectionx.sDatabase = "WinAlldatAldatra"
                    End If
                End If
                tConnectionx.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                tConnectionx.bLog = True
                tConnectionx.bTransaction = True
                tConnectionx.sErrorLogPath = Me.tConnection.sErrorLogPath
                ' Integrated security clears the user and password fields; otherwise the entered
                ' values are used.
                tConnectionx.bTrustedConnection = Lg.cbIS.Checked
                tConnectionx.sServer = Lg.coServer.Text
                If tConnectionx.bTrustedConnection = False Then
                    tConnectionx.sUserId = Lg.dfUser.Text
                    tConnectionx.sPassword = Lg.dfPassword.Text
                Else
                    tConnectionx.sUserId = ""
                    tConnectionx.sPassword = ""
                End If
                ' These flags are only ever set to True here; unchecked boxes leave the new
                ' connection's defaults in place.
                If Lg.cbEncrypt.Checked Then tConnectionx.bEncrypt = True
                If Lg.cbTrustServerCertificate.Checked Then tConnectionx.bTrustServerCertificate = True
                Dim Col As Color
                If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
                    Col = Color.FromArgb(CInt(Me.oOptions("AlternatingRowsColor")))
                Else
                    Col = Color.FromArgb(254, 254, 216)
                End If
                Dim rm As New System.Resources.ResourceManager("cynedex.Text", Me.GetType.Assembly)
                ' The server script is the "SQLServer" resource entry, read the same way as the
                ' SQLite and Access scripts. Its database names are then rewritten below.
                Dim sSql As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(rm.GetObject("SQLServer").ToString), False)
                If Not String.IsNullOrWhiteSpace(Me.sDbName) Then
                    ' Bracket-quotes the configured name and doubles any "]" so it stays one
                    ' identifier, e.g. a]b becomes [a]]b]. The match includes the closing bracket,
                    ' so "[WinAlldatAldatraReport]" is not touched here.
                    sSql = sSql.Replace("[WinAlldatAldatra]", "[" & Me.sDbName.Replace("]", "]]") & "]")
                End If
                ' If a database name was set above, "[WinAlldatAldatra]" is already gone, so only
                ' the report database name is rewritten here.
                If Me.bNorvivex Then
                    sSql = sSql.Replace("[WinAlldatAldatra]", "[WinAlldatNORVIVEX]").Replace("[WinAlldatAldatraReport]", "[WinAlldatNORVIVEXReport]")
                End If
                ' CopyDatabase receives the rewritten script, with the "DbUpdate" resource text as
                ' the second script.
                Using cp As New CopyDatabase(Me.tConnection, tConnectionx, sSql, Crypt.DecompressString(Crypt.Base64DecodeBinary(rm.GetObject("DbUpdate").ToString), False), Col, Me.nStyle, False)
                    cp.ShowDialog()
                End Using
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Dumps the whole database into one file the user picks, in SQL Server syntax, and then shows
    ''' a saved message.
    ''' </summary>
    Private Sub mnuText_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuText.Click
        Me.ofdSave.Filter = "SQL (*.sql)|*.sql|" & Me.oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & Me.oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        Me.ofdSave.Title = Me.oLanguage.CT("Auswahl Datendatei")
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Using Db As New Database(Me.tConnection, "")
                Db.SQLDump(Me.ofdSave.FileName, "[]", False, True, True, True, Database.eDatabaseType.DB_SQL_SERVER, True, Nothing, False, False, False)
            End Using
            MessageBox.Show(Me.oLanguage.CT("Datei gespeichert!"), Me.oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Writes one text file per table into the chosen folder, each named after its table with
    ''' ".txt".
    ''' </summary>
    Private Sub mnuTextSeparat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTextSeparat.Click
        If Me.fbdDirectory.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim stables() As String = Nothing
            Using Db As New Database(Me.tConnection, "")
                ' stables starts as Nothing and is filled by GetTables. If it stays Nothing, or if
                ' GetTables or any dump throws, the Catch branch takes over.
                Db.GetTables(stables, False)
                Try
                    For Each sTable As String In stables
                        ' Single quotes are removed from each name before it is used as the file
                        ' name and table filter; for example, "'T1'" becomes "T1".
                        sTable = sTable.Replace("'", "")
                        Db.SQLDump(IO.Path.Combine(Me.fbdDirectory.SelectedPath, sTable & ".txt"), "[]", False, True, True, False, Database.eDatabaseType.DB_SQL_SERVER, True, New String() {sTable}, False, False, False)
                    Next
                Catch
                    ' The fallback takes its table list from WadFunctions.GetOdbcTableList and
                    ' starts again from the first table, so files written before the failure are
                    ' produced again. Exceptions raised here are not caught.
                    stables = WadFunctions.GetOdbcTableList(Me.GetType.Assembly)
                    For Each sTable As String In stables
                        sTable = sTable.Replace("'", "")
                        Db.SQLDump(IO.Path.Combine(Me.fbdDirectory.SelectedPath, sTable & ".txt"), "[]", False, True, True, False, Database.eDatabaseType.DB_SQL_SERVER, True, New String() {sTable}, False, False, False)
                    Next
                End Try
            End Using
            MessageBox.Show(Me.oLanguage.CT("Datenexport abgeschlossen!"), Me.oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Exports the TRANSACTION_LOG and USER_LOG tables into one file, with a newline between the
    ''' two dumps, and leaves the database unchanged.
    ''' </summary>
    Private Sub mnuHfgExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHfgExport.Click
        Me.ofdSave.Filter = "SQL (*.sql)|*.sql|" & Me.oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & Me.oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        Me.ofdSave.Title = Me.oLanguage.CT("Auswahl Datendatei")
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sSql As String
            Using Db As New Database(Me.tConnection, "")
                ' Access connections dump with the Access type and the final flag True. Every
                ' other backend uses the SQL Server type and False.
                Select Case Me.tConnection.nDatabaseTypeIndex
                    Case DB_Connection.eDatabaseType.DB_ACCESS
                        sSql = Db.SQLDumpTable("SELECT [SQL], OLD_VALUES, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM TRANSACTION_LOG", "TRANSACTION_LOG", "[]", False, True, True, Database.eDatabaseType.DB_ACCESS, False, False, False, True) & Environment.NewLine
                        sSql &= Db.SQLDumpTable("SELECT USER_NAME, WIN_USER_NAME, COMPUTER_NAME, USER_ROLL, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM USER_LOG", "USER_LOG", "[]", False, True, True, Database.eDatabaseType.DB_ACCESS, False, False, False, True)
                    Case Else
                        sSql = Db.SQLDumpTable("SELECT [SQL], OLD_VALUES, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM TRANSACTION_LOG", "TRANSACTION_LOG", "[]", False, True, True, Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False) & Environment.NewLine
                        sSql &= Db.SQLDumpTable("SELECT USER_NAME, WIN_USER_NAME, COMPUTER_NAME, USER_ROLL, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM USER_LOG", "USER_LOG", "[]", False, True, True, Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False)
                End Select
            End Using
            ' The result of WriteStringToFile decides which message appears.
            Using Rw As New ReadWrite(Me.ofdSave.FileName)
                If Rw.WriteStringToFile(sSql) = True Then
                    MessageBox.Show(Me.oLanguage.CT("Datei gespeichert!"), Me.oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(Me.oLanguage.CT("Datei konnte nicht gespeichert werden!"), Me.oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Performs the same export as mnuHfgExport_Click, then empties both log tables.
    ''' </summary>
    Private Sub mnuHfgExportAndDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHfgExportAndDelete.Click
        Me.ofdSave.Filter = "SQL (*.sql)|*.sql|" & Me.oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & Me.oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        Me.ofdSave.Title = Me.oLanguage.CT("Auswahl Datendatei")
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim sSql As String
            Using Db As New Database(Me.tConnection, "")
                Select Case Me.tConnection.nDatabaseTypeIndex
                    Case DB_Connection.eDatabaseType.DB_ACCESS
                        sSql = Db.SQLDumpTable("SELECT [SQL], OLD_VALUES, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM TRANSACTION_LOG", "TRANSACTION_LOG", "[]", False, True, True, Database.eDatabaseType.DB_ACCESS, False, False, False, True) & Environment.NewLine
                        sSql &= Db.SQLDumpTable("SELECT USER_NAME, WIN_USER_NAME, COMPUTER_NAME, USER_ROLL, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM USER_LOG", "USER_LOG", "[]", False, True, True, Database.eDatabaseType.DB_ACCESS, False, False, False, True)
                    Case Else
                        sSql = Db.SQLDumpTable("SELECT [SQL], OLD_VALUES, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM TRANSACTION_LOG", "TRANSACTION_LOG", "[]", False, True, True, Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False) & Environment.NewLine
                        sSql &= Db.SQLDumpTable("SELECT USER_NAME, WIN_USER_NAME, COMPUTER_NAME, USER_ROLL, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED FROM USER_LOG", "USER_LOG", "[]", False, True, True, Database.eDatabaseType.DB_SQL_SERVER, False, False, False, False)
                End Select
                ' The file is written while Db is still open, so the deletes below use the same
                ' Database object.
                Using Rw As New ReadWrite(Me.ofdSave.FileName)
                    If Rw.WriteStringToFile(sSql) = True Then
                        ' Deletion runs only after the file write reports success; a failed write
                        ' leaves both tables intact.
                        Db.ExecuteSql("DELETE FROM TRANSACTION_LOG")
                        Db.ExecuteSql("DELETE FROM USER_LOG")
                        MessageBox.Show(Me.oLanguage.CT("Datei gespeichert!"), Me.oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(Me.oLanguage.CT("Datei konnte nicht gespeichert werden!"), Me.oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End Using
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Runs UpdateDb(True) only when table creation is permitted. Otherwise it shows a message
    ''' titled with the menu caption minus its "&amp;" accelerator, so "&amp;Update" would show as
    ''' "Update".
    ''' </summary>
    Private Sub mnuDbUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDbUpdate.Click
        If WadFunctions.TestCreateTablePermission(tConnection) = False Then
            MessageBox.Show(Me.oLanguage.CT("Sie haben nicht genügend Berechtigungen auf der Datenbank um diese Programmfunktion auszuführen! Wenden Sie sich zur Ausführung dieser Programmfunktion an die für Sie zuständige IT Abteilung!"), Me.mnuDbUpdate.Text.Replace("&", ""), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        UpdateDb(True)
    End Sub

    ''' <summary>
    ''' Opens a non-modal SQL editor over a set of named connections. The set always includes the
    ''' main database, adds a report database on SQL Server, and adds two SQLite files from the base
    ''' directory when they exist.
    ''' </summary>
    Private Sub mnuDbEditor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDbEditor.Click
        Dim db As New Dictionary(Of String, DB_Connection)
        db.Add("WinAlldat", Me.tConnection)
        ' The report entry uses tConnection with its database name set to the report database that
        ' bNorvivex selects.
        If Me.tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
            Dim tc As DB_Connection = Me.tConnection
            If Me.bNorvivex Then
                tc.sDatabase = "WinAlldatNorvivexReport"
            Else
                tc.sDatabase = "WinAlldatAldatraReport"
            End If
            db.Add("WinAlldatReport", tc)
        End If
        If Files.ExistFile(IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexrep.db3")) = True Then
            Dim tConnectionx As New DB_Connection
            tConnectionx.sDataSource = IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexrep.db3")
            tConnectionx.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
            db.Add("CyneDexRep", tConnectionx)
        End If
        If Files.ExistFile(IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")) = True Then
            Dim tConnectionx As New DB_Connection
            tConnectionx.sDataSource = IO.Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")
            tConnectionx.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
            db.Add("Language", tConnectionx)
        End If
        Dim ses As SmallSqlEditor
        ' Without the colour option, the editor is given Nothing for the colour.
        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            ses = New SmallSqlEditor(db, Color.FromArgb(CInt(Me.oOptions("AlternatingRowsColor"))), Me.nStyle)
        Else
            ses = New SmallSqlEditor(db, Nothing, Me.nStyle)
        End If
        ' Show is used rather than ShowDialog, so the editor stays open beside the main form and
        ' this method returns at once.
        ses.Show()
    End Sub

    ''' <summary>
    ''' Opens the pseudonymization dialog with a value taken from nAdmin.
    ''' </summary>
    Private Sub mnuDatabasePseudonymization2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDatabasePseudonymization2.Click
        Dim Ps As Integer = 1
        ' Any nAdmin of 0 or below becomes 1; for example, 0 gives 1 and 3 stays 3.
        If Me.nAdmin > 0 Then
            Ps = Me.nAdmin
        End If
        Using Pz As New WadPseudonymization(Me.tConnection, Me.oOptions, Ps, Me.bForceJet40, Me.bEnhancedSecurity)
            Pz.ShowDialog()
        End Using
    End Sub
End Class
