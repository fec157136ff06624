Imports System.IO
Imports System.Xml.Serialization
Imports System.Drawing.Printing
Imports System.Resources
Imports System.Threading

Imports DKService
Imports Params
Imports Pseudo
Imports WadTextViewer


Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds two parallel newline-separated columns: sCmd holds each switch in dash and slash
    ''' spelling, and sHelp holds its translated description, so line n of one pairs with line n of
    ''' the other. Params shows both in a modal dialog, after which the form is hidden and the
    ''' application exit is requested, so normal startup does not follow a parameter listing. When
    ''' bHidden is True, the extra maintenance switches are appended after the public ones.
    ''' </summary>
    Private Sub ShowParams(ByVal bHidden As Boolean)

        Dim sCmd As String = ""
        Dim sHelp As String = ""

        ' The language is reset to the default before any CT lookup, so the help text is
        ' translated with the default language whatever was selected before.
        oLanguage.LanguageName = oLanguage.GetDefaultLanguage
        ' Every sCmd line must be matched by exactly one sHelp line. A switch without a
        ' description, or with two, would shift every later description onto the wrong switch.
        sCmd &= " -? /?" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Synopsis der Parameter") & System.Environment.NewLine

        sCmd &= "-x64 /x64" & System.Environment.NewLine
        sHelp &= oLanguage.CT("64-Bit Programmversion verwenden") & System.Environment.NewLine

        sCmd &= "-sqlite /sqlite" & System.Environment.NewLine
        sHelp &= oLanguage.CT("SQLite DB Schnittstelle verwenden") & System.Environment.NewLine

        sCmd &= "-sqlserver /sqlserver" & System.Environment.NewLine
        sHelp &= oLanguage.CT("MS SQL Server DB Schnittstelle verwenden") & System.Environment.NewLine

        sCmd &= "-server /server" & System.Environment.NewLine
        sHelp &= oLanguage.CT("IP-Adresse oder DNS Name des SQL Servers") & System.Environment.NewLine

        sCmd &= "-globalpath /globalpath" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Gemeinsames Verzeichnis (MS SQL Server DB)") & System.Environment.NewLine

        sCmd &= "-dbpath /dbpath" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Datenbank mit Pfadangabe (MS Access, SQLite)") & System.Environment.NewLine

        sCmd &= "-jet /jet" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Jet OLEDB 4.0 Datenbaktreiber verwenden (MS Access)") & System.Environment.NewLine

        sCmd &= "-norvivex /norvivex" & System.Environment.NewLine
        sHelp &= oLanguage.CT("NORVIVEX Variante (EU) aktivieren") & System.Environment.NewLine

        sCmd &= "-languageid /languageid" & System.Environment.NewLine
        sHelp &= oLanguage.CT("NORVIVEX Language-ID") & System.Environment.NewLine

        sCmd &= "-transfername /transfername" & System.Environment.NewLine
        sHelp &= oLanguage.CT("NORVIVEX Export Klinikname (SMTP und FTP)") & System.Environment.NewLine

        sCmd &= "-log /log" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Fehler-Protokolldatei schreiben (Anfügemodus)") & System.Environment.NewLine

        sCmd &= "-pass /pass" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Benutzeranmeldung als DB-Anmeldung verwenden (Sql Server)") & System.Environment.NewLine

        sCmd &= "-report /report" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Direktaufruf WinAlldat Net Reporting") & System.Environment.NewLine

        sCmd &= "-fw4 /fw4" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Framework 4.0-4.8 Version ab Windows 10 beim Update verwenden") & System.Environment.NewLine

        sCmd &= "-update /update" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Auf Update überprüfen [Dateipfad Intranet-Update]") & System.Environment.NewLine

        sCmd &= "-dbupdate /dbupdate" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Datenbank Update ausführen") & System.Environment.NewLine

        sCmd &= "-dbbackup /dbbackup" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Datenbank Backup ausführen [Dateipfad]") & System.Environment.NewLine

        sCmd &= "-dbbackuppass /dbbackuppass" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Datenbank Backup Passwort (Optional)") & System.Environment.NewLine

        sCmd &= "-dbtest /dbtest" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Datenbanktest") & System.Environment.NewLine

        sCmd &= "-localreport /localreport" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Verwendung lokaler Report-Datenbank (SQL Server)") & System.Environment.NewLine

        sCmd &= "-extendedgender /extendedgender" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Drittes Geschlecht anzeigen") & System.Environment.NewLine

        sCmd &= "-kiscaseid /kiscaseid" & System.Environment.NewLine
        sHelp &= oLanguage.CT("KIS-Fallnummer abfragen und anzeigen (F6)") & System.Environment.NewLine

        sCmd &= "-patientdefaultcountry /patientdefaultcountry" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Länderkürzel als Standardwert für das Eingabefeld Land") & System.Environment.NewLine

        sCmd &= "-systeminfo /systeminfo" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Systeminformationen als Textdatei erstellen und speichern") & System.Environment.NewLine

        ' The bracketed part shows the value expected after the switch. It is only display text in
        ' the command column and does not change how the two columns line up.
        sCmd &= "-encrypt /encrypt [true/false]" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Verschlüsselte Datenübertragung erzwingen (SQL Server)") & System.Environment.NewLine

        sCmd &= "-trustservercertificate /trustservercertificate [true/false]" & System.Environment.NewLine
        sHelp &= oLanguage.CT("Unsignierte Zertifikate zulassen (SQL Server)") & System.Environment.NewLine

        ' Only with bHidden are these switches added. They come after the public ones, so the
        ' public list keeps the same order in both modes.
        If bHidden Then
            sCmd &= "-nolanguage /nolanguage" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Startet das Programm ohne Sprachdatenbank") & System.Environment.NewLine

            sCmd &= "-nolanguagetest /nolanguagetest" & System.Environment.NewLine
            sHelp &= oLanguage.CT("LanguageId direkt aus .ini Datei übernehmen") & System.Environment.NewLine

            sCmd &= "-localdbadmin /localdbadmin" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Datenbankfunktionen für Kliniken ohne Fernwartungszugang") & System.Environment.NewLine

            sCmd &= "-localimportexportadmin /localimportexportadmin" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Datenexportfunktion für Kliniken ohne Fernwartungszugang") & System.Environment.NewLine

            sCmd &= "-locallanguageadmin /locallanguageadmin" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Sprachbearbeitung für Kliniken ohne Fernwartungszugang") & System.Environment.NewLine

            sCmd &= "-telemetry /telemetry" & System.Environment.NewLine
            ' An empty text is still passed through CT and followed by a newline, so this switch
            ' gets a blank description line and the columns stay aligned.
            sHelp &= oLanguage.CT("") & System.Environment.NewLine

            sCmd &= "-dkgcopy /dkgcopy" & System.Environment.NewLine
            sHelp &= oLanguage.CT("DKG-Testreihen in der Testreihenverwaltung anzeigen") & System.Environment.NewLine

            sCmd &= "-te /te" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Datei mit Dateipfad zu TrueCrypt/VeraCrypt") & System.Environment.NewLine

            sCmd &= "-tv /tv" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Datei mit Dateipfad TrueCrypt-/VeraCrypt-Container") & System.Environment.NewLine

            sCmd &= "-tk /tk" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Datei mit Dateipfad TrueCrypt-/VeraCrypt-Schlüsseldatei") & System.Environment.NewLine

            sCmd &= "-tp /tp" & System.Environment.NewLine
            sHelp &= oLanguage.CT("Kennwortabfrage TrueCrypt-/VeraCrypt-Container") & System.Environment.NewLine

            sCmd &= "-tl /tl" & System.Environment.NewLine
            sHelp &= oLanguage.CT("TrueCrypt-/VeraCrypt-Laufwerksbuchstabe (a..z)") & System.Environment.NewLine

            sCmd &= "-td /td" & System.Environment.NewLine
            sHelp &= oLanguage.CT("TrueCrypt-/VeraCrypt-Container bei Beendigung schließen") & System.Environment.NewLine
        End If

        ' The hidden list is longer, so the dialog height grows by half (for example 400 becomes
        ' 600) instead of the fixed 100 pixels used for the public list.
        Using oFrm As New Params(oLanguage.CT("Winalldat Net Kommandozeilen-Parameter"), sCmd, sHelp)
            If bHidden Then
                oFrm.Height = oFrm.Height * 1.5
            Else
                oFrm.Height += 100
            End If
            oFrm.ShowDialog()
        End Using

        ' The form is hidden before exit is requested, because the parameter listing is the only
        ' thing this run does.
        Me.Visible = False

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Startup handler. It checks Access/ODBC databases for compact errors, handles the list-only
    ''' and close modes, and fills in settings from oOptions. It then shapes the menus by nAdmin and
    ''' the local-admin flags, copies the log file and starts the background worker. After each
    ''' stage it appends an elapsed-time line to sStartTimerLog, which mnuLaunchLog_Click later
    ''' displays.
    ''' </summary>
    Private Sub WinAlldat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        sStartTimerLog &= "________________________________________________" & System.Environment.NewLine
        sStartTimerLog &= "Start Sub Load: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine

        ' With bBackupPath set, the form stays hidden and none of the database checks or menu
        ' setup below runs.
        If bBackupPath Then
            Me.Visible = False
            Me.Refresh()
            Exit Sub
        End If

        ' Any exception from the compact-error check is swallowed by this outer Try, so a failing
        ' check does not stop the rest of Load.
        Try
            ' Only Access and ODBC connections are checked for a MSysCompactError table, whose
            ' rows describe errors found during compaction or repair.
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Or tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then
                Dim sTables() As String = Nothing
                Dim bExistTable As Boolean = False
                Using oDBS As New Database(tConnection, "MSysCompactError")
                    ' GetTables fills sTables by reference. The table name is then matched
                    ' case-insensitively, ignoring surrounding spaces.
                    oDBS.GetTables(sTables, False)
                    ' If walking the table list throws, for example when sTables is still Nothing,
                    ' the Catch probes the table directly instead. An empty return from SqlDataSet
                    ' together with at least one row counts as "table exists".
                    Try
                        For Each sTable As String In sTables
                            If sTable.ToLower.Trim = "msyscompacterror" Then
                                bExistTable = True
                            End If
                        Next
                    Catch
                        Dim sSQL As String = "Select ErrorTable, ErrorCode, ErrorDescription FROM MSysCompactError"
                        If String.IsNullOrWhiteSpace(oDBS.SqlDataSet(sSQL)) Then
                            If oDBS.DataRowCount > 0 Then
                                bExistTable = True
                            End If
                        End If
                    End Try

                    If bExistTable Then
                        ' sTables is reused as the buffer that GetDataRow fills for each row, so
                        ' it is cleared before the rows are read.
                        sTables = Nothing
                        Dim sSQL As String = "Select ErrorTable, ErrorCode, ErrorDescription FROM MSysCompactError"
                        Dim sErrorInfo As String = ""

                        sErrorInfo = oDBS.SqlDataSet(sSQL)

                        ' As in the probe above, only an empty return from SqlDataSet is treated
                        ' as a successful query. Any other return leaves sErrorInfo holding that
                        ' text and shows nothing.
                        If String.IsNullOrWhiteSpace(sErrorInfo) Then
                            If oDBS.DataRowCount > 0 Then

                                ' The report starts with the data source, then adds two lines per
                                ' error row: table and code, then the description. For example, a
                                ' row (Cases, 3011, text) gives the lines "Cases 3011" and "text".
                                sErrorInfo = tConnection.sDataSource & System.Environment.NewLine

                                For i As Int32 = 0 To oDBS.DataRowCount - 1

                                    oDBS.GetDataRow(sTables, i)
                                    sErrorInfo &= sTables(0) & " " & sTables(1) & System.Environment.NewLine
                                    sErrorInfo &= sTables(2) & System.Environment.NewLine

                                Next

                                ' The user is first warned in a message box. The collected rows
                                ' are then shown in an ErrorLog dialog with the close and restart
                                ' buttons disabled, and exit is requested only after that dialog
                                ' is dismissed.
                                MessageBox.Show(oLanguage.CT("Bei der Datenbank-Bereinigung/Reparatur wurden Fehler entdeckt!") & System.Environment.NewLine &
                                                oLanguage.CT("Bitte setzen Sie sich umgehend mit ihrer oder der ALDATRA IT-Abteilung In Verbindung!") & System.Environment.NewLine,
                                                oLanguage.CT("Schwerwiegender Datenbankfehler"),
                                                MessageBoxButtons.OK,
                                                MessageBoxIcon.Error)
                                Using oErr As New ErrorLog(sErrorInfo, "", nStyle)
                                    oErr.StartPosition = FormStartPosition.CenterParent
                                    oErr.EnableCloseButton = False
                                    oErr.EnableRestartButton = False
                                    oErr.ShowDialog()
                                End Using

                                Application.Exit()

                            End If
                        End If


                    End If
                End Using

                sStartTimerLog &= "Access MSysCompactError: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine
            End If

        Catch
        End Try

        ' bShowList runs only the reports dialog, with the same arguments as the basic view menu,
        ' and closes the main form once that dialog returns.
        If bShowList Then
            Using oRep As New WadReports(tConnection, oOptions, bExtendedGender, bLocalReport)
                oRep.ShowDialog()
            End Using
            Me.Close()
        End If

        ' frmWadCase may be Nothing here, so the row colour is set only when it exists. A stored
        ' option holds the colour as an ARGB integer; otherwise a pale yellow (254, 254, 216) is
        ' used.
        If frmWadCase IsNot Nothing Then
            If oOptions.ContainsKey("AlternatingRowsColor") Then
                frmWadCase.AlternatingRowColor = Color.FromArgb(CType(oOptions("AlternatingRowsColor"), Integer))
            Else
                frmWadCase.AlternatingRowColor = Color.FromArgb(254, 254, 216)
            End If

            sStartTimerLog &= "AlternatingRowsColor: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine
        End If

        ' bCloseForm closes the form, unless bShowList has already closed it above.
        If bCloseForm AndAlso Not bShowList Then Me.Close()

        ' A folder already set, for example from the command line, takes precedence. The stored
        ' UpdateFolder option fills sIntranetFolder only when it is empty or whitespace.
        If oOptions.ContainsKey("UpdateFolder") AndAlso String.IsNullOrWhiteSpace(sIntranetFolder) Then
            sIntranetFolder = oOptions("UpdateFolder").ToString

            sStartTimerLog &= "UpdateFolder: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine
        End If

        ' nAdmin selects the menu profile. 0 keeps all items and additionally shows resources,
        ' plus shrink for SQL Server. 1 hides developer, import/export and database-maintenance
        ' items. Above 1 hides nearly every administrative item and then re-shows single items
        ' from the Uo options. A negative value matches no branch and leaves the designer
        ' defaults.
        If nAdmin = 0 Then
            mnuResources.Visible = True
            If bNorvivex Then
                ' Removes "DKG" and slashes from the caption, then collapses double spaces twice.
                ' "Block DKG / X" becomes "Block   X" with three spaces; the first pass leaves two
                ' spaces and the second pass leaves one, giving "Block X".
                mnuBlock.Text = mnuBlock.Text.Replace("DKG", "").Replace("/", "").Replace("  ", " ").Replace("  ", " ")
            End If
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
                mnuShrinkDatabase.Visible = True
            End If

        ElseIf nAdmin = 1 Then
            mnuIntern.Visible = False
            mnuLaunchLog.Visible = False
            mnuImport.Visible = False
            mnuExport.Visible = False
            mnuTestblock4.Visible = False
            mnuCrashProgram.Visible = False
            mnuToolStripSeparator3.Visible = False

            nmuTestUpdate.Visible = False
            mnuLanguages3.Visible = False
            mnuExport.Visible = False
            mnuDatabasePseudonymization.Visible = False
            mnuDbTest.Visible = False
            mnuDbEditor.Visible = False
            mnuDublicatePatients.Visible = False
            mnuCheckDatabaseIntegrity.Visible = False
            mnuRepairDatabaseIntegrity.Visible = False
            mnuToolStripSeparator5.Visible = False

            mnuDecompressDirectory.Visible = False
            mnuDeleteCaseList.Visible = False
            mnuRepairDatabaseIntegrity2.Visible = False
            mnuGenerate.Visible = False

            If bNorvivex Then
                mnuAnamnese2.Visible = False
                mnuTattoo.Visible = False
                mnuDkgUpdate.Visible = False
                mnuBlock.Text = mnuBlock.Text.Replace("DKG", "").Replace("/", "").Replace("  ", " ").Replace("  ", " ")
            End If
        ElseIf nAdmin > 1 Then
            mnuIntern.Visible = False
            mnuLaunchLog.Visible = False
            mnuDeleteCase.Visible = False
            mnuTestblock2.Visible = False
            mnuTestblock3.Visible = False
            mnuTestblock4.Visible = False
            mnuRelationshipTR.Visible = False
            mnuAdditionalQuestions.Visible = False
            mnuImport.Visible = False
            mnuExport.Visible = False
            mnuDkgUpdate.Visible = False
            mnuLanguages.Visible = False
            mnuToolStripSeparator3.Visible = False
            mnuCrashProgram.Visible = False
            mnuDkgUpdate.Visible = False
            mnuTransfer.Visible = False
            mnuQM.Visible = False
            mnuBackup.Visible = False
            mnuRepairDatabase.Visible = False
            mnuUpdate.Visible = False
            mnuErrorLog.Visible = False
            mnuCrashProgram.Visible = False
            nmuTestUpdate.Visible = False
            mnuToolStripSeparator3.Visible = False
            mnuViewBasic.Visible = False
            mnuDbUpdate.Visible = False
            mnuLanguages3.Visible = False
            mnuDbTest.Visible = False
            mnuExport.Visible = False
            mnuDatabasePseudonymization.Visible = False
            mnuDbEditor.Visible = False
            mnuDublicatePatients.Visible = False
            mnuCheckDatabaseIntegrity.Visible = False
            mnuRepairDatabaseIntegrity.Visible = False
            mnuToolStripSeparator5.Visible = False

            mnuDecompressDirectory.Visible = False
            mnuDeleteCaseList.Visible = False
            mnuRepairDatabaseIntegrity2.Visible = False

            mnuGenerate.Visible = False

            If bNorvivex Then
                mnuAnamnese2.Visible = False
                mnuTattoo.Visible = False
                mnuDkgUpdate.Visible = False
                mnuBlock.Text = mnuBlock.Text.Replace("DKG", "").Replace("/", "").Replace("  ", " ").Replace("  ", " ")
            End If

            sStartTimerLog &= "EnableDisableMenu: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine


            ' Each Uo option that exists and is true re-shows one of the items hidden just above.
            ' A missing key keeps the item hidden, so this profile hides by default and unlocks
            ' per option.
            If oOptions.ContainsKey("UoTestblock2") AndAlso CBool(oOptions("UoTestblock2")) Then
                mnuTestblock2.Visible = True
            End If
            If oOptions.ContainsKey("UoDeleteCase") AndAlso CBool(oOptions("UoDeleteCase")) Then
                mnuDeleteCase.Visible = True
            End If
            If oOptions.ContainsKey("UoAdditionalQuestions") AndAlso CBool(oOptions("UoAdditionalQuestions")) Then
                mnuAdditionalQuestions.Visible = True
            End If
            If oOptions.ContainsKey("UoTransfer") AndAlso CBool(oOptions("UoTransfer")) Then
                mnuTransfer.Visible = True
            End If
            If oOptions.ContainsKey("UoQM") AndAlso CBool(oOptions("UoQM")) Then
                mnuQM.Visible = True
            End If
            If oOptions.ContainsKey("UoViewBasic") AndAlso CBool(oOptions("UoViewBasic")) Then
                mnuViewBasic.Visible = True
            End If

        End If

        ' The local-admin flags take effect only when nAdmin is 1. They re-show the maintenance,
        ' import/export or language items that the nAdmin 1 profile hid; for any other nAdmin
        ' value they change nothing.
        If bLocalDbAdmin AndAlso nAdmin = 1 Then
            mnuDbEditor.Visible = True
            mnuDbTest.Visible = True
            mnuCheckDatabaseIntegrity.Visible = True
            mnuRepairDatabaseIntegrity.Visible = True
            mnuToolStripSeparator5.Visible = True
            mnuDecompressDirectory.Visible = True
            mnuRepairDatabaseIntegrity2.Visible = True
        End If

        ' mnuDecompressDirectory can also be re-shown by bLocalDbAdmin above. Either flag alone is
        ' enough to make it visible.
        If bLocalImportExportAdmin AndAlso nAdmin = 1 Then
            mnuImport.Visible = True
            mnuExport.Visible = True
            mnuDecompressDirectory.Visible = True
        End If

        If bLocalLanguageAdmin AndAlso nAdmin = 1 Then
            mnuLanguages3.Visible = True
        End If

        sStartTimerLog &= "User permissions: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine

        ' If Language.db3 next to the program exists and is held open, the language menu is
        ' disabled. A missing file leaves the menu enabled.
        If ExistFile(Path.Combine(Directorys.GetBaseDirectory, "Language.db3")) Then
            If IsFileInUse(Path.Combine(Directorys.GetBaseDirectory, "Language.db3")) Then
                mnuLanguage.Enabled = False
            End If
        End If

        ' With an intranet update folder set, the update item gets the translated intranet
        ' caption, so the user can see which update source is used.
        If Not String.IsNullOrWhiteSpace(sIntranetFolder) Then
            mnuUpdate.Text = oLanguage.CT("Intranet-Update")
        End If


        ' Runs after all visibility changes above, and its elapsed time is logged separately from
        ' the permission setup.
        Call AddDocumentation()

        sStartTimerLog &= "AddDocumentation: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine

        ' bLoad is cleared only after menus and documentation entries are set up. Anything
        ' checking it sees the load phase as finished from here on.
        bLoad = False

        ' With bCLog, the database update runs first and the change log is shown after it.
        If bCLog Then
            Call WadFunctions.UpdateDb(tConnection, oOptions, Me.GetType().Assembly)
            Call ShowChangeLog()
        End If

        ' Unless the install is read-only, the local log file is copied, with the computer name in
        ' its name (for example Prog_PC01.log), so workstations do not overwrite each other's
        ' copies. For Access it goes beside sReserve1 if set, else beside the data source;
        ' otherwise it goes into sGlobalPath when one is given. Copy errors are ignored.
        If Not bReadOnlyInstall AndAlso tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Then
            Try
                If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS Then
                    If Not String.IsNullOrWhiteSpace(tConnection.sReserve1) Then
                        CopyFile(Path.Combine(GetBaseDirectory, Application.ProductName & ".log"), Path.Combine(GetFileDirectory(tConnection.sReserve1), Application.ProductName & "_" & SystemInformation.ComputerName & ".log"), True)
                    Else
                        CopyFile(Path.Combine(GetBaseDirectory, Application.ProductName & ".log"), Path.Combine(GetFileDirectory(tConnection.sDataSource), Application.ProductName & "_" & SystemInformation.ComputerName & ".log"), True)
                    End If
                End If
            Catch
            End Try

            sStartTimerLog &= "Copy ErrorLog to AccessPath: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine
        ElseIf Not bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
            Try
                ' Reached only for non-Access databases with a non-blank sGlobalPath; an existing
                ' copy is overwritten.
                CopyFile(Path.Combine(GetBaseDirectory, Application.ProductName & ".log"), Path.Combine(sGlobalPath, Application.ProductName & "_" & SystemInformation.ComputerName & ".log"), True)
            Catch
            End Try
            sStartTimerLog &= "Copy ErrorLog to GlobalPath: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine
        End If


        'ComboBoxBug Workaround
        ComboBoxBug(Me.Controls)

        ' The workaround walks Me.Controls after all menu and option changes, so it applies to the
        ' controls in their final startup state.
        sStartTimerLog &= "ComboBoxBug: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine

        sStartTimerLog &= "bgwNotActual: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine

        ' The timing line is written before the worker starts, so the logged time marks its
        ' launch, not its completion. The worker runs in the background while Load finishes.
        bgwNotActual.RunWorkerAsync()


        ' The start timer stops only once nStartTimerLogFinish has reached
        ' nStartTimerLogFinishMax. Each pass through here before that just increments the counter
        ' and leaves the timer running.
        If nStartTimerLogFinish >= nStartTimerLogFinishMax Then
            oStartTimer.Stop()
            sStartTimerLog &= "Event StartTimer.Stop: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine
        Else
            nStartTimerLogFinish += 1
        End If

        sStartTimerLog &= "End Sub Load: " & oStartTimer.TimerResultAutoExtended3 & System.Environment.NewLine

        sStartTimerLog &= "________________________________________________" & System.Environment.NewLine

    End Sub

    ''' <summary>
    ''' Shared click handler for documentation items. The clicked item's Name is the key used to
    ''' look up the file path in dicDocumentationFiles.
    ''' </summary>
    Private Sub MenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim sFile As String = dicDocumentationFiles(DirectCast(sender, ToolStripMenuItem).Name).ToString

        ' CreateOpenString with -1 serves as the check for a program that can open this file type.
        ' An empty result names the extension in a message and nothing is started.
        If String.IsNullOrWhiteSpace(CreateOpenString(sFile, -1)) Then
            MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & GetFileExtension(sFile) & oLanguage.CT("-Dateien installiert!"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' TopMost is cleared so that this form is not held above the external viewer window.
        Me.TopMost = False

        Using pResource As New Process

            With pResource

                ' With UseShellExecute the shell opens the document with its associated program.
                ' Disposing the Process object at End Using does not close that program.
                .StartInfo.UseShellExecute = True
                .StartInfo.FileName = sFile
                .Start()

            End With

        End Using


    End Sub

    ''' <summary>
    ''' Uses the same update routine as the regular update, called with its first flag set and its
    ''' second cleared.
    ''' </summary>
    Private Sub nmuTestUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmuTestUpdate.Click
        Call Internetupdate(True, False)
    End Sub

    Private Sub mnuViewBasic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewBasic.Click
        Using oFrm As New WadReports(tConnection, oOptions, bExtendedGender, bLocalReport)
            oFrm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuListOfTestsubstancesWithPatients_Click(sender As Object, e As EventArgs) Handles mnuListOfTestsubstancesWithPatients.Click
        ' The dialog is created for frmWadCase.ActualPatient, so it opens on the patient currently
        ' selected in the case form.
        Using oFrm As WadTestSubstancePatient = New WadTestSubstancePatient(tConnection, oOptions, frmWadCase.ActualPatient)
            oFrm.ShowDialog()
        End Using
    End Sub

    Private Sub mnuDoubleTesting_Click(sender As Object, e As EventArgs) Handles mnuDoubleTesting.Click
        Call frmWadCase.DoubleTestingFull()
    End Sub

    ''' <summary>
    ''' The style is chosen by priority: the bNorvivex variant first, then forced SQL Server, then
    ''' forced SQLite, else Access. With both forced flags set, SQL Server wins. Any exception is
    ''' shown in full in a message box.
    ''' </summary>
    Private Sub mnuContact_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContact.Click

        Try

            Dim nCurrentStyle As Integer
            If bNorvivex Then
                nCurrentStyle = nNorvivexStat
            ElseIf bForceSqlServer Then
                nCurrentStyle = nSqlServerStat
            ElseIf bForceSQLite Then
                nCurrentStyle = nSQLiteStat
            Else
                nCurrentStyle = nAccessStat
            End If

            If bNorvivex Then

                ' The contact text comes from the "cynedex.Text" resource in this assembly. The
                ' bNorvivex variant reads its own entry and uses a shorter window (700 instead of
                ' 850 pixels).
                Dim rsManager As New ResourceManager("cynedex.Text", Me.GetType().Assembly)
                Using wadTextViewer As WadTextViewer = New WadTextViewer(tConnection, oLanguage.CT("Kontakt und Support"), CType(rsManager.GetObject("ContactNORVIVEX"), String), 14, "", nCurrentStyle, oOptions, True, True, False)
                    wadTextViewer.Width = 800
                    wadTextViewer.Height = 700
                    wadTextViewer.StartPosition = FormStartPosition.CenterParent
                    wadTextViewer.ShowDialog()
                End Using
            Else
                Dim rsManager As New ResourceManager("cynedex.Text", Me.GetType().Assembly)
                Using wadTextViewer As WadTextViewer = New WadTextViewer(tConnection, oLanguage.CT("Kontakt und Support"), CType(rsManager.GetObject("Contact"), String), 14, "", nCurrentStyle, oOptions, True, True, False)
                    wadTextViewer.Width = 800
                    wadTextViewer.Height = 850
                    wadTextViewer.StartPosition = FormStartPosition.CenterParent
                    wadTextViewer.ShowDialog()
                End Using
            End If

        Catch ex As System.Exception

            MessageBox.Show(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Uses the same style priority and resource lookup as the contact menu, but sets the last
    ''' viewer flag to True and keeps the viewer's own size. This handler has no exception handler
    ''' of its own.
    ''' </summary>
    Private Sub mnuContributors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContributors.Click

        Dim nCurrentStyle As Integer
        If bNorvivex Then
            nCurrentStyle = nNorvivexStat
        ElseIf bForceSqlServer Then
            nCurrentStyle = nSqlServerStat
        ElseIf bForceSQLite Then
            nCurrentStyle = nSQLiteStat
        Else
            nCurrentStyle = nAccessStat
        End If

        If bNorvivex Then
            Dim rsManager As New ResourceManager("cynedex.Text", Me.GetType().Assembly)
            Using wadTextViewer As WadTextViewer = New WadTextViewer(tConnection, oLanguage.CT("Mitwirkende"), CType(rsManager.GetObject("ContributorsNORVIVEX"), String), 14, "", nCurrentStyle, oOptions, True, True, True)
                wadTextViewer.StartPosition = FormStartPosition.CenterParent
                wadTextViewer.ShowDialog()
            End Using

        Else
            Dim rsManager As New ResourceManager("cynedex.Text", Me.GetType().Assembly)
            Using wadTextViewer As WadTextViewer = New WadTextViewer(tConnection, oLanguage.CT("Mitwirkende"), CType(rsManager.GetObject("Contributors"), String), 14, "", nCurrentStyle, oOptions, True, True, True)
                wadTextViewer.StartPosition = FormStartPosition.CenterParent
                wadTextViewer.ShowDialog()
            End Using
        End If

    End Sub


    Private Sub mnuLanguages3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLanguages3.Click
        Using oFrm As New WadBaseLanguage(tConnection, oOptions)
            oFrm.ShowDialog()
        End Using
    End Sub


    Private Sub mnuDatabasePseudonymization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDatabasePseudonymization.Click
        ' The case form is refreshed after the dialog closes, so it reflects any data the
        ' pseudonymization changed.
        Using oFrm As New WadPseudonymization(tConnection, oOptions, Me.nAdmin, bForceJet40, bEnhancedSecurity)
            oFrm.ShowDialog()
            frmWadCase.RefreshForm()
        End Using
    End Sub


    Private Sub mnuLaunchLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLaunchLog.Click

        ' Shows the timing text accumulated in sStartTimerLog, with the menu item's caption as the
        ' title.
        Using frm As WadTextViewer = New WadTextViewer(sStartTimerLog, Me.mnuLaunchLog.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub


    Private Sub mnuUserPermission_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUserPermission.Click
        ' Passes the global path, variant, update and read-only install flags and the style, so
        ' the dialog works with the same settings as the main form.
        Using oFrm As New WadUserPermission(tConnection, oOptions, sGlobalPath, bNorvivex, bFW4Update, bReadOnlyInstall, nStyle)
            oFrm.ShowDialog()
        End Using
    End Sub


    Private Sub mnuGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGenerate.Click
        Using oFrm As New WadGenerate(tConnection, oOptions, bNorvivex)
            oFrm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Handler for UI thread exceptions; a Nothing argument is ignored.
    ''' </summary>
    Public Sub CatchThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        If e Is Nothing Then Exit Sub

        ' Mono ends the program on an exception thrown while this event runs (as the dialog's message
        ' loop would run inside it), so the error dialog opens after the event has returned.
        If Not e.Exception.ToString().Contains("SetCurrentCellAddressCore") Then
            ' Exceptions whose text contains SetCurrentCellAddressCore are dropped without any
            ' dialog. Every other exception is wrapped as a non-terminating
            ' UnhandledExceptionEventArgs and passed to the common handler.
            SynchronizationContext.Current.Post(Sub() SystemUnhandledException(sender, New UnhandledExceptionEventArgs(e.Exception, False)), Nothing)
        End If
    End Sub

End Class
