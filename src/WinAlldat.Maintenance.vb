' Maintenance handlers of the main form. They copy a dkgUpdate Access file into a new SQLite file
' through the CopyDatabase dialog and can then stamp that copy's tblLogBookDKG rows. Other
' handlers toggle block menus when the case form reports historic data, clear combo box selections
' on resize, and check or repair database integrity behind a lock-file check. The background
' workers compare this build's version date with update entries in tblLogBookSys, move or delete
' leftover files, and prune old backup databases. The three worker completion handlers share
' nStartTimerLogFinish, so only the completion that finds it at its maximum stops the start timer.
Imports System.IO
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Reflection

Partial Public Class WinAlldat
	Inherits System.Windows.Forms.Form

	'###############################################################################################################
	'Member Variable
	'###############################################################################################################

    Private tDkgConnection As DB_Connection

    'Required by the Windows Form Designer

#Region " Events "

#Region " Updates "

    ''' <summary>
    ''' Runs in this order: resolve the Access source, ask for the SQLite target, copy through
    ''' CopyDatabase, then optionally overwrite the log-book rows of the new file.
    ''' </summary>
    Private Sub mnuDKGUpdateAccesstoSQLite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDKGUpdateAccesstoSQLite.Click
        ' Stops when no Access file is chosen or no Access driver is available.
        If InitDkgConnection() = False Then Exit Sub

        ' The default target is dkgUpdate.db3 in sDatabasePath, which InitDkgConnection has just
        ' set to the base directory.
        ofdSave.Filter = "SQLite (*.db3)|*.db3|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        ofdSave.Title = oLanguage.CT("Auswahl Datendatei")
        ofdSave.FileName = Path.Combine(sDatabasePath, "dkgUpdate.db3")
        ofdSave.InitialDirectory = sDatabasePath
        If ofdSave.ShowDialog() = DialogResult.OK Then
            ' Target connection for the copy; bCreateDatabaseFile lets the SQLite file be created
            ' when it does not exist yet.
            Dim cConnection As New DB_Connection
            cConnection.sDataSource = ofdSave.FileName
            cConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
            cConnection.bTrustedConnection = False
            cConnection.bLog = True
            cConnection.bTransaction = True
            cConnection.bCreateDatabaseFile = True
            ' The copy writes its errors to the same log location as the main connection.
            cConnection.sErrorLogPath = tConnection.sErrorLogPath
            Dim cBackColor As Color
            ' The options store the alternating row colour as an ARGB integer; without that key a
            ' fixed light yellow (254, 254, 216) is used.
            If oOptions.ContainsKey("AlternatingRowsColor") = True Then
                cBackColor = Color.FromArgb(CType(oOptions("AlternatingRowsColor"), Integer))
            Else
                cBackColor = Color.FromArgb(254, 254, 216)
            End If
            Dim rm As New Resources.ResourceManager("cynedex.Text", Me.GetType().Assembly)
            Dim sDkgUpdateCreateSQLite As String = rm.GetObject("DkgUpdateCreateSQLite").ToString
            ' The resource text is Base64-decoded and then decompressed into the schema script for
            ' the target; the tblLogBookDKG definition is appended so the copy always gets that
            ' table as well.
            Dim sSqlCommand As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(sDkgUpdateCreateSQLite), False)
            sSqlCommand &= Environment.NewLine & "CREATE TABLE tblLogBookDKG (ldate Date NOT NULL, ltyp NVARCHAR (1) NOT NULL, ltext NVARCHAR(60) NOT NULL);"
            ' An empty index script means CopyDatabase adds no extra indexes after copying.
            Dim sSqlAddIndex As String = ""
            ' The copy runs inside the modal dialog, so the log-book question below only comes
            ' once copying has finished or been closed.
            Using cCopyDatabase As New CopyDatabase(tDkgConnection, cConnection, sSqlCommand, sSqlAddIndex, cBackColor, nStyle, False)
                cCopyDatabase.ShowDialog()
            End Using

            ' Used as the caption of the question box; it shows today's date followed by month and
            ' year passed through FillWithNulls at widths 2 and 4.
            Dim sConfirm As String
            sConfirm = DateAndTime.Date2String(DateTime.Now) & "; " & _
            Functions.FillWithNulls(DateTime.Now.Month.ToString, 2) & "/" & _
            Functions.FillWithNulls(DateTime.Now.Year.ToString, 4) & _
            " DKG-Blöcke modifiziert'"
            ' Button2 (No) is the default, so pressing Enter leaves the log-book rows unchanged.
            If MessageBox.Show("tblLogBookDKG Einträge setzen?", sConfirm, MessageBoxButtons.YesNo, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                Using db As New Database(cConnection, "tblLogBookDKG")
                    ' Neither UPDATE has a WHERE clause, so every row of tblLogBookDKG gets
                    ' today's ISO date and then the same month/year text.
                    Dim sResult As String = db.ExecuteSql("UPDATE tblLogBookDKG SET ldate = '" & DateAndTime.Date2ISODate(DateTime.Now) & "'")
                    sResult &= db.ExecuteSql("UPDATE tblLogBookDKG SET ltext = '" & Functions.FillWithNulls(System.DateTime.Now.Month.ToString, 2) & "/" & Functions.FillWithNulls(System.DateTime.Now.Year.ToString, 4) & " DKG-Blöcke modifiziert'")
                    ' The two ExecuteSql results are joined, so an error text from either
                    ' statement ends up in the error box, and only two empty results count as
                    ' success.
                    If String.IsNullOrEmpty(sResult) = True Then
                        MessageBox.Show("tblLogBookDKG Einträge erfolgt!")
                    Else
                        MessageBox.Show(sResult, "Datenbankfehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End Using
            End If
        Else
            ' Reached when the save dialog is cancelled; no copy is made.
            MessageBox.Show(oLanguage.CT("Es wurde keine dkgUpdateDatei ausgewählt!"), oLanguage.CT("Vorgang abgebrochen!"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Looks for dkgUpdate.mdb, then dkgUpdate.accdb, in the base directory, and asks the user only
    ''' if neither exists. It also sets sDatabasePath to the base directory, which the save dialog
    ''' and the cleanup workers rely on. Returns False when no Access file is chosen or no Access
    ''' provider is found.
    ''' </summary>
    Private Function InitDkgConnection() As Boolean
        Dim sExtension As String = ""
        Dim sPath As String = ""
        sDatabasePath = Directorys.GetBaseDirectory
        ' The .mdb file wins when both files exist; any exception from the checks is swallowed,
        ' leaving sExtension empty so the file dialog is offered instead.
        Try
            If Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.mdb")) = True Then
                sPath = Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.mdb")
                sExtension = ".mdb"
            ElseIf Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.accdb")) = True Then
                sPath = Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.accdb")
                sExtension = ".accdb"
            End If
            tDkgConnection.sDataSource = sPath
        Catch
        End Try
        ' The user is only asked when neither default file was found in the base directory.
        If String.IsNullOrWhiteSpace(sExtension) = True Then
            ' The filter lists only *.mdb, but the all-files entry still lets an .accdb file be
            ' picked.
            ofdLoad.Filter = "Access (*.mdb)|*.mdb|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
            ofdLoad.Title = oLanguage.CT("Auswahl Datendatei")
            ofdLoad.FileName = Path.Combine(Directorys.GetBaseDirectory, "dkgUpdate.mdb")
            ofdLoad.InitialDirectory = Directorys.GetBaseDirectory
            If ofdLoad.ShowDialog() = DialogResult.OK Then
                Try
                    ' Extensions are compared in lower case, so ".MDB" is accepted; a file with
                    ' any other extension leaves sExtension empty and ends in the Case Else below.
                    If Files.ExistFile(ofdLoad.FileName) = True AndAlso Files.GetFileExtension(ofdLoad.FileName).ToLower = ".mdb" Then
                        sPath = ofdLoad.FileName
                        sExtension = ".mdb"
                    ElseIf Files.ExistFile(ofdLoad.FileName) = True AndAlso Files.GetFileExtension(ofdLoad.FileName).ToLower = ".accdb" Then
                        sPath = ofdLoad.FileName
                        sExtension = ".accdb"
                    End If
                    tDkgConnection.sDataSource = sPath
                Catch
                End Try
            End If
        End If

        ' The provider string depends on the format: the second argument is False for .mdb and
        ' True for .accdb, and bForceJet40 is passed through unchanged.
        Select Case sExtension
            Case ".mdb"
                tDkgConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                Dim sProvider As String = Functions.GetOLEDBProviderString(bForceJet40, False)
                If String.IsNullOrWhiteSpace(sProvider) = False Then
                    tDkgConnection.sProvider = sProvider
                Else
                    MessageBox.Show(oLanguage.CT("Kein Access Treiber installiert!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            Case ".accdb"
                tDkgConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                Dim sProvider As String = Functions.GetOLEDBProviderString(bForceJet40, True)
                If String.IsNullOrWhiteSpace(sProvider) = False Then
                    tDkgConnection.sProvider = sProvider
                Else
                    MessageBox.Show(oLanguage.CT("Kein Access Treiber installiert!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
            ' No usable file, including a cancelled dialog, returns False without a message, so
            ' the caller simply stops.
            Case Else
                Return False
        End Select
        Return True
    End Function

#End Region

#Region " Historic "

    ''' <summary>
    ''' A True flag from the case form marks historic data: the three block menus are disabled and
    ''' the historic label is shown; False reverses both.
    ''' </summary>
    Private Sub frmWadCase_Historic(ByVal sender As Object, ByVal e As BoolEventArgs) Handles frmWadCase.Historic
        If e.bBoolean = True Then
            mnuTestblock.Enabled = False
            mnuBlockPatient.Enabled = False
            mnuBlock.Enabled = False

            lbHistoric.Visible = True
        Else
            mnuTestblock.Enabled = True
            mnuBlockPatient.Enabled = True
            mnuBlock.Enabled = True

            lbHistoric.Visible = False
        End If
    End Sub

#End Region

#Region " Start "

    ''' <summary>
    ''' Options are read back after the dialog closes but before it is disposed, so changes made in
    ''' the test protocol replace the form's oOptions.
    ''' </summary>
    Private Sub mnuTestProtocol_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTestProtocol.Click
        Using oTestProtocol As New WadTestProtocol(tConnection, oOptions, bExtendedGender)
            oTestProtocol.ShowDialog()
            oOptions = oTestProtocol.Options
        End Using
    End Sub

    ''' <summary>
    ''' On every resize, all controls on the form are walked recursively.
    ''' </summary>
    Private Sub WinAlldat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ComboBoxBug(Controls)
    End Sub

    ''' <summary>
    ''' Overload for a collection; each child goes to the single-control overload, which recurses
    ''' back here for nested containers.
    ''' </summary>
    Private Sub ComboBoxBug(oControls As Control.ControlCollection)
        For Each oChild As Control In oControls
            ComboBoxBug(oChild)
        Next
    End Sub

    Private Sub ComboBoxBug(oControl As Control)
        ' Matching is by exact runtime type name, so only these two combo box types are handled
        ' and derived types with other names are skipped.
        Select Case oControl.[GetType]().ToString()
            Case "Controls1.ComboBox"
                Dim oComboBox As Controls1.ComboBox = TryCast(oControl, Controls1.ComboBox)
                ' Only unfocused boxes lose their selection, so text the user is selecting in the
                ' active box stays selected.
                If Not oComboBox.Focused Then
                    oComboBox.SelectionLength = 0
                End If
            Case "System.Windows.Forms.ComboBox"
                Dim oComboBox As ComboBox = TryCast(oControl, ComboBox)
                If Not oComboBox.Focused Then
                    oComboBox.SelectionLength = 0
                End If
        End Select
        If oControl.HasChildren Then
            ComboBoxBug(oControl.Controls)
        End If
    End Sub

#End Region

#Region " Background "

    Private Sub bgwNotActual_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwNotActual.DoWork
        ' The default result has an empty version and 0 days, so any failure or early exit below
        ' leads the completion handler to show nothing.
        Dim oResult As New OLD_VERSION
        oResult.sResult = ""
        oResult.nDays = 0
        e.Result = oResult
        Try
            ' The build date is a fixed base date plus the third version part as days plus the
            ' fourth part times two seconds; for 1.2.100.3000 that is base + 100 days + 6000 s (1
            ' h 40 min).
            Dim dBuildDate As Date = New DateTime(630822816000000000)
            dBuildDate = dBuildDate.AddDays(CType(Application.ProductVersion.Split(CChar("."))(2), Double))
            ' The whole check runs only when the fourth version part is below 60000; otherwise the
            ' default empty result stands.
            If CType(Application.ProductVersion.Split(CChar("."))(3), Double) < 60000 Then
                ' When bVersion is set, the seconds come from sVersion's fourth part, and the
                ' product version is the fallback if that part cannot be read.
                If bVersion = True Then
                    Try
                        dBuildDate = dBuildDate.AddSeconds(CType(sVersion.Split(CChar("."))(3), Double) * 2)
                    Catch
                        dBuildDate = dBuildDate.AddSeconds(CType(Application.ProductVersion.Split(CChar("."))(3), Double) * 2)
                    End Try
                Else
                    dBuildDate = dBuildDate.AddSeconds(CType(Application.ProductVersion.Split(CChar("."))(3), Double) * 2)
                End If

                ' dLastCheck holds the newest update date accepted so far, so the loop ends with
                ' the newest qualifying version.
                Dim dLastCheck As Date = dBuildDate
                Dim sUpdate As String = oLanguage.CT("CyneDex Update auf Version")
                Using db As New Database(tConnection, "tblLogBookSys")
                    ' Reads system log-book entries of type 'u' dated on or after this build's
                    ' date.
                    db.SqlDataSet("SELECT ltext FROM tblLogBookSys WHERE ltyp = 'u' AND ldate >= " & db.SQLDateString(DateAndTime.Date2ISODate(dBuildDate)))
                    If db.DataRowCount > 0 Then
                        Dim oResults() As String = Nothing
                        db.GetDataColumn(Of String)(oResults, 0)
                        For Each sResult As String In oResults
                            Try
                                ' Only entries that start with the localised update text count;
                                ' the version is the first word after that prefix.
                                If sResult.Trim.StartsWith(sUpdate) = True Then
                                    sResult = sResult.Replace(sUpdate & " ", "")
                                    sResult = sResult.Split(CChar(" "))(0)
                                    ' The logged version is turned into a date with the same base,
                                    ' days and two-second rule as the build version.
                                    Dim dUpdate As New DateTime(630822816000000000)
                                    dUpdate = dUpdate.AddDays(CType(sResult.Split(CChar("."))(2), Double))
                                    dUpdate = dUpdate.AddSeconds(CType(sResult.Split(CChar("."))(3), Double) * 2)
                                    ' An entry is taken only if it is newer than this build and
                                    ' newer than the best found so far, while dLastCheck is still
                                    ' earlier than now.
                                    If Date.Compare(dBuildDate, dUpdate) < 0 AndAlso Date.Compare(dLastCheck, dUpdate) < 0 AndAlso Date.Compare(dLastCheck, Date.Now) < 0 Then
                                        dLastCheck = dUpdate
                                        oResult.sResult = sResult
                                        Try
                                            ' The day difference is rounded to an Integer; for
                                            ' build +100 days and update +250 days, nDays is 150.
                                            oResult.nDays = CType((dUpdate - dBuildDate).TotalDays, Integer)
                                        Catch
                                            oResult.nDays = 0
                                        End Try
                                        ' The result is republished after each accepted entry, so
                                        ' the last accepted (newest) version is what completes.
                                        e.Result = oResult
                                    End If
                                End If
                            Catch
                            End Try
                        Next
                    End If
                End Using
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Warning frequency grows with the gap: 90–182 days warns on Tuesdays, 183–365 days on
    ''' Tuesdays and Thursdays, and 366 days or more every time; for nDays = 200 the warning appears
    ''' only on Tuesday or Thursday.
    ''' </summary>
    Private Sub bgwNotActual_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwNotActual.RunWorkerCompleted
        Dim oResult As OLD_VERSION = CType(e.Result, OLD_VERSION)
        ' A gap under 90 days or no version found shows nothing.
        If String.IsNullOrWhiteSpace(oResult.sResult) <> True AndAlso oResult.nDays >= 90 Then
            If oResult.nDays < 183 Then
                If DateTime.Now.DayOfWeek = DayOfWeek.Tuesday Then
                    MessageBox.Show(oLanguage.CT("Sie verwenden eine veraltete") & " " & Application.ProductName & " " & oLanguage.CT("Version!") & " " & oLanguage.CT("Bitte aktualisieren Sie das Programm auf Version") & " " & oResult.sResult & " " & oLanguage.CT("oder lassen Sie es von Ihrer IT-Abteilung aktualisieren!"), Application.ProductName & " " & Application.ProductVersion, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            ElseIf oResult.nDays < 366 Then
                If DateTime.Now.DayOfWeek = DayOfWeek.Tuesday OrElse DateTime.Now.DayOfWeek = DayOfWeek.Thursday Then
                    MessageBox.Show(oLanguage.CT("Sie verwenden eine veraltete") & " " & Application.ProductName & " " & oLanguage.CT("Version!") & " " & oLanguage.CT("Bitte aktualisieren Sie das Programm auf Version") & " " & oResult.sResult & " " & oLanguage.CT("oder lassen Sie es von Ihrer IT-Abteilung aktualisieren!"), Application.ProductName & " " & Application.ProductVersion, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            ElseIf oResult.nDays >= 366 Then
                MessageBox.Show(oLanguage.CT("Zwischen der von Ihnen verwendeten") & " " & Application.ProductName & " " & oLanguage.CT("Version und der im Netzwerk verwendeten Version liegt mehr als ein Jahr!") & " " & oLanguage.CT("Bitte aktualisieren Sie das Programm auf Version") & " " & oResult.sResult & " " & oLanguage.CT("oder lassen Sie es von Ihrer IT-Abteilung aktualisieren!"), Application.ProductName & " " & Application.ProductVersion, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
        ' The three worker completion handlers share this counter; each one increments it until it
        ' reaches nStartTimerLogFinishMax, and the handler that finds it there stops the start
        ' timer.
        If nStartTimerLogFinish >= nStartTimerLogFinishMax Then
            oStartTimer.Stop()
            sStartTimerLog &= "Event StartTimer.Stop: " & oStartTimer.TimerResultAutoExtended3() & Environment.NewLine
        Else
            nStartTimerLogFinish += 1
        End If
        ' The timing line for this handler is appended whether or not the timer was stopped.
        sStartTimerLog &= "Event bgwNotActual_RunWorkerCompleted: " & oStartTimer.TimerResultAutoExtended3() & Environment.NewLine
    End Sub

#End Region

#Region " Patches "

    Private Sub mnuCheckDatabaseIntegrity_Click(sender As Object, e As EventArgs) Handles mnuCheckDatabaseIntegrity.Click
        ' The check only reports; its text opens in a non-modal viewer centred on this form.
        Dim sResult As String = WadFunctions.CheckDatabaseIntegrity(mnuCheckDatabaseIntegrity.Text, tConnection, bNorvivex)
        Dim frmTextViewer As New WadTextViewer(sResult, mnuCheckDatabaseIntegrity.Text, True, oLanguage.Style)
        frmTextViewer.StartPosition = FormStartPosition.CenterParent
        frmTextViewer.Show()
    End Sub

    Private Sub mnuRepairDatabaseIntegrity_Click(sender As Object, e As EventArgs) Handles mnuRepairDatabaseIntegrity.Click
        DbIntegrityRepair(False)
    End Sub

    Private Sub mnuRepairDatabaseIntegrity2_Click(sender As Object, e As EventArgs) Handles mnuRepairDatabaseIntegrity2.Click
        DbIntegrityRepair(True)
    End Sub

    ''' <summary>
    ''' Shared by both repair menus; bDatepatchtest is passed straight to the repair routine and is
    ''' True only for the second menu.
    ''' </summary>
    Private Sub DbIntegrityRepair(bDatepatchtest As Boolean)
        ' Cancel is the default button, because the repair deletes data.
        If MessageBox.Show(oLanguage.CT("Diese Funktion löscht fehlerhafte Daten aus der Datenbank und sollte nur nach Sicherung der Datenbank ausgeführt werden!") & Environment.NewLine & oLanguage.CT("Wollen Sie fortfahren?"), oLanguage.CT("Datenbankintegrität reparieren"), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            Select Case tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQLITE
                    ' A journal or lock file next to the database suggests another client still
                    ' has it open, so the repair is refused; database types other than SQLite and
                    ' Access skip this check.
                    If Files.ExistFile(tConnection.sDataSource & "-journal") = True Then
                        MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .db3-journal vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbankintegrität Reparatur erneut durch!"), oLanguage.CT("Datenbankintegrität reparieren"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                Case DB_Connection.eDatabaseType.DB_ACCESS
                    ' Access files that are not .mdb are checked for the .laccdb lock file instead
                    ' of .ldb.
                    If Files.GetFileExtension(tConnection.sDataSource).ToLower = ".mdb" Then
                        If Files.ExistFile(Path.Combine(Files.GetFileDirectory(tConnection.sDataSource), Files.GetFileName(tConnection.sDataSource) & ".ldb")) = True Then
                            MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .ldb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbankintegrität Reparatur erneut durch!"), oLanguage.CT("Datenbankintegrität reparieren"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return
                        End If
                    Else
                        If Files.ExistFile(Path.Combine(Files.GetFileDirectory(tConnection.sDataSource), Files.GetFileName(tConnection.sDataSource) & ".laccdb")) = True Then
                            MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .laccdb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbankintegrität Reparatur erneut durch!"), oLanguage.CT("Datenbankintegrität reparieren"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Return
                        End If
                    End If
            End Select
            Dim sLog As String = ""
            ' An empty result means the repair succeeded; sLog is filled with the repair log
            ' either way.
            Dim sResult As String = WadFunctions.RepairDatabaseIntegity(tConnection, bNorvivex, bDatepatchtest, sLog)
            If String.IsNullOrWhiteSpace(sResult) = True Then
                ' The connection is closed before compacting; a failed compact still reports the
                ' repair as done, adding a note that another user may be connected.
                Using db As New Database(tConnection, "")
                    db.CloseConnection()
                    If db.CompactDatabase() = True Then
                        MessageBox.Show(oLanguage.CT("Datenbankintegrität erfolgreich repariert!"), oLanguage.CT("Datenbankintegrität reparieren"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show(oLanguage.CT("Datenbankintegrität erfolgreich repariert!") & Environment.NewLine & oLanguage.CT("Datenbank konnte anschließend nicht bereinigt/repariert werden!") & Environment.NewLine & oLanguage.CT("Stellen Sie sicher, dass kein weiterer Benutzer") & Environment.NewLine & oLanguage.CT("auf die Datenbank zugreift!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    ' The repair log is shown modally after the success or compact message.
                    Using sForm As New WadTextViewer(sLog, mnuRepairDatabaseIntegrity.Text, True, oLanguage.Style)
                        sForm.StartPosition = FormStartPosition.CenterParent
                        sForm.ShowDialog()
                    End Using
                End Using
            Else
                MessageBox.Show(oLanguage.CT("Datenbankintegrität konnte nicht hergestellt werden!") & Environment.NewLine & sResult, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

#End Region

#Region " Tools "

    Private Sub mnuDecompressDirectory_Click(sender As Object, e As EventArgs) Handles mnuDecompressDirectory.Click
        Using openFileDialogBase As New OpenFileDialog
            openFileDialogBase.Multiselect = False
            openFileDialogBase.FileName = ""
            openFileDialogBase.Title = oLanguage.CT("Auswahl Archiv-Datei")
            openFileDialogBase.Filter = oLanguage.CT("Archiv-Datei") & " (*.zip, *.7-Zip, *.rar)|*.zip;*.7z;*.rar"
            If openFileDialogBase.ShowDialog() = DialogResult.OK Then
                Dim sPassword As String = ""
                ' The password is optional, and an empty string is passed on when none is entered.
                Using frmLogin As New Login2(oLanguage.CT("Archiv Passwort (Optional)"), nStyle)
                    If bEnhancedSecurity = True Then
                        frmLogin.EnhancedSecurity()
                    End If
                    sPassword = frmLogin.ShowDialog()
                End Using
                ' Files are extracted into the folder that holds the archive itself.
                If Crypt.DecompressFiles(openFileDialogBase.FileName, Files.GetFileDirectory(openFileDialogBase.FileName), False, sPassword) = True Then
                    MessageBox.Show(oLanguage.CT("Dateien entpackt!"), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(oLanguage.CT("Archiv konnte nicht entpackt werden!"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Releases the child forms and the language object together with the main form; each is
    ''' checked for Nothing because it may never have been created.
    ''' </summary>
    Private Sub WinAlldat_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Me.frmWadCase IsNot Nothing Then
            frmWadCase.Dispose()
        End If
        If Me.frmOptions IsNot Nothing Then
            frmOptions.Dispose()
        End If
        If Me.frmExport IsNot Nothing Then
            frmExport.Dispose()
        End If
        If oLanguage IsNot Nothing Then
            oLanguage.Dispose()
        End If
    End Sub

    Private Sub mnuReportViewer_Click(sender As Object, e As System.EventArgs) Handles mnuReportViewer.Click
        Dim ReportViewer As New ReportBase()
        ReportViewer.Show()
    End Sub

    Private Sub bgwClean_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwClean.DoWork
        ' The argument is one string of file names separated by CRLF, LF or '|'; CRLF is replaced
        ' before LF so it does not leave an empty entry.
        For Each sFile As String In e.Argument.ToString.Replace(Environment.NewLine, "|").Replace(ControlChars.Lf, CChar("|")).Split(CChar("|"))
            ' An entry starting with '@' is deleted from the base directory, and the '@' is
            ' removed wherever it appears in the name.
            If sFile.Trim.StartsWith("@") Then
                If Files.DeleteFile(Path.Combine(Directorys.GetBaseDirectory, sFile.Replace("@", "").Trim)) = True Then
                    Application.DoEvents()
                End If
            Else
                ' Other entries move into the Backup folder under sDatabasePath with their file
                ' name kept; if the move fails, the file is deleted from the base directory
                ' instead.
                If Files.MoveFile(Path.Combine(Directorys.GetBaseDirectory, sFile.Trim), Path.Combine(Path.Combine(sDatabasePath, "Backup"), Files.GetFileNameWithExtension(sFile.Trim)), False) = True Then
                    Application.DoEvents()
                Else
                    If Files.DeleteFile(Path.Combine(Directorys.GetBaseDirectory, sFile.Trim)) = True Then
                        Application.DoEvents()
                    End If
                End If
            End If
            Application.DoEvents()
        Next
    End Sub


    ''' <summary>
    ''' Same shared start-timer counter logic as in bgwNotActual_RunWorkerCompleted.
    ''' </summary>
    Private Sub bgwClean_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwClean.RunWorkerCompleted
        If nStartTimerLogFinish >= nStartTimerLogFinishMax Then
            oStartTimer.Stop()
            sStartTimerLog &= "Event StartTimer.Stop: " & oStartTimer.TimerResultAutoExtended3() & Environment.NewLine
        Else
            nStartTimerLogFinish += 1
        End If
        sStartTimerLog &= "Event bgwClean_RunWorkerCompleted: " & oStartTimer.TimerResultAutoExtended3() & Environment.NewLine
    End Sub

    Private Sub bgwClearOldDkgBackupDBs_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwClearOldDkgBackupDBs.DoWork
        ' Scans the Backup folder under sDatabasePath without any name filter; the name test below
        ' does the selection.
        For Each sFile As String In Directorys.GetFilesInDirectory(Path.Combine(sDatabasePath, "Backup"), False, False, "", Directorys.eFileSort.None)
            ' The lowered name is searched, so the marker matches in any letter case.
            If sFile.ToLower.Contains("dkg_backup_cynedexdb_") = True Then
                ' Files last written more than seven days ago are deleted; a backup written 8 days
                ' ago goes, one written 6 days ago stays.
                If Date.Compare(Files.GetFileData(sFile).dtLastWriteTime, DateTime.Now.AddDays(-7)) < 0 Then
                    Files.DeleteFile(sFile)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same shared start-timer counter logic as the other two completion handlers.
    ''' </summary>
    Private Sub bgwClearOldDkgBackupDBs_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwClearOldDkgBackupDBs.RunWorkerCompleted
        If nStartTimerLogFinish >= nStartTimerLogFinishMax Then
            oStartTimer.Stop()
            sStartTimerLog &= "Event StartTimer.Stop: " & oStartTimer.TimerResultAutoExtended3() & Environment.NewLine
        Else
            nStartTimerLogFinish += 1
        End If
        sStartTimerLog &= "Event bgwClearOldDkgBackupDBs_RunWorkerCompleted: " & oStartTimer.TimerResultAutoExtended3() & Environment.NewLine
    End Sub


#End Region

#End Region

#Region " Windows Form Designer generated code "

	'###############################################################################################################
	'Form Dispose
	'###############################################################################################################

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Designer components are released only on an explicit dispose, and the Finally block
		' makes sure the base form is disposed even if that throws.
		Try
			If disposing Then
				If Not (components Is Nothing) Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

#End Region

End Class
