' Handles the main window's menu commands and unhandled exceptions. Most handlers either forward
' to the case form frmWadCase or open a dialog that receives the shared connection tConnection,
' the options table oOptions and the style nStyle. Print commands save the open case before
' calling its print methods. The backup commands refuse to run while a database lock or journal
' file exists, then ask for a folder and an optional password and build a time-stamped archive
' name. They pass a BGW_BACKUP value to the bgwBackup worker while a modal wait dialog blocks the
' window. Backup does the same with stored settings and no prompts.
Imports System.IO

Partial Public Class WinAlldat
   Inherits Form

#Region "Private Declarations"
   ''' <summary>
   ''' Read only by mnuTestblock2, which passes it as the fourth WadTestblock argument.
   ''' </summary>
   Private bDkgCopy As Boolean

#End Region

#Region "Public Methods & Modules"
   ''' <summary>
   ''' A null e does nothing. The two branches differ in where the exception text goes, and both
   ''' build the log path by the same rule.
   ''' </summary>
   Public Sub SystemUnhandledException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
      ' Forms are made on the UI thread only: another thread's exception goes to the log file alone.
      If e IsNot Nothing AndAlso InvokeRequired Then
         ' The log is the product-named .log in sGlobalPath only for a read-only install with a
         ' global path set; otherwise an empty string is passed to Log.
         Dim sLogFile As String = If(bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath), Path.Combine(sGlobalPath, Application.ProductName & ".log"), "")
         Using oLog As New Log(sLogFile, 1, True)
            oLog.WriteLog(Application.ProductName & " " & Application.ProductVersion & Environment.NewLine & e.ExceptionObject.ToString(), 1)
         End Using
      ElseIf e IsNot Nothing Then
         If bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
            ' Same path rule as the log branch: a read-only install with a global path gives the
            ' dialog the .log path, otherwise it gets an empty path.
            Using frm As New ErrorLog(e.ExceptionObject.ToString(), System.IO.Path.Combine(sGlobalPath, Application.ProductName & ".log"), nStyle)
               frm.StartPosition = FormStartPosition.CenterParent
               frm.ShowDialog()
            End Using
         Else
            Using frm As New ErrorLog(e.ExceptionObject.ToString(), "", nStyle)
               frm.StartPosition = FormStartPosition.CenterParent
               frm.ShowDialog()
            End Using

         End If
      End If
   End Sub

#End Region

#Region "Menu"

   ''' <summary>
   ''' Shows the About dialog with the stat value for the active mode; only the bNorvivex case uses
   ''' the AboutNorvivex form.
   ''' </summary>
   Private Sub mnuAbout_Click(sender As Object, e As EventArgs) Handles mnuAbout.Click
      ' Stat value priority is bNorvivex, then SQL Server, then SQLite, with Access as the
      ' default; mnuOptions uses the same order.
      If bNorvivex Then
         ' This local empty string shadows the class field sIntranetFolder, so each About variant
         ' receives an empty folder whatever the UpdateFolder option holds.
         Dim sIntranetFolder = ""
         Using frm As New AboutNorvivex(sIntranetFolder, False, Me.nNorvivexStat)
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
         End Using
      ElseIf bForceSqlServer Then
         Dim sIntranetFolder = ""
         Using frm As New About(sIntranetFolder, False, Me.nSqlServerStat)
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
         End Using
      ElseIf bForceSQLite Then
         Dim sIntranetFolder = ""
         Using frm As New About(sIntranetFolder, False, Me.nSQLiteStat)
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
         End Using
      Else
         Dim sIntranetFolder = ""
         Using frm As New About(sIntranetFolder, False, Me.nAccessStat)
            frm.StartPosition = FormStartPosition.CenterParent
            frm.ShowDialog()
         End Using
      End If
   End Sub

   Private Sub mnuClose_Click(sender As Object, e As EventArgs) Handles mnuClose.Click
      Me.Close()
   End Sub

   ''' <summary>
   ''' Opens the language editor with the alternating row color from the options, or a pale yellow
   ''' default when the option is absent.
   ''' </summary>
   Private Sub mnuLanguages_Click(sender As Object, e As EventArgs) Handles mnuLanguages.Click
      Dim oAlternatingRowsColor As Color
      If oOptions.ContainsKey("AlternatingRowsColor") Then
         ' The option holds a packed ARGB integer that Color.FromArgb(Integer) unpacks, so a
         ' stored value of -65536 gives opaque red.
         oAlternatingRowsColor = Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
      Else
         oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
      End If
      ' Under a debugger the editor opens modeless and is not disposed here, leaving the main
      ' window usable; otherwise it is modal and disposed by Using.
      If Debugger.IsAttached Then
         Dim frm As New EditLanguage(nStyle, oAlternatingRowsColor)
         frm.StartPosition = FormStartPosition.CenterParent
         ' Only style 0 changes the tab pages: they get the system control color when
         ' ClassicTabPage is true or absent, and keep their own color when the option is present
         ' and false.
         If nStyle = 0 Then
            If oOptions.ContainsKey("ClassicTabPage") Then
               If CType(oOptions("ClassicTabPage"), Boolean) Then
                  frm.tpControls.BackColor = SystemColors.Control
                  frm.tpHelp.BackColor = SystemColors.Control
                  frm.tpOptions.BackColor = SystemColors.Control
                  frm.tpReplace.BackColor = SystemColors.Control
               End If
            Else
               frm.tpControls.BackColor = SystemColors.Control
               frm.tpHelp.BackColor = SystemColors.Control
               frm.tpOptions.BackColor = SystemColors.Control
               frm.tpReplace.BackColor = SystemColors.Control
            End If
         End If
         frm.Show()
      Else
         Using frm As New EditLanguage(nStyle, oAlternatingRowsColor)
            frm.StartPosition = FormStartPosition.CenterParent
            ' Same tab-page color rule as the debugger branch above.
            If nStyle = 0 Then
               If oOptions.ContainsKey("ClassicTabPage") Then
                  If CType(oOptions("ClassicTabPage"), Boolean) Then
                     frm.tpControls.BackColor = SystemColors.Control
                     frm.tpHelp.BackColor = SystemColors.Control
                     frm.tpOptions.BackColor = SystemColors.Control
                     frm.tpReplace.BackColor = SystemColors.Control
                  End If
               Else
                  frm.tpControls.BackColor = SystemColors.Control
                  frm.tpHelp.BackColor = SystemColors.Control
                  frm.tpOptions.BackColor = SystemColors.Control
                  frm.tpReplace.BackColor = SystemColors.Control
               End If
            End If
            frm.ShowDialog()
         End Using
      End If
   End Sub

   Private Sub mnuHelpMain_Click(sender As Object, e As EventArgs) Handles mnuHelpMain.Click
      Help.ShowHelp(Me, "cynedex.chm")
   End Sub

   ''' <summary>
   ''' The commands from here on forward to frmWadCase; OpenCaseData takes the name of the tab page
   ''' to show, such as tpAnamnese.
   ''' </summary>
   Private Sub mnuNewCase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewCase.Click
      frmWadCase.NewCase()
   End Sub

   Private Sub mnuNewPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewPatient.Click
      frmWadCase.OpenPatient(True)
   End Sub

   Private Sub mnuEditPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEditPatient.Click
      frmWadCase.OpenPatient(False)
   End Sub

   Private Sub mnuAnamese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAnamese.Click
      frmWadCase.OpenCaseData("tpAnamnese")
   End Sub

   Private Sub mnuBlockPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlockPatient.Click
      frmWadCase.OpenPatientBlock()
   End Sub

   Private Sub mnuBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBlock.Click
      frmWadCase.OpenBlock()
   End Sub

   Private Sub mnuPlainText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlainText.Click
      frmWadCase.OpenFreeText()
   End Sub

   Private Sub mnuReaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReaction.Click
      frmWadCase.OpenReaction()
   End Sub

   Private Sub nuRelevance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nuRelevance.Click
      frmWadCase.OpenCaseData("tpRelevance")
   End Sub

   Private Sub mnuDocumentation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDocumentation.Click
      frmWadCase.OpenCaseData("tpDocumentation")
   End Sub

   Private Sub mnuQmCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQmCase.Click
      frmWadCase.OpenQmCase()
   End Sub

   ''' <summary>
   ''' SaveCase runs first so the case is stored before it is printed; the other print commands
   ''' follow the same order.
   ''' </summary>
   Private Sub mnuPrintTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintTest.Click
      frmWadCase.SaveCase()
      frmWadCase.PrintTest()
   End Sub

   ''' <summary>
   ''' Prints the protocol with False and then True, then the findings with True; mnuPrintFindings
   ''' ends with the same two calls after its own findings print.
   ''' </summary>
   Private Sub mnuPrintProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintProtocol.Click
      frmWadCase.SaveCase()
      frmWadCase.PrintProtocol(False)
      frmWadCase.PrintProtocol(True)
      frmWadCase.PrintFindings(True)
   End Sub

   Private Sub mnuPrintRelevance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintRelevance.Click
      frmWadCase.SaveCase()
      frmWadCase.PrintRelevance()
   End Sub

   Private Sub mnuPrintFindings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintFindings.Click
      frmWadCase.SaveCase()
      frmWadCase.PrintFindings(False)
      frmWadCase.PrintProtocol(True)
      frmWadCase.PrintFindings(True)
   End Sub

   ''' <summary>
   ''' The warning is built from three translated pieces joined by spaces and is shown before the
   ''' block editor opens.
   ''' </summary>
   Private Sub mnuTestblock2_Click(sender As System.Object, e As EventArgs) Handles mnuTestblock2.Click
      MessageBox.Show(oLanguage.CT("Vorsicht bei Blockänderungen: Bitte alte Patienten mit Blöcken, die Sie nun ändern wollen, erst") & " " & oLanguage.CT("vorher dokumentieren. Nach einer Blockänderung ist die alte Blockvariante nur noch für laufende") & " " & oLanguage.CT("Testungen/Ablesungen und Ausdrucke verfügbar!"), oLanguage.CT("Testreihenverwaltung"))
      ' When bNorvivex is set, the field is cleared for the rest of the session, not only for this
      ' dialog.
      If bNorvivex Then bDkgCopy = False
      Using Testblock As New WadTestblock(tConnection, oOptions, False, bDkgCopy, bNorvivex)
         Testblock.ShowDialog()
      End Using
   End Sub

   Private Sub mnuTestblock4_Click(sender As System.Object, e As EventArgs) Handles mnuTestblock4.Click
      MessageBox.Show(oLanguage.CT("Vorsicht bei Blockänderungen: Bitte alte Patienten mit Blöcken, die Sie nun ändern wollen, erst") & " " & oLanguage.CT("vorher dokumentieren. Nach einer Blockänderung ist die alte Blockvariante nur noch für laufende") & " " & oLanguage.CT("Testungen/Ablesungen und Ausdrucke verfügbar!"), oLanguage.CT("Testreihenverwaltung"))
      ' Unlike mnuTestblock2, this passes True as the third argument and always passes False for
      ' the copy flag.
      Using Testblock As New WadTestblock(tConnection, oOptions, True, False, bNorvivex)
         Testblock.ShowDialog()
      End Using
   End Sub

   ''' <summary>
   ''' Full backup, type "full"; it follows the same flow as mnuBackupDB but has its own extension
   ''' rule and no title change for bNorvivex.
   ''' </summary>
   Private Sub mnuBackupFull_Click(sender As Object, e As EventArgs)
      ' Refuses to start while a lock or journal file beside the database exists; database types
      ' other than Access and SQLite skip this check.
      Select Case tConnection.nDatabaseTypeIndex
         Case DB_Connection.eDatabaseType.DB_ACCESS
            ' An .mdb file's lock file ends in .ldb and any other Access file's in .laccdb;
            ' ToLower makes the extension test case-insensitive.
            If Files.GetFileExtension(tConnection.sDataSource).ToLower() = ".mdb" Then
               If ExistFile(Path.Combine(GetFileDirectory(tConnection.sDataSource), GetFileName(tConnection.sDataSource) + ".ldb")) Then
                  MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .ldb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbanksicherung erneut durch!"), oLanguage.CT("WinAlldat / ALDATRA Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                  Exit Sub
               End If
            Else
               If ExistFile(Path.Combine(GetFileDirectory(tConnection.sDataSource), GetFileName(tConnection.sDataSource) + ".laccdb")) Then
                  MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .laccdb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbanksicherung erneut durch!"), oLanguage.CT("WinAlldat / ALDATRA Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                  Exit Sub
               End If
            End If
         Case DB_Connection.eDatabaseType.DB_SQLITE
            ' The SQLite rollback journal is the data source path plus -journal, so C:\data\x.db3
            ' is checked as C:\data\x.db3-journal.
            If ExistFile(tConnection.sDataSource + "-journal") Then
               MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .db3-journal vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbanksicherung erneut durch!"), oLanguage.CT("WinAlldat / ALDATRA Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
               Exit Sub
            End If
      End Select

      fbdDatabaseBackup.Description = oLanguage.CT("WinAlldat / ALDATRA Datensicherung")

      ' A stored BackupPath preselects the folder, and the description is extended so the user
      ' sees which path OK will accept.
      If oOptions.ContainsKey("BackupPath") Then
         fbdDatabaseBackup.SelectedPath = oOptions("BackupPath").ToString
         fbdDatabaseBackup.Description += " (" & oLanguage.CT("Eingestellten Pfad") & " " & fbdDatabaseBackup.SelectedPath & " " & oLanguage.CT("mit Ok übernehmen") & ")"
      End If

      If fbdDatabaseBackup.ShowDialog() = DialogResult.OK Then
         ' The string returned by the Login2 dialog becomes the archive password; with
         ' bEnhancedSecurity the dialog is switched to that mode first.
         Dim sPassword = ""
         Using loginframe As New Login2(nStyle)
            If bEnhancedSecurity Then loginframe.EnhancedSecurity()
            sPassword = loginframe.ShowDialog()
         End Using
         Dim sZipFileName As String
         ' SaveCase runs before the archive is built so the open case is already in the database
         ' being copied.
         frmWadCase.SaveCase()
         ' Extension rule here: a true Zip option gives .zip on Mono and .7z elsewhere, a false
         ' one gives .zip, and no Zip option behaves like true.
         If oOptions.ContainsKey("Zip") Then
            If CType(oOptions("Zip"), Boolean) Then
               If isMono() Then
                  ' The name joins a fixed prefix, the date with dashes removed, an underscore and
                  ' the time with colons removed, so a time of 14:05:09 becomes 140509, since
                  ' colons are not allowed in Windows file names.
                  sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
               Else
                  sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".7z")
               End If
            Else
               sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
            End If
         Else
            If isMono() Then
               sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
            Else
               sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".7z")
            End If
         End If

         ' The status text, the progress bar and frmWait are all set up before the worker starts.
         lbStat2.Text = oLanguage.CT("Datensicherung wird durchgeführt")
         prbStat.Visible = True
         frmWait = New Wait(oLanguage.CT("Datensicherung wird durchgeführt..."), nStyle)
         SaveBackupPath(fbdDatabaseBackup.SelectedPath)
         ' BGW_BACKUP is declared without New and its fields are assigned directly, which works
         ' only because it is a structure.
         Dim params As BGW_BACKUP

         params.sFilePath = sZipFileName
         params.sType = "full"
         params.sPassword = sPassword
         params.bClose = False
         params.bNorvivex = bNorvivex
         ' RunWorkerAsync must come before ShowDialog, because the modal wait dialog blocks this
         ' method until it closes; the other order would start the backup only after the dialog
         ' was dismissed.
         bgwBackup.RunWorkerAsync(params)

         frmWait.ShowDialog()
      End If
   End Sub

   ''' <summary>
   ''' Database-only backup, type "db"; the lock checks and the flow match mnuBackupFull, but here
   ''' the password dialog gets a caption and the progress bar is also enabled.
   ''' </summary>
   Private Sub mnuBackupDB_Click(sender As Object, e As EventArgs) Handles mnuBackupDB.Click
      Select Case tConnection.nDatabaseTypeIndex
         Case DB_Connection.eDatabaseType.DB_ACCESS
            If Files.GetFileExtension(tConnection.sDataSource).ToLower() = ".mdb" Then
               If ExistFile(Path.Combine(GetFileDirectory(tConnection.sDataSource), GetFileName(tConnection.sDataSource) + ".ldb")) Then
                  MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .ldb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbanksicherung erneut durch!"), oLanguage.CT("WinAlldat / ALDATRA Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                  Exit Sub
               End If
            Else
               If ExistFile(Path.Combine(GetFileDirectory(tConnection.sDataSource), GetFileName(tConnection.sDataSource) + ".laccdb")) Then
                  MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .laccdb vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbanksicherung erneut durch!"), oLanguage.CT("WinAlldat / ALDATRA Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                  Exit Sub
               End If
            End If
         Case DB_Connection.eDatabaseType.DB_SQLITE
            If ExistFile(tConnection.sDataSource + "-journal") Then
               MessageBox.Show(oLanguage.CT("Es ist eine offene Datenbank-Logdatei .db3-journal vorhanden! Bitte schließen Sie alle offenen CyneDex Clients und führen Sie die Datenbanksicherung erneut durch!"), oLanguage.CT("WinAlldat / ALDATRA Datensicherung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
               Exit Sub
            End If
      End Select

      fbdDatabaseBackup.Description = oLanguage.CT("WinAlldat / ALDATRA Datensicherung")
      ' When bNorvivex is set, the product name in the dialog title is replaced.
      If bNorvivex Then fbdDatabaseBackup.Description = fbdDatabaseBackup.Description.Replace("ALDATRA", "NORVIVEX")

      If oOptions.ContainsKey("BackupPath") Then
         fbdDatabaseBackup.SelectedPath = oOptions("BackupPath").ToString
         fbdDatabaseBackup.Description += " (" & oLanguage.CT("Eingestellten Pfad") & " " & fbdDatabaseBackup.SelectedPath & " " & oLanguage.CT("mit Ok übernehmen") & ")"
      End If

      If fbdDatabaseBackup.ShowDialog() = DialogResult.OK Then
         Dim sPassword = ""
         Using loginframe As New Login2(oLanguage.CT("Optionale Datei-Verschlüsselung"), nStyle)
            If bEnhancedSecurity Then loginframe.EnhancedSecurity()
            sPassword = loginframe.ShowDialog()
         End Using
         Dim sZipFileName As String
         frmWadCase.SaveCase()
         ' Extension rule here differs from mnuBackupFull: only a true Zip option on a non-Mono
         ' system gives .7z; a false or absent option gives .zip.
         If oOptions.ContainsKey("Zip") Then
            If CType(oOptions("Zip"), Boolean) Then
               If isMono() Then
                  sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
               Else
                  sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".7z")
               End If
            Else
               sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
            End If
         Else
            sZipFileName = Path.Combine(fbdDatabaseBackup.SelectedPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
         End If

         lbStat2.Text = oLanguage.CT("Datensicherung wird durchgeführt")
         prbStat.Enabled = True
         prbStat.Visible = True
         frmWait = New Wait(oLanguage.CT("Datensicherung wird durchgeführt..."), nStyle)
         SaveBackupPath(fbdDatabaseBackup.SelectedPath)
         Dim params As BGW_BACKUP

         params.sFilePath = sZipFileName
         params.sType = "db"
         params.sPassword = sPassword
         params.bClose = False
         params.bNorvivex = bNorvivex
         bgwBackup.RunWorkerAsync(params)

         frmWait.ShowDialog()
      End If
   End Sub

   ''' <summary>
   ''' Shrinks a SQL Server database; for any other database type nothing happens.
   ''' </summary>
   Private Sub mnuShrinkDatabase_Click(sender As Object, e As EventArgs) Handles mnuShrinkDatabase.Click
      Select Case tConnection.nDatabaseTypeIndex
         Case DB_Connection.eDatabaseType.DB_SQL_SERVER
            Using db As New Database(tConnection, "")
               Dim sDatabaseName = tConnection.sDatabase
               ' Brackets are doubled for the bracketed identifier and quotes for the string
               ' literal, so a name my]db becomes [my]]db] and o'db becomes 'o''db'.
               Dim sQuotedName = "[" & sDatabaseName.Replace("]", "]]") & "]"
               Dim sLiteralName = sDatabaseName.Replace("'", "''")
               ' Upper bound 4 gives five statements, indices 0 to 4, run in order.
               Dim script(4) As String
               script(0) = "USE " & sQuotedName
               ' Recovery is switched to SIMPLE around the shrink and set back to FULL at the end;
               ' SHRINKFILE addresses the log by its logical name, taken here as the database name
               ' plus _log, with target size 0.
               script(1) = "ALTER DATABASE " & sQuotedName & " SET RECOVERY SIMPLE"
               script(2) = "DBCC SHRINKDATABASE('" & sLiteralName & "')"
               script(3) = "DBCC SHRINKFILE ('" & sLiteralName & "_log' , 0)"
               script(4) = "ALTER DATABASE " & sQuotedName & " SET RECOVERY FULL"

               ' ExecuteSqlScript returns error text; empty or whitespace means success, and
               ' anything else is shown as an error.
               Dim sError As String = db.ExecuteSqlScript(script, False)
               If String.IsNullOrWhiteSpace(sError) Then
                  MessageBox.Show(oLanguage.CT("Datenbank erfolgreich bereinigt/repariert!"), oLanguage.CT("Datenbankbereinigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
               Else
                  MessageBox.Show(sError, mnuShrinkDatabase.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
               End If
            End Using
      End Select

   End Sub

   ''' <summary>
   ''' Unattended backup with the stored path and password, type "db" and bClose True; it hides the
   ''' form and menu, starts bgwBackup and returns True without waiting for the worker.
   ''' </summary>
   Private Function Backup() As Boolean
      ' Backup Funktionen aufrufen
      Me.Visible = False
      ' Refresh and DoEvents let the hidden window and the disabled menu repaint before the worker
      ' starts.
      Me.Refresh()
      Application.DoEvents()
      mnuMenu.Enabled = False
      mnuMenu.Visible = False
      mnuMenu.Refresh()
      Application.DoEvents()
      lbStat2.Text = oLanguage.CT("Datensicherung wird durchgeführt")
      prbStat.Enabled = True
      prbStat.Visible = True
      ' An empty sBackupPath falls back to the BackupPath option; with neither, Path.Combine with
      ' an empty folder yields the bare file name, which is relative to the current directory.
      sBackupPath = sBackupPath.Trim()
      If String.IsNullOrWhiteSpace(sBackupPath) Then
         If oOptions.ContainsKey("BackupPath") Then
            sBackupPath = oOptions("BackupPath").ToString
         End If
      End If
      Dim sZipFileName As String
      ' Extension rule here: with a Zip option present, true or false, Mono gives .zip and other
      ' systems .7z; with none, the result is .zip.
      If oOptions.ContainsKey("Zip") Then
         If CType(oOptions("Zip"), Boolean) Then
            If isMono() Then
               sZipFileName = Path.Combine(sBackupPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
            Else
               sZipFileName = Path.Combine(sBackupPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".7z")
            End If
         Else
            If isMono() Then
               sZipFileName = Path.Combine(sBackupPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
            Else
               sZipFileName = Path.Combine(sBackupPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".7z")
            End If
         End If
      Else
         sZipFileName = Path.Combine(sBackupPath, "cynedexDB_" & Date2ISODate(DateTime.Now).Replace("-", "") & "_" & Time2String(DateTime.Now).Replace(":", "") & ".zip")
      End If
      Dim params As BGW_BACKUP

      params.sFilePath = sZipFileName
      params.sType = "db"
      params.sPassword = sBackupPwd
      params.bClose = True
      params.bNorvivex = bNorvivex

      bgwBackup.RunWorkerAsync(params)

      Return True

   End Function

   Private Sub mnuDeleteCase_Click(sender As Object, e As EventArgs) Handles mnuDeleteCase.Click
      frmWadCase.DeleteActualCase()
   End Sub

   Private Sub mnuListOfBlockTestsubstances_Click(sender As Object, e As EventArgs) Handles mnuListOfBlockTestsubstances.Click
      ' Opened modeless without Using; WinForms disposes a form shown with Show when it closes.
      Dim frm As New WadTestSubstanceBlock(tConnection, oOptions)
      frm.Show()
   End Sub
   Private Sub mnuListOfTestsubstances_Click(sender As Object, e As EventArgs) Handles mnuListOfTestsubstances.Click
      Using frm As New WadTestSubstance(tConnection, oOptions)
         frm.ShowDialog()
      End Using
   End Sub

   Private Sub mnuListOfBlocks_Click(sender As Object, e As EventArgs) Handles mnuListOfBlocks.Click
      Using frmBlock As New WadBlockList(tConnection, oOptions)
         frmBlock.ShowDialog()
      End Using
   End Sub

   Private Sub mnuRelationshipTR_Click(sender As Object, e As EventArgs) Handles mnuRelationshipTR.Click
      Using frm As New WadSubstanceRelevance(tConnection, oOptions)
         frm.ShowDialog()
      End Using
   End Sub

   Private Sub mnuAdditionalQuestions_Click(sender As Object, e As EventArgs) Handles mnuAdditionalQuestions.Click
      ' This is the only list editor that receives nAdmin.
      Using frm As New WadAdditionalQuestionsEdit(tConnection, oOptions, nAdmin)
         frm.ShowDialog()
      End Using
   End Sub

   Private Sub mnuDublicatePatients_Click(sender As Object, e As EventArgs) Handles mnuDublicatePatients.Click
      Using frm As New WadDublicatePatients(tConnection, oOptions)
         frm.ShowDialog()
      End Using
   End Sub

   ''' <summary>
   ''' The password ini file lives in sGlobalPath for a read-only install with a global path,
   ''' otherwise in sDatabasePath; if it is missing, it is first copied from the base directory
   ''' without overwriting.
   ''' </summary>
   Private Sub mnuAccessAuthorization_Click(sender As Object, e As EventArgs) Handles mnuAccessAuthorization.Click
      If bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
         If Not ExistFile(Path.Combine(sGlobalPath, "cynedexpwd.ini")) Then
            If ExistFile(Path.Combine(GetBaseDirectory(), "cynedexpwd.ini")) Then
               CopyFile(Path.Combine(GetBaseDirectory(), "cynedexpwd.ini"), Path.Combine(sGlobalPath, "cynedexpwd.ini"), False)
            End If
         End If
         ' An nAdmin value below 2 gets the admin password dialog, which takes an extra True
         ' argument; any other value gets WadChangePWD.
         If Me.nAdmin < 2 Then
            Using frm As New WadChangePWDAdmin(Me.nStyle, Me.sUser, Path.Combine(Me.sGlobalPath, "cynedexpwd.ini"), True, bNorvivex, bNoDB)
               frm.StartPosition = FormStartPosition.CenterParent
               frm.ShowDialog()
            End Using

         Else
            Using frm As New WadChangePWD(Me.nStyle, Me.sUser, Path.Combine(Me.sGlobalPath, "cynedexpwd.ini"), bNorvivex, bNoDB)
               frm.StartPosition = FormStartPosition.CenterParent
               frm.ShowDialog()
            End Using
         End If
      Else
         ' Same rule as the branch above, with sDatabasePath as the target folder.
         If Not ExistFile(Path.Combine(sDatabasePath, "cynedexpwd.ini")) Then
            If ExistFile(Path.Combine(GetBaseDirectory(), "cynedexpwd.ini")) Then
               CopyFile(Path.Combine(GetBaseDirectory(), "cynedexpwd.ini"), Path.Combine(sDatabasePath, "cynedexpwd.ini"), False)
            End If
         End If
         If Me.nAdmin < 2 Then
            Using frm As New WadChangePWDAdmin(Me.nStyle, Me.sUser, Path.Combine(Me.sDatabasePath, "cynedexpwd.ini"), True, bNorvivex, bNoDB)
               frm.StartPosition = FormStartPosition.CenterParent
               frm.ShowDialog()
            End Using
         Else
            Using frm As New WadChangePWD(Me.nStyle, Me.sUser, Path.Combine(Me.sDatabasePath, "cynedexpwd.ini"), bNorvivex, bNoDB)
               frm.StartPosition = FormStartPosition.CenterParent
               frm.ShowDialog()
            End Using
         End If
      End If
   End Sub

   ''' <summary>
   ''' Opens the options dialog, then reloads the settings and applies those the main window depends
   ''' on.
   ''' </summary>
   Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click
      ' Zoom is read before the dialog so that a change made in it can be detected afterward.
      Dim nZoom = oLanguage.GetZoom(Me)
      Dim nStat As Integer
      If bNorvivex Then
         nStat = nNorvivexStat
      ElseIf bForceSqlServer Then
         nStat = nSqlServerStat
      ElseIf bForceSQLite Then
         nStat = nSQLiteStat
      Else
         nStat = nAccessStat
      End If
      frmOptions = New WadOptions(tConnection, oOptions, sGlobalPath, nAdmin, 0, nStat, False)
      frmOptions.ShowDialog()
      ' ImportRegistry runs after the dialog closes and before oOptions is handed to frmWadCase
      ' and read below, so those steps see the settings as they stand after the dialog.
      ImportRegistry()
      frmWadCase.Options = oOptions
      If oOptions.ContainsKey("UpdateFolder") Then
         ' A set UpdateFolder, trimmed, switches the update menu to its intranet caption; an
         ' absent key leaves sIntranetFolder unchanged, so any earlier value still applies.
         sIntranetFolder = oOptions("UpdateFolder").ToString.Trim
      End If
      If Not String.IsNullOrWhiteSpace(sIntranetFolder) Then
         mnuUpdate.Text = oLanguage.CT("Intranet-Update")
      Else
         mnuUpdate.Text = oLanguage.CT("&Internetupdate")
      End If
      If bNorvivex Then
         ' Remove comes before Add so the NORVIVEX entry is reset to True instead of being added a
         ' second time.
         oOptions.Remove("NORVIVEX")
         oOptions.Add("NORVIVEX", True)
      End If
      If nZoom <> oLanguage.GetZoom(Me) Then
         MessageBox.Show(oLanguage.CT("Die Änderung des Zoomfaktors wird für dieses Fenster erst nach einem Neustart wirksam!"), oLanguage.CT("Änderung des Zoomfaktors"), MessageBoxButtons.OK)
      End If
      ' With bCLog and a read-only install, the viewer database template is copied into the error
      ' log folder, overwriting any copy there; .mdb wins when both templates exist.
      If bCLog Then
         If bReadOnlyInstall AndAlso Not String.IsNullOrWhiteSpace(sGlobalPath) Then
            If ExistFile(Path.Combine(GetBaseDirectory(), "CyneDexViewBasic.mdb")) Then
               CopyFile(Path.Combine(GetBaseDirectory(), "CyneDexViewBasic.mdb"), Path.Combine(tConnection.sErrorLogPath, "CyneDexViewBasic.mdb"), True)
            ElseIf ExistFile(Path.Combine(GetBaseDirectory(), "CyneDexViewBasic.accdb")) Then
               CopyFile(Path.Combine(GetBaseDirectory(), "CyneDexViewBasic.accdb"), Path.Combine(tConnection.sErrorLogPath, "CyneDexViewBasic.accdb"), True)
            End If
         End If
      End If
   End Sub

   Private Sub mnuAdditionalQuestions2_Click(sender As Object, e As EventArgs) Handles mnuAdditionalQuestions2.Click
      frmWadCase.OpenCaseData("tpQuestions")
   End Sub

   Private Sub mnuAnamnese2_Click(sender As Object, e As EventArgs) Handles mnuAnamnese2.Click
      frmWadCase.OpenCaseData("tpAnamnese2")
   End Sub

   Private Sub mnuTattoo_Click(sender As Object, e As EventArgs) Handles mnuTattoo.Click
      frmWadCase.OpenCaseData("tpTattoo")
   End Sub

   Private Sub mnuPrintBackImage_Click(sender As Object, e As EventArgs) Handles mnuPrintBackImage.Click
      ' Shows oPrintDocument in a modal preview that Using disposes when it closes.
      Using frm As New PreviewPrint(oPrintDocument, nStyle)
         frm.ShowDialog()
      End Using
   End Sub

#End Region


End Class
