' Checks the database connection when the main form starts. If no case table can be read, it can
' create a SQL Server or SQLite database from an embedded script. It loads the option list from an
' XML options file, compacts or repairs the database, imports SQL script files on the bgwImport
' worker and writes backup archives on the bgwBackup worker. The methods share the form-wide
' oOptions list, the tConnection settings and flags such as bImportEnd. Each worker hands its
' outcome to its completion handler, as a "name|error" string for import and as a BGW_RESULT for
' backup. The backup completion handler ends the process when the run was started for automatic
' closing.
Imports cynedex.Crypt
Imports cynedex.Constants
Imports System.reflection
Imports cynedex.Functions
Imports cynedex.Files
Imports cynedex.Directorys
Imports cynedex.Arrays
Imports System.Text
Imports System.IO
Imports System.Threading.Thread
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Resources
Imports cynedex.WadFunctions
Imports cynedex.My.Resources
Imports System.Data
Imports System.Diagnostics

Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

#Region "Private Methoden"

#Region "Methoden allgemein"

    ''' <summary>
    ''' Returns True when a case table can be queried, setting the NORVIVEX, language and transfer
    ''' options to match it. If none is found, it may offer to create the database. sError gets the
    ''' last query error or a cancel message.
    ''' </summary>
    Private Function TestConnection(ByRef sError As String) As Boolean

        ' With bNoDB set, no query runs and the options stay as they are.
        If bNoDB Then Return True

        ' One Database object serves every probe below. SqlDataSet returns error text, and an
        ' empty or whitespace result means the query ran.
        Using tDB As Database = New Database(tConnection, "tblCaseALDATRA")
            Dim sSql As String
            Dim nLanguage As Integer

            If bNorvivex Then
                'Prüfen ob die Datenbank als NORVIVEX angelegt wurde
                sSql = "SELECT COUNT(1) FROM tblCaseNorvivex"
                ' In NORVIVEX mode only the NORVIVEX case table is probed. A COUNT without GROUP
                ' BY returns one row even for an empty table, so the test passes whenever the
                ' table can be read.
                sError = tDB.SqlDataSet(sSql)

                If String.IsNullOrWhiteSpace(sError) AndAlso tDB.DataRowCount > 0 Then
                    ' Every option update here uses Remove followed by Add, so the key ends up
                    ' holding only the new value.
                    oOptions.Remove("NORVIVEX")
                    oOptions.Add("NORVIVEX", True)

                    'Prüfen ob in welcher Sprache die Datenbank angelegt wurde
                    If Not String.IsNullOrWhiteSpace(sLanguage) Then
                        ' sLanguage is used only if it parses as an integer. Text such as "de"
                        ' leaves the earlier language value unchanged.
                        If Integer.TryParse(sLanguage, nLanguage) Then
                            oOptions.Remove("language")
                            oOptions.Add("language", nLanguage)
                        End If
                    End If

                    ' The transfer name sets both the FTP folder and the mail subject, so both
                    ' transfer routes use the same name.
                    If Not String.IsNullOrWhiteSpace(sFtpTransferName) Then
                        oOptions.Remove("FTPFolder")
                        oOptions.Add("FTPFolder", sFtpTransferName)
                        oOptions.Remove("SMTPSubject")
                        oOptions.Add("SMTPSubject", sFtpTransferName)
                    End If

                    Return True
                Else
                    ' The NORVIVEX table isn't reachable. The NORVIVEX option stays removed and control
                    ' falls through to the database creation offer.
                    oOptions.Remove("NORVIVEX")
                    ' Unless bLanguageId is set, the language is forced to 2001 before the
                    ' creation offer.
                    If Not bLanguageId Then
                        oOptions.Remove("language")
                        oOptions.Add("language", 2001)
                    End If
                End If
            Else
                ' Removing NORVIVEX here lets both checks below add it without a prior Remove.
                oOptions.Remove("NORVIVEX")

                'Prüfen ob die Datenbank nicht als NORVIVEX angelegt wurde
                sSql = "SELECT COUNT(1) FROM tblCaseALDATRA"
                ' In normal mode the ALDATRA table is probed first. If that fails, the NORVIVEX
                ' table is tried, so a database created for NORVIVEX is still accepted and
                ' switches the option to True.
                sError = tDB.SqlDataSet(sSql)

                If String.IsNullOrWhiteSpace(sError) AndAlso tDB.DataRowCount > 0 Then
                    If Not bLanguageId Then
                        oOptions.Remove("language")
                        oOptions.Add("language", 2001)
                    End If
                    oOptions.Add("NORVIVEX", False)
                    Return True
                End If

                'Prüfen ob die Datenbank als NORVIVEX angelegt wurde
                sSql = "SELECT COUNT(1) FROM tblCaseNorvivex"
                sError = tDB.SqlDataSet(sSql)

                If String.IsNullOrWhiteSpace(sError) AndAlso tDB.DataRowCount > 0 Then
                    oOptions.Add("NORVIVEX", True)

                    'Prüfen ob in welcher Sprache die Datenbank angelegt wurde
                    If bLanguage AndAlso Not String.IsNullOrWhiteSpace(sLanguage) Then
                        If Integer.TryParse(sLanguage, nLanguage) Then
                            oOptions.Remove("language")
                            oOptions.Add("language", nLanguage)
                        End If
                    End If

                    If Not String.IsNullOrWhiteSpace(sFtpTransferName) Then
                        oOptions.Remove("FTPFolder")
                        oOptions.Add("FTPFolder", sFtpTransferName)
                        oOptions.Remove("SMTPSubject")
                        oOptions.Add("SMTPSubject", sFtpTransferName)
                    End If

                    Return True
                End If
            End If

            ' Reached only when every probe failed. Creation is offered only when nAdmin is 0 and
            ' the type is SQL Server or SQLite. Any other type returns False, with sError holding
            ' the last probe's error.
            If Me.nAdmin = 0 AndAlso tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
                'Wenn kein Admin angemeldet wurde prüfen ob keine Datenbank vorhanden ist und gegebenenfalls eine erstellen

                Dim sDatabases() As String = Nothing
                Dim sStore As String

                ' The database name is saved and the connection is pointed at Master, so tDB2
                ' opens on Master rather than on the database that failed the probes. The saved
                ' name is put back in the Finally block and again after the Using block.
                sStore = tConnection.sDatabase
                tConnection.sDatabase = "Master"

                Using tDB2 As Database = New Database(tConnection, "tblCaseALDATRA")
                    tDB.ClearDataSet()
                    tDB.DataTableName = "tblPatient"
                    Try
                        ' The question is asked only if GetDatabases succeeds and returns at least
                        ' one name. Otherwise nothing is created and the function returns False.
                        If tDB2.GetDatabases(sDatabases) AndAlso sDatabases.Length > 0 Then
                            Dim sTitle As String
                            If bNorvivex Then
                                sTitle = "WinAlldatNorvivex"
                            Else
                                sTitle = "WinAlldatIvdk"
                            End If
                            If MessageBox.Show(oLanguage.CT("Datenbank anlegen?"), sTitle, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                                Dim sZip As String
                                Dim sScripting As String
                                ' The creation script is the "SQLServer" object of the
                                ' cynedex.Text resources, Base64-decoded and then decompressed
                                ' into text.
                                With New ResourceManager("cynedex.Text", Me.GetType().Assembly)
                                    sZip = .GetObject("SQLServer")
                                End With
                                sScripting = DecompressString(Base64DecodeBinary(sZip), False)
                                ' In NORVIVEX mode, the main and report database names are renamed in
                                ' the script. Only these exact CREATE and USE texts are replaced.
                                If bNorvivex Then
                                    sScripting = sScripting.Replace("CREATE DATABASE [WinAlldatAldatra]", "CREATE DATABASE [WinAlldatNorvivex]")
                                    sScripting = sScripting.Replace("USE [WinAlldatAldatra]", "USE [WinAlldatNorvivex]")
                                    sScripting = sScripting.Replace("CREATE DATABASE [WinAlldatAldatraReport]", "CREATE DATABASE [WinAlldatNorvivexReport]")
                                    sScripting = sScripting.Replace("USE [WinAlldatAldatraReport]", "USE [WinAlldatNorvivexReport]")
                                End If
                                ' The script runs through tDB2 on Master. UpdateDb(True) is called
                                ' whether or not the script reported an error.
                                sError = tDB2.UpdateDatabaseScript(sScripting, True)
                                UpdateDb(True)
                                If String.IsNullOrWhiteSpace(sError) Then
                                    Dim i As Integer
                                    ' 25,001 calls of SleepWithEvents(10) wait about 250 seconds
                                    ' (25,001 × 10 ms) while events keep being processed, before
                                    ' the name is restored and success is reported.
                                    For i = 0 To 25000
                                        SleepWithEvents(10)
                                    Next
                                    tConnection.sDatabase = sStore
                                    MessageBox.Show(oLanguage.CT("Datenbank erfolgreich erstellt!"), oLanguage.CT("Datenbankerstellung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    lbStat.Text = oLanguage.CT("Datenbank erfolgreich erstellt!")
                                    ' Unlike the SQLite path, this returns True without repeating
                                    ' the probes, so the NORVIVEX option removed earlier stays
                                    ' absent.
                                    Return True
                                Else
                                    MessageBox.Show(oLanguage.CT("Datenbank konnte nicht erstellt werden"), oLanguage.CT("Datenbankerstellung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End If
                            Else
                                sError = oLanguage.CT("Datenbankerstellung durch Benutzer abgebrochen!")
                            End If
                        End If
                    Finally
                        ' Restores the database name even when the dialog, the resource read or
                        ' the script throws.
                        tConnection.sDatabase = sStore
                    End Try
                End Using
                tConnection.sDatabase = sStore
            ElseIf Me.nAdmin = 0 AndAlso tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then
                'Prüfen ob die SQLITE Datenbank schon vorhanden ist oder gegebenfalls anlegen
                If MessageBox.Show(oLanguage.CT("Datenbank anlegen?"), tConnection.sDataSource, MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                    tConnection.bCreateDatabaseFile = True
                    tDB.SetDBConnection(tConnection)
                    Dim sZip As String
                    Dim sScripting As String
                    With New ResourceManager("cynedex.Text", Me.GetType().Assembly)
                        sZip = .GetObject("SQLite")
                    End With
                    sScripting = DecompressString(Base64DecodeBinary(sZip), False)
                    sError = tDB.UpdateDatabaseScript(sScripting, True)
                    UpdateDb(True)
                    If String.IsNullOrWhiteSpace(sError) Then
                        MessageBox.Show(oLanguage.CT("Datenbank erfolgreich erstellt!"), oLanguage.CT("Datenbankerstellung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        lbStat.Text = oLanguage.CT("Datenbank erfolgreich erstellt!")
                        ' After creation, the checks run again so the NORVIVEX and language options
                        ' are set from the new tables.
                        Return TestConnection(sError)
                    Else
                        MessageBox.Show(oLanguage.CT("Datenbank konnte nicht erstellt werden"), oLanguage.CT("Datenbankerstellung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' After a failed script, the creation flag is cleared and reapplied to tDB
                        ' so later connections stop creating the file.
                        tConnection.bCreateDatabaseFile = False
                        tDB.SetDBConnection(tConnection)
                    End If
                Else
                    sError = oLanguage.CT("Datenbankerstellung durch Benutzer abgebrochen!")
                End If
            End If
        End Using

        ' Reached after a failed probe with no creation, a cancelled question or a failed script.
        ' sError then holds the probe error, the cancel text or the script error.
        Return False
    End Function

    ''' <summary>
    ''' The second additional-questions menu follows the case form's report of whether anamnesis
    ''' text exists.
    ''' </summary>
    Private Sub frmWadCase_HasAnamneseText(ByVal sender As Object, ByVal e As BoolEventArgs) Handles frmWadCase.HasAnamneseText
        Me.mnuAdditionalQuestions2.Enabled = e.bBoolean
    End Sub

    ''' <summary>
    ''' Passes the case form's two flags on unchanged: the first switches all case menus, the second
    ''' enables the type-4 menus.
    ''' </summary>
    Private Sub frmWadCase_HasPatient(ByVal sender As System.Object, ByVal e As BoolBoolEventArgs) Handles frmWadCase.HasPatient
        EnableDisableMenues(e.bBoolean, e.bBoolean2)
    End Sub

    ''' <summary>
    ''' bEnable switches every case menu. The second anamnesis and tattoo menus also need bType4 and
    ''' are always off in NORVIVEX mode.
    ''' </summary>
    Private Sub EnableDisableMenues(ByVal bEnable As Boolean, ByVal bType4 As Boolean)
        If bEnable Then
            Me.mnuEditPatient.Enabled = True
            Me.mnuAnamese.Enabled = True
            Me.mnuTestblock.Enabled = True
            Me.mnuPlainText.Enabled = True
            Me.mnuReaction.Enabled = True
            Me.nuRelevance.Enabled = True
            Me.mnuDocumentation.Enabled = True
            Me.mnuPrint.Enabled = True
            Me.mnuPrintTest.Enabled = True
            Me.mnuPrintProtocol.Enabled = True
            Me.mnuPrintRelevance.Enabled = True
            Me.mnuPrintFindings.Enabled = True
            Me.mnuDeleteCase.Enabled = True
            Me.mnuQmCase.Enabled = True
            If bType4 AndAlso Not bNorvivex Then
                Me.mnuAnamnese2.Enabled = True
                Me.mnuTattoo.Enabled = True
            Else
                Me.mnuAnamnese2.Enabled = False
                Me.mnuTattoo.Enabled = False
            End If
        Else
            Me.mnuEditPatient.Enabled = False
            Me.mnuAnamese.Enabled = False
            Me.mnuTestblock.Enabled = False
            Me.mnuPlainText.Enabled = False
            Me.mnuReaction.Enabled = False
            Me.nuRelevance.Enabled = False
            Me.mnuDocumentation.Enabled = False
            Me.mnuQmCase.Enabled = False
            Me.mnuPrint.Enabled = False
            Me.mnuPrintTest.Enabled = False
            Me.mnuPrintProtocol.Enabled = False
            Me.mnuPrintRelevance.Enabled = False
            Me.mnuPrintFindings.Enabled = False
            Me.mnuDeleteCase.Enabled = False
            Me.mnuAnamnese2.Enabled = False
            Me.mnuTattoo.Enabled = False
        End If
    End Sub

    Private Sub frmWadCase_PatientData(ByVal sender As System.Object, ByVal e As TextEventArgs) Handles frmWadCase.PatientData
        ' The title is the stored base title followed by the patient text from the case form.
        Me.Text = sTitleStore & " " & e.sText
    End Sub

    Private Sub frmWadCase_Status(ByVal sender As System.Object, ByVal e As TextEventArgs) Handles frmWadCase.Status
        lbStat.Text = e.sText
        ' Refreshing the status strip makes the new text show at once, even while the UI thread is
        ' busy.
        tssStatus.Refresh()
    End Sub

    Private Sub frmWadCase_LogFile(ByVal sender As System.Object, ByVal e As TextEventArgs) Handles frmWadCase.LogFile
        ' Each case-form log message is appended to sStartTimerLog as one line, with the start
        ' timer's reading after a colon.
        sStartTimerLog &= e.sText & ": " & oStartTimer.TimerResultAutoExtended3() & Environment.NewLine
    End Sub

#End Region

#Region "Registry"

    ''' <summary>
    ''' Loads the options through ImportOptionsXml and returns its result, then reapplies the
    ''' -transfername value on top of the freshly loaded list.
    ''' </summary>
    Private Function ImportRegistry() As Boolean
        Dim bImport As Boolean = ImportOptionsXml()
        ' The clinic name of -transfername is the transfer's mail subject and FTP folder, also after
        ' the options are read again.
        If bFtpTransferName Then
            ' Indexer assignment is used here instead of Remove and Add. ImportOptionsXml may have
            ' just rebuilt oOptions.
            oOptions("FTPFolder") = sFtpTransferName
            oOptions("SMTPSubject") = sFtpTransferName
        End If
        Return bImport
    End Function

    ''' <summary>
    ''' Reads WinAlldatOptions.ini as XML into a table named "Option" with Name and Value columns.
    ''' The global path is used only for a read-only install with a non-blank sGlobalPath, otherwise
    ''' the base directory. It returns True only when the file exists and the XML was read.
    ''' </summary>
    Private Function ImportOptionsXml() As Boolean
        Dim sPath As String

        If bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
            sPath = IO.Path.Combine(sGlobalPath, "WinAlldatOptions.ini")
        Else
            sPath = IO.Path.Combine(GetBaseDirectory(), "WinAlldatOptions.ini")
        End If

        If ExistFile(sPath) Then
            Dim sRow() As String = Nothing
            Using tDB As Database = New Database()
                tDB.DataTableName = "Option"
                Using tTable As DataTable = tDB.GetDataSet.Tables.Add("Option")
                    tTable.Columns.Add("Name", GetType(System.String))
                    tTable.Columns.Add("Value", GetType(System.String))
                    If tDB.ReadXMLData(sPath) Then
                        ' oOptions is cleared only after a successful read. A missing or
                        ' unreadable file keeps the previous option values.
                        oOptions.Clear()
                        For i As Integer = 0 To tDB.DataRowCount - 1
                            tDB.GetDataRow(sRow, i)
                            ' Column 0 is Name and column 1 is Value, in the order the columns
                            ' were added above.
                            oOptions.Add(sRow(0), sRow(1))
                        Next
                        oOptions.Remove("WithAnamnese2")
                        ' Convert.ToInt32(True) gives 1, and 1 × -1 gives -1. WithAnamnese2 is
                        ' therefore always -1, whatever the file contained.
                        oOptions.Add("WithAnamnese2", Convert.ToInt32(True) * -1)
                        Return True
                    End If
                    Return False
                End Using
            End Using
        End If
        ' Reached when the file is missing. WithAnamnese2 still gets -1 so the option is always
        ' present.
        oOptions.Remove("WithAnamnese2")
        oOptions.Add("WithAnamnese2", Convert.ToInt32(True) * -1)
        Return False
    End Function

