Imports System.Data.Odbc
Imports System.Data.Common
Imports System.IO
Imports System.Net.Mail
Imports System.Security.Permissions
Imports System.Runtime.Serialization.Formatters.Binary

Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks that the nine DKG tables exist or can be created. It then brings the dkgUpdate.db3
    ''' copies in the base directory, the global path and the database path into step by copying the
    ''' newer file over the older one. Finally it opens the update dialog on the newest file. If the
    ''' database lacks a table and the connection has no table-create rights, it stops before
    ''' touching any file.
    ''' </summary>
    Private Sub DkgUpdate()
        'Tabellen Lesen!
        Dim bCloseOldTestSeries As Boolean
        Dim bNewTestSeries As Boolean
        Dim bTestSeriesNotUsed As Boolean
        Dim bSortedTestSubstances As Boolean
        Dim bBlockDkg As Boolean
        Dim bBlockSubstDkg As Boolean
        Dim bSubstanceDkg As Boolean
        Dim bTestSubstDkg As Boolean
        Dim bNewUniqueTestSubstanceId As Boolean
        ' The Using block only lists tables, and it is disposed before any file work starts.
        Using dbDb As New Database(tConnection, "")
            Dim sAllTables() As String = Nothing
            dbDb.GetTables(sAllTables, False)
            For Each sTable As String In sAllTables
                ' Names are lowercased and stripped of single quotes before matching, so a listed
                ' 'tblBlockDkg' with quotes still counts as present.
                If sTable.ToLower().Replace("'", "") = "tblcloseoldtestseriesdkg" Then bCloseOldTestSeries = True
                If sTable.ToLower().Replace("'", "") = "tblnewtestseriesdkg" Then bNewTestSeries = True
                If sTable.ToLower().Replace("'", "") = "tbltestseriesnotuseddkg" Then bTestSeriesNotUsed = True
                If sTable.ToLower().Replace("'", "") = "tblsortedtestsubstances" Then bSortedTestSubstances = True
                If sTable.ToLower().Replace("'", "") = "tblblockdkg" Then bBlockDkg = True
                If sTable.ToLower().Replace("'", "") = "tblblocksubstdkg" Then bBlockSubstDkg = True
                If sTable.ToLower().Replace("'", "") = "tblsubstancedkg" Then bSubstanceDkg = True
                If sTable.ToLower().Replace("'", "") = "tbltestsubstdkg" Then bTestSubstDkg = True
                If sTable.ToLower().Replace("'", "") = "tblnewuniquetestsubstanceid" Then bNewUniqueTestSubstanceId = True
            Next
            ' The permission test runs only when at least one of the nine tables is missing. When
            ' all of them exist, no create rights are needed.
            If bCloseOldTestSeries = False OrElse bNewTestSeries = False OrElse bTestSeriesNotUsed = False OrElse bNewUniqueTestSubstanceId = False OrElse bSortedTestSubstances = False OrElse bBlockDkg = False OrElse bBlockSubstDkg = False OrElse bSubstanceDkg = False OrElse bTestSubstDkg = False Then
                If WadFunctions.TestCreateTablePermission(tConnection) = False Then
                    MessageBox.Show(oLanguage.CT("Sie haben nicht die Berechtigung Tabellen auf der Datenbank anzulegen! Wenden Sie sich zur Ausführung dieser Programmfunktion an die für Sie zuständige IT Abteilung!"), mnuDkgUpdate.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
        End Using

        ' Leftover dkgUpdate.mdb files are removed from the base directory and the global path. A
        ' failed delete is ignored, and the update still goes on with the .db3 files.
        If Files.ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.mdb")) Then
            Try
                Files.DeleteFile(System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.mdb"))
            Catch
            End Try
        End If
        If String.IsNullOrWhiteSpace(sGlobalPath) = False Then
            If Files.ExistFile(System.IO.Path.Combine(sGlobalPath, "dkgUpdate.mdb")) Then
                Try
                    Files.DeleteFile(System.IO.Path.Combine(sGlobalPath, "dkgUpdate.mdb"))
                Catch
                End Try
            End If
        End If
        ' An empty string means no file was found at that place. It excludes that place from every
        ' comparison and choice below.
        Dim sLocalVersion As String = ""
        Dim sGlobalVersion As String = ""
        Dim sDbVersion As String = ""
        If Files.ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3")) Then
            sLocalVersion = GetDKGVersion(System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3"))
        End If
        If String.IsNullOrWhiteSpace(sGlobalPath) = False Then
            If Files.ExistFile(System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3")) Then
                sGlobalVersion = GetDKGVersion(System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"))
            End If
        End If
        ' The database path is skipped when it equals the global path, so one folder is never
        ' compared with itself and sDbVersion stays empty.
        If String.IsNullOrWhiteSpace(sDatabasePath) = False AndAlso sDatabasePath <> sGlobalPath Then
            If Files.ExistFile(System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3")) Then
                sDbVersion = GetDKGVersion(System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"))
            End If
        End If
        ' Each pair with both versions known is synced by copying the newer file over the older
        ' one. The three version variables are not re-read after a copy, so every later comparison
        ' still uses the values read at the start. Equal versions copy nothing.
        If String.IsNullOrWhiteSpace(sLocalVersion) = False AndAlso String.IsNullOrWhiteSpace(sGlobalVersion) = False Then
            ' Versions are compared as strings. This orders them correctly only while all of them
            ' share the same fixed-width, year-first layout.
            If sGlobalVersion > sLocalVersion Then
                Files.CopyFile(System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3"), True)
            ElseIf sLocalVersion > sGlobalVersion Then
                Files.CopyFile(System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3"), System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), True)
            End If
        End If
        If String.IsNullOrWhiteSpace(sLocalVersion) = False AndAlso String.IsNullOrWhiteSpace(sDbVersion) = False Then
            If sDbVersion > sLocalVersion Then
                Files.CopyFile(System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3"), True)
            ElseIf sLocalVersion > sDbVersion Then
                Files.CopyFile(System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3"), System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), True)
            End If
        End If
        If String.IsNullOrWhiteSpace(sGlobalVersion) = False AndAlso String.IsNullOrWhiteSpace(sDbVersion) = False Then
            If sGlobalVersion > sDbVersion Then
                Files.CopyFile(System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), True)
            ElseIf sDbVersion > sGlobalVersion Then
                Files.CopyFile(System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), True)
            End If
        End If

        ' The dialog gets the newest of the known files. When all three are known, ties go to the
        ' base directory first, then the global path, then the database path. With two known, base
        ' wins a tie over global, base over database, and database over global. sDatabasePath is
        ' always passed as the fourth argument, whichever file is chosen.
        If String.IsNullOrWhiteSpace(sLocalVersion) = False AndAlso String.IsNullOrWhiteSpace(sGlobalVersion) = False AndAlso String.IsNullOrWhiteSpace(sDbVersion) = False Then
            If sLocalVersion >= sGlobalVersion AndAlso sLocalVersion >= sDbVersion Then
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            ElseIf sGlobalVersion >= sLocalVersion AndAlso sGlobalVersion >= sDbVersion Then
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            Else
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            End If
        ElseIf String.IsNullOrWhiteSpace(sLocalVersion) = False AndAlso String.IsNullOrWhiteSpace(sGlobalVersion) = False Then
            If sLocalVersion >= sGlobalVersion Then
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            Else
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            End If
        ElseIf String.IsNullOrWhiteSpace(sLocalVersion) = False AndAlso String.IsNullOrWhiteSpace(sDbVersion) = False Then
            If sLocalVersion >= sDbVersion Then
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(Directorys.GetBaseDirectory(), "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            Else
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            End If
        ElseIf String.IsNullOrWhiteSpace(sGlobalVersion) = False AndAlso String.IsNullOrWhiteSpace(sDbVersion) = False Then
            If sDbVersion >= sGlobalVersion Then
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            Else
                Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                    dkgUpdate.ShowDialog()
                End Using
            End If
        ElseIf String.IsNullOrWhiteSpace(sLocalVersion) = False Then
            ' Only one location holds a file, so that file is used as it is.
            Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(Directorys.GetBaseDirectory(), "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                dkgUpdate.ShowDialog()
            End Using
        ElseIf String.IsNullOrWhiteSpace(sGlobalVersion) = False Then
            Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sGlobalPath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                dkgUpdate.ShowDialog()
            End Using
        ElseIf String.IsNullOrWhiteSpace(sDbVersion) = False Then
            Using dkgUpdate As New WadDkgUpdate(tConnection, oOptions, System.IO.Path.Combine(sDatabasePath, "dkgUpdate.db3"), sDatabasePath, bNorvivex)
                dkgUpdate.ShowDialog()
            End Using
        Else
            ' This is reached only when none of the three places yields a version.
            MessageBox.Show(oLanguage.CT("Kein DKG Update gefunden! Bitte aktualisieren Sie CyneDex!"), oLanguage.CT("DKG Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Opens the given file as an SQLite database and reads the first column of the first row of
    ''' ldate from tblLogBookDKG, converted by String2ISODate. The result starts as an empty string,
    ''' and DkgUpdate treats an empty result as no file.
    ''' </summary>
    Private Function GetDKGVersion(ByVal sDatabaseFile As String) As String
        GetDKGVersion = ""
        Dim tConnect As New DB_Connection
        Dim sValues() As String = Nothing
        tConnect.sDataSource = sDatabaseFile
        ' A fresh connection is built for the file, so the main tConnection is left untouched.
        ' Only the error log path is shared with it.
        tConnect.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tConnect.bTrustedConnection = False
        tConnect.sErrorLogPath = tConnection.sErrorLogPath
        Using dbLoad As New Database(tConnect, "")
            dbLoad.DataTableName = "tblLogBookDKG"
            ' The query has no ORDER BY, so with several rows the value read is from whichever row
            ' the database returns first.
            dbLoad.SqlDataSet("SELECT ldate FROM tblLogBookDKG")
            dbLoad.GetDataRow(sValues, 0)
            GetDKGVersion = DateAndTime.String2ISODate(sValues(0))
        End Using
    End Function
    ''' <summary>
    ''' With a = 1 the divisor is 2 Mod 4 = 2, and i becomes 1 \ 2 = 0. With a = 2 the divisor is 4
    ''' Mod 4 = 0, so the integer division throws DivideByZeroException and the loop never reaches a
    ''' = 3.
    ''' </summary>
    Private Sub CrashProgram()
        Dim i As Integer = 1
        For a As Integer = 1 To 4
            i \= (a + a) Mod 4
        Next
    End Sub
    ''' <summary>
    ''' Opens the error log viewer modally on the current connection and options.
    ''' </summary>
    Private Sub mnuErrorLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuErrorLog.Click
        Using ErrorLog As New WadErrorLog(tConnection, oOptions)
            ErrorLog.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Checks for a newer program build. If one exists and the user agrees, it fetches cynedex.zip,
    ''' unpacks it into the Update folder, logs the update and hands over to the updater through
    ''' NewVersion. It returns True only on that path; every refusal, error or missing update
    ''' returns False. bForceUpdate installs even when the server version is not newer, and bSilence
    ''' skips the confirmation, the case save and the no-update message.
    ''' </summary>
    Private Function Internetupdate(ByVal bForceUpdate As Boolean, ByVal bSilence As Boolean) As Boolean
        Dim bForce As Boolean = bForceUpdate
        Dim sLastError As String = ""
        Dim sLocalVersion() As String
        ' sVersion, when set, overrides the assembly's ProductVersion as the local version. Either
        ' one is split into dot-separated parts for the comparison below.
        If String.IsNullOrWhiteSpace(sVersion) = False Then
            sLocalVersion = sVersion.Split(".")
        Else
            sLocalVersion = Application.ProductVersion.Split(".")
        End If
        Try
            Dim sUpdateURI As String = WadFunctions.GetUpdateUrl(bNorvivex, bFW4Update, False)
            Dim sServerVersion As String
            Using fFile As New ReadWrite
                ' An empty sIntranetFolder selects the web source. Otherwise version.txt and
                ' cynedex.zip are read from that folder.
                If String.IsNullOrWhiteSpace(sIntranetFolder) Then
                    Dim sProxy As String = ""
                    Dim iProxyPort As Integer = 80
                    ' Proxy settings come from the options. A ProxyPort that is not an integer
                    ' falls back to 80.
                    If oOptions.ContainsKey("Proxy") = True Then sProxy = oOptions.Item("Proxy").ToString
                    If oOptions.ContainsKey("ProxyPort") = True Then
                        Try
                            iProxyPort = Convert.ToInt32(oOptions.Item("ProxyPort").ToString)
                        Catch
                            iProxyPort = 80
                        End Try
                    End If
                    sServerVersion = fFile.ReadURLToString(sUpdateURI & "version.txt", sProxy, iProxyPort, "").Trim
                    ' Any error from the first URL triggers one retry against the URL GetUpdateUrl
                    ' returns for True. LastError is cleared first, so sLastError reflects only
                    ' the retry.
                    If String.IsNullOrWhiteSpace(fFile.LastError) = False Then
                        fFile.LastError = ""
                        sUpdateURI = WadFunctions.GetUpdateUrl(bNorvivex, bFW4Update, True)
                        sServerVersion = fFile.ReadURLToString(sUpdateURI & "version.txt", sProxy, iProxyPort, "").Trim
                    End If
                Else
                    If Files.ExistFile(System.IO.Path.Combine(sIntranetFolder, "version.txt")) = False Then
                        MessageBox.Show(oLanguage.CT("Versionsdatei") & " " & System.IO.Path.Combine(sIntranetFolder, "version.txt") & " nicht gefunden!", oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return False
                    End If
                    sServerVersion = fFile.ReadFileToString(System.IO.Path.Combine(sIntranetFolder, "version.txt")).Trim
                End If
                ' The read error is kept after the reader is disposed. It decides which message is
                ' shown when no usable version came back.
                sLastError = fFile.LastError
            End Using
            ' A usable server version has to contain a dot. An empty or dotless value goes to the
            ' error messages at the end.
            If String.IsNullOrWhiteSpace(sServerVersion) = False AndAlso sServerVersion.Contains(".") Then
                Dim aVersion() As String = sServerVersion.Split(".")
                ' Exactly four parts, each an integer, are required. Otherwise the invalid-file
                ' message names the URL or intranet path that was read.
                If aVersion.Length <> 4 Then
                    If String.IsNullOrWhiteSpace(sIntranetFolder) Then
                        MessageBox.Show(oLanguage.CT("Ungültige Versionsdatei") & " " & sUpdateURI & "version.txt", oLanguage.CT("CyneDex Update") & " !", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(oLanguage.CT("Ungültige Versionsdatei") & " " & System.IO.Path.Combine(sIntranetFolder, "version.txt") & " !", oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    Return False
                End If
                For n As Integer = 0 To 3
                    If Functions.IsInteger(aVersion(n)) = False Then
                        If String.IsNullOrWhiteSpace(sIntranetFolder) Then
                            MessageBox.Show(oLanguage.CT("Ungültige Versionsdatei") & " " & sUpdateURI & "version.txt", oLanguage.CT("CyneDex Update") & " !", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Else
                            MessageBox.Show(oLanguage.CT("Ungültige Versionsdatei") & " " & System.IO.Path.Combine(sIntranetFolder, "version.txt") & " !", oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                        Return False
                    End If
                Next
                If bForce = True Or CInt(aVersion(0)) > CInt(sLocalVersion(0)) Or (CInt(aVersion(0)) = CInt(sLocalVersion(0)) And CInt(aVersion(1)) > CInt(sLocalVersion(1))) Or (CInt(aVersion(0)) = CInt(sLocalVersion(0)) And CInt(aVersion(1)) = CInt(sLocalVersion(1)) And CInt(aVersion(2)) > CInt(sLocalVersion(2))) Or (CInt(aVersion(0)) = CInt(sLocalVersion(0)) And CInt(aVersion(1)) = CInt(sLocalVersion(1)) And CInt(aVersion(2)) = CInt(sLocalVersion(2)) And CInt(aVersion(3)) > CInt(sLocalVersion(3))) Then
                    ' The default button is Cancel, and any answer but OK ends without changes.
                    If bSilence = False AndAlso MessageBox.Show(oLanguage.CT("Eine neue Version") & " (" & sServerVersion & ") " & oLanguage.CT("ist vorhanden. Während der Installation wird das Programm neu gestartet, bestehende Eingaben werden dabei automatisch gespeichert!"), oLanguage.CT("CyneDex Update"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.OK Then
                        Return False
                    End If
                    If bSilence = False Then
                        ' The open case is saved before the download because the update restarts
                        ' the program.
                        Call frmWadCase.SaveCase()
                        Application.DoEvents()
                    End If
                    Dim sUpdatePath As String = System.IO.Path.Combine(Directorys.GetBaseDirectory, "Update")
                    Dim sFileName As String = "cynedex.zip"
                    ' A newly created Update folder is followed by 1001 DoEvents calls, which let
                    ' pending messages run before files are written there.
                    If Directorys.ExistFolder(sUpdatePath) = False Then
                        Directorys.CreateFolder(sUpdatePath)
                        For i As Integer = 0 To 1000
                            Application.DoEvents()
                        Next
                    End If
                    Dim wdDownload As WebDownload = Nothing
                    Dim bCopyResult As Boolean = False
                    If String.IsNullOrWhiteSpace(sIntranetFolder) Then
                        Dim sProxy As String = ""
                        Dim iProxyPort As Integer = 80
                        If oOptions.ContainsKey("Proxy") = True Then sProxy = oOptions.Item("Proxy").ToString
                        If oOptions.ContainsKey("ProxyPort") = True Then
                            Try
                                iProxyPort = Convert.ToInt32(oOptions.Item("ProxyPort").ToString)
                            Catch
                                iProxyPort = 80
                            End Try
                        End If
                        ' In the web case the download object is only created here; the transfer
                        ' runs when its dialog is shown below.
                        wdDownload = New WebDownload(sUpdateURI & sFileName, System.IO.Path.Combine(sUpdatePath, "cynedex.zip"), sProxy, iProxyPort)
                    Else
                        ' A failed intranet copy returns at once, so past this point the intranet
                        ' case always has bCopyResult True.
                        bCopyResult = Files.CopyFile(System.IO.Path.Combine(sIntranetFolder, "cynedex.zip"), System.IO.Path.Combine(sUpdatePath, "cynedex.zip"), True)
                        If bCopyResult = False Then
                            MessageBox.Show(oLanguage.CT("Fehler beim Kopieren der Datei!"), oLanguage.CT("CyneDex Intranet-Update"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                    End If
                    ' OrElse short-circuits, so the intranet case with a successful copy never
                    ' touches wdDownload. In the web case wdDownload was set above, so ShowDialog
                    ' runs only there and must return OK.
                    If (String.IsNullOrWhiteSpace(sIntranetFolder) = False AndAlso bCopyResult <> False) OrElse wdDownload.ShowDialog = DialogResult.OK Then
                        Try
                            ' The archive is unpacked into the Update folder, overwriting files
                            ' there. Any failure in unpacking, logging or NewVersion lands in the
                            ' Catch and shows the download error.
                            Crypt.DecompressFiles(System.IO.Path.Combine(sUpdatePath, "cynedex.zip"), sUpdatePath, True, "")
                            For i As Integer = 0 To 1000
                                Application.DoEvents()
                            Next
                            Using dbDb As New Database(tConnection, "tblTemp")
                                Dim sInsertDate As String = dbDb.SQLDateString(Date.Now)
                                ' The logbook row gets the current date, type U, and a text with
                                ' the new version and the computer name. Single quotes in that
                                ' text are doubled so the SQL literal stays intact.
                                Dim sSql As String = "INSERT INTO tblLogBookSys SELECT " & sInsertDate & " AS ldate, 'U' AS ltyp, "
                                sSql &= "'" & (oLanguage.CT("CyneDex Update auf Version") & " " & sServerVersion & " " & SystemInformation.ComputerName).Replace("'", "''") & "' AS ltext "
                                ' With the HFG option on, the statement is also written to the log
                                ' before it runs.
                                If oOptions.ContainsKey("HFG") = True AndAlso CBool(oOptions.Item("HFG")) = True Then oLogging.WriteLog(sSql, "-")
                                dbDb.ExecuteSql(sSql)
                            End Using

                            ' NewVersion receives the running assembly's ProductVersion, not the
                            ' server version, and ends the application after starting the updater.
                            NewVersion(Directorys.GetBaseDirectory, Application.ProductVersion)
                            If wdDownload IsNot Nothing Then wdDownload.Dispose()
                            Return True
                        Catch
                            MessageBox.Show(oLanguage.CT("Fehler beim Herunterladen der Datei!"), oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Else
                        MessageBox.Show(oLanguage.CT("Fehler beim Herunterladen der Datei!"), oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    ' This is reached after a failed download or unpack, and the download dialog
                    ' is disposed before False is returned.
                    If wdDownload IsNot Nothing Then wdDownload.Dispose()
                ElseIf bSilence = False Then
                    MessageBox.Show(oLanguage.CT("Keine neue Version von CyneDex vorhanden!"), oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ' Without a usable server version, a 404 in the web error gives a not-available
                ' message. Other web errors are shown as they are, and the intranet case reports a
                ' network failure.
                If String.IsNullOrWhiteSpace(sIntranetFolder) Then
                    If sLastError.IndexOf("404") > -1 Then
                        MessageBox.Show(oLanguage.CT("Zur Zeit steht kein CyneDex Update zur Verfügung oder der Server ist nicht erreichbar! Versuchen Sie es zu einem späteren Zeitpunkt!"), oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(sLastError, oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show(oLanguage.CT("Verbindung zum Netzwerk konnte nicht aufgebaut werden!"), oLanguage.CT("CyneDex Update"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            ' Any unexpected exception is shown in full, and the method returns False.
            MessageBox.Show("Internetupdate " & ex.ToString)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Starts the external updater from sPath with UseShellExecute and a hidden window, then closes
    ''' this application. The updater's arguments carry the program name, sVersion and the current
    ''' command line.
    ''' </summary>
    Private Sub NewVersion(ByVal sPath As String, ByVal sVersion As String)
        ' UpdateUpdate runs before the updater is chosen and started.
        UpdateUpdate()
        Try
            Dim sUpdateFile As String
            ' Mono and runtime major versions 2 or 3 use winalldatup.exe; any other runtime major
            ' version uses winalldatup4.exe.
            If Functions.IsMono Then
                sUpdateFile = "winalldatup.exe"
            Else
                Select Case Environment.Version.Major
                    Case 2, 3
                        sUpdateFile = "winalldatup.exe"
                    Case Else
                        sUpdateFile = "winalldatup4.exe"
                End Select
            End If
            Dim startInfo As New System.Diagnostics.ProcessStartInfo(System.IO.Path.Combine(sPath, sUpdateFile))
            startInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
            startInfo.UseShellExecute = True
            Dim sParameter = "CyneDex " & sVersion
            Dim bFirst As Boolean = True
            ' The first command-line element, the program's own name, is skipped, and -update is
            ' dropped in any letter case. Arguments containing spaces are wrapped in quotes. For
            ' example, the arguments -db and C:\My Data give CyneDex sVersion -db "C:\My Data"
            ' -clog.
            For Each sParam As String In Environment.GetCommandLineArgs
                If bFirst = True Then
                    bFirst = False
                Else
                    If sParam.ToLower <> "-update" Then sParameter &= " " & If(sParam.Contains(" "), """" & sParam & """", sParam)
                End If
            Next
            ' -clog is always appended last.
            sParameter &= " -clog"
            startInfo.Arguments = sParameter
            System.Diagnostics.Process.Start(startInfo)
            ' Exit follows Process.Start directly. If starting the updater throws, the Catch shows
            ' the error and the application stays open.
            Application.Exit()
        Catch ex As Exception
            MessageBox.Show("NewVersion " & ex.ToString)
        End Try
    End Sub

End Class