#End Region

#Region "Optionen"

    'Optionen Form Eventhandler
    Private Sub frmOptions_ChangeAlternatingRowsColor() Handles frmOptions.ChangeAlternatingRowsColor
        Try
            ' The option holds an ARGB integer. Any failure, such as a missing key or a value that
            ' cannot convert, falls back to the colour 254, 254, 216.
            frmWadCase.AlternatingRowColor = Drawing.Color.FromArgb(oOptions.Item("AlternatingRowsColor"))
        Catch
            frmWadCase.AlternatingRowColor = Drawing.Color.FromArgb(254, 254, 216)
        End Try
    End Sub

    Private Sub frmOptions_ChangeDisableYears(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmOptions.ChangeDisableYears
        frmWadCase.RefreshActualPatient()
    End Sub

    Private Sub frmOptions_KisImport(ByRef nCases As Integer) Handles frmOptions.KisImport, frmExport.KisImport
        ' The current case is saved before the KIS import. The imported case count goes back
        ' through the ByRef argument to whichever form raised the event.
        frmWadCase.SaveCase()
        nCases = frmWadCase.ImportKis()
    End Sub

#End Region

#Region "Datenbank"

    'Datenbank reparieren
    Private Sub mnuRepairDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRepairDatabase.Click
        ' Before compacting, the handler refuses to run while a lock or journal file sits beside
        ' the data file. For SQLite that is the data source plus "-journal". For Access it is .ldb
        ' next to an .mdb file and .laccdb for any other extension.
        Select Case tConnection.nDatabaseTypeIndex
            Case DB_Connection.eDatabaseType.DB_SQLITE
                If ExistFile(tConnection.sDataSource & "-journal") Then
                    MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .db3-journal vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbankbereinigung/-reparatur erneut durch!"), oLanguage.CT("Datenbank bereinigen/reparieren"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Case DB_Connection.eDatabaseType.DB_ACCESS
                Is64BitProgramm()
                If GetFileExtension(tConnection.sDataSource).ToLower = ".mdb" Then
                    If ExistFile(IO.Path.Combine(GetFileDirectory(tConnection.sDataSource), GetFileName(tConnection.sDataSource) & ".ldb")) Then
                        MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .ldb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbankbereinigung/-reparatur erneut durch!"), oLanguage.CT("Datenbank bereinigen/reparieren"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    If ExistFile(IO.Path.Combine(GetFileDirectory(tConnection.sDataSource), GetFileName(tConnection.sDataSource) & ".laccdb")) Then
                        MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .laccdb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbankbereinigung/-reparatur erneut durch!"), oLanguage.CT("Datenbank bereinigen/reparieren"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                End If

        End Select

        ' The connection is closed before CompactDatabase runs. On success UpdateDb runs against
        ' the compacted database.
        Using tDataBase As Database = New Database(tConnection, "")
            tDataBase.CloseConnection()
            If tDataBase.CompactDatabase Then
                MessageBox.Show(oLanguage.CT("Datenbank erfolgreich bereinigt/repariert!"), oLanguage.CT("Datenbankbereinigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                WadFunctions.UpdateDb(tConnection, oOptions, Me.GetType.Assembly)
            Else
                ' Only Access and ODBC get the restart offer. For other types a failed compact
                ' just shows the error. Button2 makes Cancel the default choice.
                If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then
                    If MessageBox.Show(oLanguage.CT("Die Datenbank Bereinigung/Reparatur erfordert einen Neustart des Programms!"), oLanguage.CT("Neustart erforderlich!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                        ' The current program is restarted with its own arguments. The first
                        ' argument (the program path) is skipped, any existing "-repair" is
                        ' dropped whatever its case or surrounding spaces, arguments with spaces
                        ' are quoted, and one "-repair" is added at the end. For example, the
                        ' arguments -db, a b.mdb and -REPAIR become: -db "a b.mdb" -repair.
                        Dim tProcInfo As ProcessStartInfo = New System.Diagnostics.ProcessStartInfo(Process.GetCurrentProcess().MainModule.FileName, "")
                        Try
                            Dim sParameter As String = ""
                            Dim bFirst As Boolean = True
                            For Each sArg As String In Environment.GetCommandLineArgs
                                If bFirst Then
                                    bFirst = False
                                Else
                                    If sArg.ToLower.Trim <> "-repair" Then
                                        sParameter = sParameter & " " & If(sArg.Contains(" "), """" & sArg & """", sArg)
                                    End If
                                End If
                            Next
                            sParameter = sParameter & " -repair"
                            tProcInfo.Arguments = sParameter
                            tProcInfo.UseShellExecute = True
                            Process.Start(tProcInfo)
                            ' The application exits only after Process.Start returned. Any
                            ' exception in this block is swallowed, so a failed restart leaves the
                            ' program running.
                            Application.Exit()
                        Catch
                        End Try
                    End If
                Else
                    MessageBox.Show(oLanguage.CT("Datenbank konnte nicht bereinigt/repariert werden!") & Environment.NewLine & _
                                    oLanguage.CT("Stellen Sie sicher, dass kein weiterer Benutzer") & Environment.NewLine & _
                                    oLanguage.CT("auf die Datenbank zugreift!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' With several files selected, each file waits in a DoEvents loop until the worker is free.
    ''' The previous file's completion is therefore handled before the next start. bImportEnd is set
    ''' after the last start, so only the last completion shows the final "finished" message.
    ''' </summary>
    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        ofdLoad.Multiselect = True
        ofdLoad.FileName = ""
        ofdLoad.Title = oLanguage.CT("Auswahl Datenbank Script")
        ofdLoad.Filter = oLanguage.CT("Datenbank Script") & " (*.sql;*.txt)" & "|*.SQL;*.TXT|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        If ofdLoad.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If ofdLoad.FileNames.Length = 1 Then
                While bgwImport.IsBusy
                    Application.DoEvents()
                End While
                bgwImport.RunWorkerAsync(ofdLoad.FileName)
                bImportEnd = True
            Else
                Dim sFileName As String
                For Each sFileName In ofdLoad.FileNames
                    While bgwImport.IsBusy
                        Application.DoEvents()
                    End While
                    bgwImport.RunWorkerAsync(sFileName)
                Next
                bImportEnd = True
            End If
        End If
    End Sub

    Private Sub bgwImport_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwImport.DoWork
        Dim sError As String
        Dim sFile As String
        Dim sTableName As String
        Dim sTableList() As String = Nothing
        Dim bFound As Boolean = False

        ' The file name without its extension is taken as the target table name.
        sFile = e.Argument.ToString

        ' Import runs inside a transaction, except for Access under the Core framework, where it
        ' is switched off.
        tConnection.bTransaction = True
        If IsCoreFramework() AndAlso tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Then
            tConnection.bTransaction = False
        End If

        sTableName = GetFileName(sFile)

        Using tDB As Database = New Database(tConnection, "DbTables")
            ' If GetTables leaves the list unusable and the loop throws, the ODBC table list from
            ' the assembly is searched instead. Names match ignoring case, surrounding spaces and
            ' single quotes, so tblPatient.sql matches 'tblPatient'.
            tDB.GetTables(sTableList, False)
            Try
                For Each sTable As String In sTableList
                    If sTableName.ToLower.Trim = sTable.Replace("'", "").ToLower.Trim Then
                        bFound = True
                        Exit For
                    End If
                Next
            Catch
                sTableList = GetOdbcTableList(Me.GetType.Assembly)
                For Each sTable As String In sTableList
                    If sTableName.ToLower.Trim = sTable.Replace("'", "").ToLower.Trim Then
                        bFound = True
                        Exit For
                    End If
                Next
            End Try

            ' A file runs if its name matches a table, or if it has a .sql extension whatever its
            ' name. A .txt file whose name matches no table is only reported.
            If bFound Or GetFileExtension(sFile).ToLower = ".sql" Then
                Using tFile As ReadWrite = New ReadWrite(sFile)
                    ' The script is read as UTF-8. For every type except SQL Server, NUL
                    ' characters are replaced with the literal text Convert.ToChar(0) before
                    ' execution.
                    tFile.CodePage = Encoding.UTF8
                    If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
                        sError = tDB.UpdateDatabaseScriptFast2(tFile.ReadFileToString, True)
                    Else
                        sError = tDB.UpdateDatabaseScriptFast2(tFile.ReadFileToString.Replace(ControlChars.NullChar, "Convert.ToChar(0)"), True)
                    End If
                End Using
                ' The transaction flag is reset only on this path. tConnection is shared with the
                ' UI thread.
                tConnection.bTransaction = False
                ' The result is "name.ext|error". An empty error part means the import succeeded.
                e.Result = GetFileNameWithExtension(sFile) & "|" & sError
            Else
                e.Result = GetFileNameWithExtension(sFile) & "|" & oLanguage.CT("Tabelle") & " " & sTableName & " " & oLanguage.CT("existiert nicht!")
            End If
        End Using
    End Sub

    Private Sub bgwImport_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwImport.RunWorkerCompleted
        Dim sName As String
        Dim sError As String
        ' Part 0 is the file name and part 1 the error. If the error text itself contains "|",
        ' only the text up to that character is shown.
        sName = e.Result.ToString.Split(New Char() {CChar("|")})(0).Replace("|", "")
        sError = e.Result.ToString.Split(New Char() {CChar("|")})(1)

        If String.IsNullOrWhiteSpace(sError) Then
            MessageBox.Show(oLanguage.CT("Daten importiert!"), sName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Errors longer than 751 characters are cut to their first 750. An error of exactly
            ' 751 characters stays whole.
            If sError.Length > 751 Then
                sError = sError.Substring(0, 750)
            End If
            MessageBox.Show(oLanguage.CT("Daten konnten nicht vollständig importiert werden!") & Environment.NewLine & sError, sName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' The case form is refreshed after every file, not just the last one.
        frmWadCase.RefreshForm()

        If bImportEnd Then
            bImportEnd = False
            MessageBox.Show(oLanguage.CT("Datenimport abgeschlossen!"), oLanguage.CT("Datenimport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Datensicherung"

    ''' <summary>
    ''' bError starts True and means success. It turns False if the temp folder cannot be created,
    ''' the SQL Server backup fails or compression fails. The archive goes to tInput.sFilePath, or,
    ''' if that is blank, to the global path or the base directory. Files are gathered first in a
    ''' new Backup\&lt;GUID&gt; folder.
    ''' </summary>
    Private Sub bgwBackup_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwBackup.DoWork
        Dim sPath As String
        Dim sError As String
        Dim bError As Boolean = True
        Dim sFiles(0) As String
        Dim tInput As BGW_BACKUP = CType(e.Argument, BGW_BACKUP)
        Dim tResult As BGW_RESULT

        tResult.sError = ""

        sPath = tInput.sFilePath
        If String.IsNullOrWhiteSpace(sPath) Then
            If bGlobalPath AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
                sPath = sGlobalPath
            Else
                sPath = GetBaseDirectory()
            End If
        End If
        Dim tGuid As Guid = Guid.NewGuid
        Dim sTmpPath As String
        If bGlobalPath AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
            sTmpPath = IO.Path.Combine(sGlobalPath, IO.Path.Combine("Backup", tGuid.ToString))
        Else
            sTmpPath = IO.Path.Combine(GetBaseDirectory, IO.Path.Combine("Backup", tGuid.ToString))
        End If
        ' A failed folder creation only marks failure. The copy and backup steps below still run,
        ' but compression is skipped.
        If Not CreateFolder(sTmpPath) Then
            bError = False
        End If

        ' Type "db" archives only the database (a .bak file or a copy of the data file). Any other
        ' type archives the program folder, the database folder and, for SQL Server, a .bak file.
        If tInput.sType = "db" Then
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
                Using tDataBase As Database = New Database(tConnection, "")
                    Dim DBName As String = tConnection.sDatabase
                    ' The name is bracket-quoted with ] doubled for identifiers, and ' is doubled
                    ' for string literals. For example, My]Db becomes [My]]Db] and O'Neil becomes
                    ' 'O''Neil'.
                    Dim sDbIdentifier As String = "[" & DBName.Replace("]", "]]") & "]"
                    Dim sDbLiteral As String = DBName.Replace("'", "''")
                    Dim sSql() As String
                    ' Six steps run in order: select the database, switch to SIMPLE recovery,
                    ' shrink it, write a full backup with checksum into the temp folder, shrink
                    ' the file named <name>_log, and return to FULL recovery.
                    ReDim sSql(5)
                    sSql(0) = "USE " & sDbIdentifier
                    sSql(1) = "ALTER DATABASE " & sDbIdentifier & " SET RECOVERY SIMPLE"
                    sSql(2) = "DBCC SHRINKDATABASE('" & sDbLiteral & "')"
                    sSql(3) = "BACKUP DATABASE " & sDbIdentifier & " TO DISK = '" & IO.Path.Combine(sTmpPath, DBName & "DbBackup.bak").Replace("'", "''") & "' WITH NOFORMAT, INIT,  NAME = N'" & sDbLiteral & "', SKIP, NOREWIND, NOUNLOAD, NO_COMPRESSION, STATS = 10, CHECKSUM"
                    sSql(4) = "DBCC SHRINKFILE ('" & sDbLiteral & "_log' , 0)"
                    sSql(5) = "ALTER DATABASE " & sDbIdentifier & " SET RECOVERY FULL"
                    sError = tDataBase.ExecuteSqlScript(sSql, False)
                    tResult.sError = sError
                    If Not String.IsNullOrWhiteSpace(sError) Then
                        ' The global log is written only when tConnection.bErrorLog is False.
                        If Not tConnection.bErrorLog Then
                            Using tLog As Log = New Log("", 1, True)
                                tLog.WriteLog(oLanguage.CT("Fehler Datenbankbackup") & ": " & sError, 1)
                            End Using
                        End If
                        bError = False
                    Else
                        sFiles(0) = IO.Path.Combine(sTmpPath, DBName & "DbBackup.bak")
                    End If
                End Using
            Else
                ' For file databases, sReserve1 is copied when set, otherwise the sDataSource
                ' file. The copy keeps its file name inside the temp folder.
                If Not String.IsNullOrWhiteSpace(tConnection.sReserve1) Then
                    sFiles(0) = IO.Path.Combine(sTmpPath, GetFileNameWithExtension(tConnection.sReserve1))
                    CopyFile(tConnection.sReserve1, sFiles(0), True)
                Else
                    sFiles(0) = IO.Path.Combine(sTmpPath, GetFileNameWithExtension(tConnection.sDataSource))
                    CopyFile(tConnection.sDataSource, sFiles(0), True)
                End If
            End If
            If bError Then
                ' The single gathered file is compressed into sPath with the given password. Its
                ' result replaces bError.
                bError = CompressFiles(sFiles, sPath, False, True, tInput.sPassword)
            End If

            ' When the run closes the program automatically, no dialog is shown, so a failure is
            ' written to the global log instead.
            If Not bError AndAlso tInput.bClose Then
                'Globale Fehlermeldung erzeugen wenn automatisches beenden
                Using tLog As Log = New Log("", 1, True)
                    tLog.WriteLog(oLanguage.CT("Sicherungsdatei") & " " & sPath & " " & oLanguage.CT("konnte nicht oder nur fehlerhaft erzeugt werden!"), 1)
                End Using
            End If
        Else
            ' The base directory and the database directory are copied into the temp folder. The
            ' flags passed to the two calls differ.
            CopyFolder(GetBaseDirectory(), sTmpPath, False)
            CopyFolder(sDatabasePath, sTmpPath, True)
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
                Using tDataBase As Database = New Database(tConnection, "")
                    Dim DBName As String = tConnection.sDatabase
                    Dim sDbIdentifier As String = "[" & DBName.Replace("]", "]]") & "]"
                    Dim sDbLiteral As String = DBName.Replace("'", "''")
                    Dim sSql() As String
                    ReDim sSql(5)
                    sSql(0) = "USE " & sDbIdentifier
                    sSql(1) = "ALTER DATABASE " & sDbIdentifier & " SET RECOVERY SIMPLE"
                    sSql(2) = "DBCC SHRINKDATABASE('" & sDbLiteral & "')"
                    sSql(3) = "BACKUP DATABASE " & sDbIdentifier & " TO  DISK = '" & IO.Path.Combine(sTmpPath, DBName & "DbBackup.bak").Replace("'", "''") & "' WITH NOFORMAT, INIT,  NAME = N'" & sDbLiteral & "', SKIP, NOREWIND, NOUNLOAD, NO_COMPRESSION, STATS = 10, CHECKSUM"
                    sSql(4) = "DBCC SHRINKFILE ('" & sDbLiteral & "_log' , 0)"
                    sSql(5) = "ALTER DATABASE " & sDbIdentifier & " SET RECOVERY FULL"
                    sError = tDataBase.ExecuteSqlScript(sSql, False)
                    tResult.sError = sError
                    If Not String.IsNullOrWhiteSpace(sError) Then
                        If Not tConnection.bErrorLog Then
                            Using tLog As Log = New Log("", 1, True)
                                tLog.WriteLog(oLanguage.CT("Fehler Datenbankbackup") & ": " & sError, 1)
                            End Using
                        End If
                        bError = False
                    Else
                        sFiles(0) = IO.Path.Combine(sTmpPath, DBName & "DbBackup.bak")
                    End If
                End Using
            End If
            If bError Then
                ' Here the whole temp folder is compressed, including the .bak file written above,
                ' not just sFiles.
                bError = CompressFiles(sTmpPath, sPath, False, True, False, tInput.sPassword)
            End If
        End If

        ' bResult carries the success flag. sPath is the archive destination that the completion
        ' handler reports.
        tResult.bResult = bError
        tResult.sPath = sPath
        tResult.bClose = tInput.bClose
        e.Result = tResult

        ' The temp folder is deleted unless it is the destination itself.
        If sTmpPath <> sPath Then
            DeleteFolder(sTmpPath, True)
        End If
    End Sub

    Private Sub bgwBackup_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwBackup.RunWorkerCompleted
        Dim tResult As BGW_RESULT = CType(e.Result, BGW_RESULT)

        ' An automatic-close run exits at once with code 0 on success or -99 on failure, and shows
        ' no dialog.
        If tResult.bClose Then
            If tResult.bResult Then
                Environment.Exit(0)
            Else
                Environment.Exit(-99)
            End If
            Exit Sub
        End If

        ' The wait form is hidden and events are processed before it is closed, so it disappears
        ' before the result message appears.
        prbStat.Enabled = False
        frmWait.Visible = False
        Application.DoEvents()
        frmWait.Close()
        Application.DoEvents()
        If tResult.bResult Then
            MessageBox.Show(oLanguage.CT("Sicherungsdatei") & " " & tResult.sPath & " " & oLanguage.CT("erzeugt!"), oLanguage.CT("Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' After a successful backup, UpdateDb runs against the current connection.
            WadFunctions.UpdateDb(tConnection, oOptions, Me.GetType.Assembly)
        Else
            ' Detail text exists only when the SQL Server step failed. Copy or compression
            ' failures give the plain message.
            If Not String.IsNullOrEmpty(tResult.sError) Then
                MessageBox.Show(oLanguage.CT("Sicherungsdatei") & " " & tResult.sPath & " " & oLanguage.CT("konnte nicht oder nur fehlerhaft erzeugt werden!") & Environment.NewLine & tResult.sError, oLanguage.CT("Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(oLanguage.CT("Sicherungsdatei") & " " & tResult.sPath & " " & oLanguage.CT("konnte nicht oder nur fehlerhaft erzeugt werden!"), oLanguage.CT("Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        lbStat2.Text = ""
        prbStat.Visible = False
    End Sub


#End Region

#Region "QM"

    ''' <summary>
    ''' Opens the QM dialog modally on the shared connection and options. The Using block disposes
    ''' it once it closes.
    ''' </summary>
    Private Sub QM()
        Using tQmForm As WadQm = New WadQm(tConnection, oOptions, True, False, False)
            tQmForm.ShowDialog()
        End Using
    End Sub

#End Region

#End Region

End Class
