' Handles the form's self-update, external process output, data export and database update, option
' reloads, the documentation menu and the change log. UpdateUpdate copies each staged file from
' the Update folder through UpdateFile, moves whole staged folders, then applies a cleanup list
' stored compressed in the assembly resources. UpdateFile waits for each copy and delete with
' DoEvents loops that dtTimer_Tick can end by setting bBreak, so the two methods share the bFirst
' and bBreak flags. AddDocumentation builds menu items from the Anamnese folder and records them
' in oHandler and dicDocumentationFiles. RemoveDocumentation empties both again and runs before
' every rebuild and when the form closes.
Imports System.Reflection
Imports System.IO
Imports System.Threading
Imports cynedex.Functions
Imports Alldat.Database
Imports System.Text

Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

#Region " Variablen "
#End Region

#Region " Updatefunktion "
    ''' <summary>
    ''' Overwrites application files with the contents of the Update subfolder, reporting progress
    ''' on prbStat and lbStat2. It then deletes or backs up the files named in the embedded cleanup
    ''' list. Every error inside the main Try is swallowed, so a failure part way leaves the
    ''' remaining files unprocessed without notice.
    ''' </summary>
    Private Sub UpdateUpdate()
        Dim sSourcePath As String = io.Path.Combine(Directorys.GetBaseDirectory(), "Update")

        ' The two updater executables are copied explicitly because the loop below skips every
        ' .exe and .dll, so these are the only executables this method installs.
        UpdateFile("winalldatup.exe", sSourcePath, Directorys.GetBaseDirectory())
        UpdateFile("winalldatup4.exe", sSourcePath, Directorys.GetBaseDirectory())

        Dim sFiles() As String = Directorys.GetFilesInDirectory(sSourcePath, False, False, "", Directorys.eFileSort.None)
        Dim sDirs() As String = Directorys.GetDirectoryInDirectory(sSourcePath, False)

        ' The bar's designer maximum is kept so it can be restored once the per-file progress
        ' display is finished.
        Dim nStatOld As Integer = Me.prbStat.Maximum
        Dim nStatOldVal = 0

        ' The default language read before the update is put back at the end if the update changed
        ' it.
        Dim sOsLanguage As String = oLanguage.GetDefaultLanguage()

        Try
            prbStat.Style = ProgressBarStyle.Continuous
            prbStat.Visible = True

            Try
                ' One step per file and per folder plus one spare, so 5 files and 2 folders give a
                ' maximum of 8 while Value reaches at most 7. A Nothing array throws here and
                ' leaves the old maximum.
                Dim nStat As Integer = sFiles.GetLength(0) + sDirs.GetLength(0) + 1
                If nStat >= 0 Then prbStat.Maximum = nStat
            Catch
            End Try

            For Each sFile As String In sFiles
                Select Case Files.GetFileExtension(sFile)
                    Case ".exe", ".dll"
                        Continue For
                End Select
                ' Database and ini files in this list are never passed to UpdateFile, so they stay
                ' in the Update folder and the installed copies are not overwritten.
                Select Case Files.GetFileNameWithExtension(sFile)
                    Case "winalldativdk.mdb"
                        Continue For
                    Case "winalldativdk.accdb"
                        Continue For
                    Case "winalldativdk.db3"
                        Continue For
                    Case "winalldatessca.mdb"
                        Continue For
                    Case "winalldatessca.accdb"
                        Continue For
                    Case "cynedex.ini"
                        Continue For
                    Case "WinAlldatOptions.ini"
                        Continue For
                    Case "cynedexpwd.ini"
                        Continue For
                End Select
                lbStat2.Text = oLanguage.CT("Aktualisiere Datei") & " " & Files.GetFileNameWithExtension(sFile)
                UpdateFile(Files.GetFileNameWithExtension(sFile), Files.GetFileDirectory(sFile), Directorys.GetBaseDirectory())
                Try
                    ' The bound check and the Try keep a bad Value from aborting the update, since
                    ' ProgressBar rejects values outside its range.
                    If nStatOldVal <= prbStat.Maximum Then prbStat.Value = nStatOldVal
                Catch
                End Try
                ' Repaints the form so the label and bar show the current file before the next
                ' copy.
                Refresh()
                Sleep(1)
                nStatOldVal += 1
            Next

            For Each sDir As String In sDirs
                ' The relative part is taken by cutting the source path and one separator. For
                ' example, with source C:\App\Update and folder C:\App\Update\Help, this gives
                ' Help, which becomes C:\App\Help. This relies on the folder paths starting with
                ' sSourcePath.
                Dim sNewDir As String = io.Path.Combine(Directorys.GetBaseDirectory(), sDir.Substring(sSourcePath.Length + 1))
                lbStat2.Text = oLanguage.CT("Aktualisiere Verzeichnis") & " " & sNewDir
                Directorys.MoveFolder(sDir, sNewDir, True)
                Try
                    If nStatOldVal <= prbStat.Maximum Then prbStat.Value = nStatOldVal
                Catch
                End Try
                Refresh()
                Sleep(1)
                nStatOldVal += 1
            Next

            ' Puts the bar back in its idle marquee state with its original maximum.
            prbStat.Visible = False
            prbStat.Style = ProgressBarStyle.Marquee
            prbStat.Maximum = nStatOld
            lbStat2.Text = ""

            ' The cleanup list is Base64 text in the "WinAlldatClean" resource. It is decoded,
            ' decompressed and split into lines, with both CRLF and bare LF treated as line ends
            ' by mapping them to "|".
            Dim rm As New System.Resources.ResourceManager("cynedex.Text", Me.GetType().Assembly)
            Dim sCleanCompressed As String = rm.GetObject("WinAlldatClean").ToString()
            Dim sCleanBinary() As Byte = Crypt.Base64DecodeBinary(sCleanCompressed)
            Dim sCleanNew As String() = (Crypt.DecompressString(sCleanBinary, False)).Replace(System.Environment.NewLine, "|").Replace(vbLf, "|").Split("|")
            For Each sLine As String In sCleanNew
                ' Lines starting with "--" are skipped, as are lines whose file does not exist
                ' under the base directory. The "@" prefix is ignored for the existence check.
                If Not sLine.Trim().StartsWith("--") And Files.ExistFile(io.Path.Combine(Directorys.GetBaseDirectory(), sLine.Trim().TrimStart("@"c).Trim())) Then
                    ' A leading "@" marks a file to delete. Replace removes every "@" in the line,
                    ' not only the leading one.
                    If sLine.Trim.StartsWith("@") Then
                        Dim sNewLine As String = sLine.Replace("@", "").Trim()
                        If Files.DeleteFile(io.Path.Combine(Directorys.GetBaseDirectory(), sNewLine)) Then
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    Else
                        ' Other listed files are moved into the Backup folder under sDatabasePath
                        ' by bare file name, so any subfolder part of the entry is dropped. If the
                        ' move fails, the file is deleted instead.
                        If Files.MoveFile(io.Path.Combine(Directorys.GetBaseDirectory(), sLine.Trim()), io.Path.Combine(io.Path.Combine(sDatabasePath, "Backup"), Files.GetFileNameWithExtension(sLine.Trim())), False) Then
                            System.Windows.Forms.Application.DoEvents()
                        Else
                            If Files.DeleteFile(io.Path.Combine(Directorys.GetBaseDirectory(), sLine.Trim())) Then
                                System.Windows.Forms.Application.DoEvents()
                            End If
                        End If
                    End If
                    System.Windows.Forms.Application.DoEvents()
                End If
            Next

        Catch
        End Try

        ' This runs even when the Try above failed, so the language captured at the start is
        ' always restored.
        If oLanguage.GetDefaultLanguage() <> sOsLanguage Then
            oLanguage.SetDefaultLanguage(sOsLanguage)
        End If
    End Sub

    ''' <summary>
    ''' ReadToEnd blocks until oProcess closes its standard output, so this returns only after all
    ''' output has arrived. The result is published under a lock on the form, so readers that also
    ''' lock Me see a whole value.
    ''' </summary>
    Private Sub StandardOutputReader()
        Dim sOutputNew As String = oProcess.StandardOutput.ReadToEnd()
        SyncLock (Me)
            sOutput = sOutputNew
        End SyncLock
    End Sub

    ''' <summary>
    ''' Error output is drained by its own method, so the error stream is read independently of
    ''' standard output. The text is stored in sPseudonymizationError under the same lock.
    ''' </summary>
    Private Sub StandardErrorReader()
        Dim sOutputNew As String = oProcess.StandardError.ReadToEnd()
        SyncLock (Me)
            sPseudonymizationError = sOutputNew
        End SyncLock
    End Sub

    ''' <summary>
    ''' Copies a file with overwrite, waits until the target exists, deletes the source, then waits
    ''' until the source is gone. Each wait ends when its condition holds or when dtTimer_Tick sets
    ''' bBreak, because DoEvents lets timer ticks run inside the loop. Nothing happens if the source
    ''' file is absent, and an exception skips the remaining steps.
    ''' </summary>
    Private Sub UpdateFile(ByVal sFile As String, ByVal sPathFrom As String, ByVal sPathTo As String)
        Try
            If Files.ExistFile(io.Path.Combine(sPathFrom, sFile)) Then
                System.Windows.Forms.Application.DoEvents()
                Files.CopyFile(io.Path.Combine(sPathFrom, sFile), io.Path.Combine(sPathTo, sFile), True)
                System.Windows.Forms.Application.DoEvents()
                Do Until Files.ExistFile(io.Path.Combine(sPathTo, sFile))
                    dtTimer.Enabled = True
                    dtTimer.Start()
                    System.Windows.Forms.Application.DoEvents()
                    If bBreak = True Then Exit Do
                Loop
                ' bBreak is cleared after each wait so a timeout from this wait does not end the
                ' next one at once.
                bBreak = False
                dtTimer.Enabled = False
                ' The source is removed only after the copy step, so a staged file stays in the
                ' Update folder if copying throws.
                Files.DeleteFile(io.Path.Combine(sPathFrom, sFile))
                System.Windows.Forms.Application.DoEvents()
                Do While Files.ExistFile(io.Path.Combine(sPathFrom, sFile))
                    dtTimer.Enabled = True
                    dtTimer.Start()
                    System.Windows.Forms.Application.DoEvents()
                    If bBreak = True Then Exit Do
                Loop
                bBreak = False
                dtTimer.Enabled = False
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Datenübernahme "
    ''' <summary>
    ''' Opens the export dialog modally with the status of the active database. Norvivex takes
    ''' precedence over a forced SQL Server, which takes precedence over a forced SQLite. Access is
    ''' the default.
    ''' </summary>
    Private Sub Transfer()
        Dim nStatus As Integer = 0
        If bNorvivex = True Then
            nStatus = nNorvivexStat
        Else
            If bForceSqlServer = True Then
                nStatus = nSqlServerStat
            Else
                If bForceSQLite = True Then
                    nStatus = nSQLiteStat
                Else
                    nStatus = nAccessStat
                End If
            End If
        End If
        ' The sixth constructor argument is the inverse of the DataExportVersion3 option, and True
        ' when that key is missing. A set bDataExportNoQM passes 99 in place of nAdmin.
        If oOptions.ContainsKey("DataExportVersion3") Then
            If Me.bDataExportNoQM = True Then
                Me.frmExport = New WadExport(tConnection, oOptions, sGlobalPath, 99, nStatus, Not CBool(oOptions("DataExportVersion3")), False)
            Else
                Me.frmExport = New WadExport(tConnection, oOptions, sGlobalPath, nAdmin, nStatus, Not CBool(oOptions("DataExportVersion3")), False)
            End If
        Else
            If Me.bDataExportNoQM = True Then
                Me.frmExport = New WadExport(tConnection, oOptions, sGlobalPath, 99, nStatus, True, False)
            Else
                Me.frmExport = New WadExport(tConnection, oOptions, sGlobalPath, nAdmin, nStatus, True, False)
            End If
        End If
        ' The command line is assigned before ShowDialog because the modal dialog runs until
        ' closed.
        Me.frmExport.ExtendedCommandLine = Me.sExtendedCommandLine
        Me.frmExport.ShowDialog()
    End Sub

    ''' <summary>
    ''' The first tick after the flag is True only sets bFirst to False, and the next tick stops the
    ''' timer and sets bBreak and bFirst. Starting with bFirst True, a wait therefore times out on
    ''' the second tick. If a wait ends after a single tick, bFirst is left False and the next wait
    ''' can time out on its first tick.
    ''' </summary>
    Private Sub dtTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTimer.Tick
        If bFirst = False Then
            dtTimer.Stop()
            bFirst = True
            bBreak = True
            Exit Sub
        End If
        bFirst = False
    End Sub


#End Region

#Region " Datenbankupdate "
    ''' <summary>
    ''' Runs the database update through WadFunctions.UpdateDb and returns its result. Only when
    ''' bOverdrive is True is the report shown: as text when nAdmin is 0, otherwise as a short
    ''' message box. The status value uses the same precedence as Transfer.
    ''' </summary>
    Private Function UpdateDb(Optional ByVal bOverdrive As Boolean = False) As Boolean
        Dim sAusgabe As String = ""
        Dim bResult As Boolean = WadFunctions.UpdateDb(tConnection, oOptions, Me.GetType().Assembly, sAusgabe)
        If bOverdrive = True Then
            Dim nStat As Integer = 0
            If bNorvivex = True Then
                nStat = nNorvivexStat
            Else
                If bForceSqlServer = True Then
                    nStat = nSqlServerStat
                Else
                    If bForceSQLite = True Then
                        nStat = nSQLiteStat
                    Else
                        nStat = nAccessStat
                    End If
                End If
            End If
            If Me.nAdmin = 0 Then
                ' Repeats the replacement until no three consecutive line breaks remain, so any
                ' run shrinks to two. Five breaks become four, then three, then two, leaving at
                ' most one blank line.
                Do Until sAusgabe.IndexOf(Environment.NewLine & Environment.NewLine & Environment.NewLine) <= -1
                    sAusgabe = sAusgabe.Replace(Environment.NewLine & Environment.NewLine & Environment.NewLine, Environment.NewLine & Environment.NewLine)
                Loop
                Using frm As New WadTextViewer(Me.tConnection, oLanguage.CT("Datenbankupdate"), sAusgabe, Font.Size, "", nStat, oOptions, True, False, False)
                    frm.ShowDialog()
                End Using
            Else
                System.Windows.Forms.MessageBox.Show(oLanguage.CT("Datenbankupdate wurde ausgeführt!"), oLanguage.CT("Datenbankupdate"), MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            End If
        End If
        Return bResult
    End Function
#End Region

#Region " Import der Optionen "

    ''' <summary>
    ''' Reloads options from the registry and hands the same dictionary to both child forms so they
    ''' see the new settings. The row colour is stored as an ARGB integer, and a missing or invalid
    ''' value falls back to a fixed pale yellow.
    ''' </summary>
    Private Sub frmExport_ChangeOptions() Handles frmExport.ChangeOptions
        Me.ImportRegistry()
        Me.frmWadCase.Options = Me.oOptions
        Me.frmExport.Options = Me.oOptions
        Try
            Me.frmWadCase.AlternatingRowColor = System.Drawing.Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Catch
            Me.frmWadCase.AlternatingRowColor = Drawing.Color.FromArgb(254, 254, 216)
        End Try
    End Sub
#End Region

#Region " Systemmenü um Dokus erweitern "
    ''' <summary>
    ''' Detaches the documentation item handlers when the form closes.
    ''' </summary>
    Private Sub WinAlldat_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.RemoveDocumentation()
    End Sub

    ''' <summary>
    ''' Rebuilds the documentation menu from the Anamnese folder under the base directory, and hides
    ''' the menu when that folder does not exist. It clears first so repeated calls neither
    ''' duplicate items nor fail on duplicate keys in dicDocumentationFiles.
    ''' </summary>
    Private Sub AddDocumentation()
        Me.RemoveDocumentation()
        Dim sDocuPath As String = System.IO.Path.Combine(Directorys.GetBaseDirectory(), "Anamnese")
        If Directorys.ExistFolder(sDocuPath) Then
            Me.mnuIvdkDocumentation.Visible = True
            Dim mnuAlvarel As New System.Windows.Forms.ToolStripMenuItem
            Dim mnuTatt As New System.Windows.Forms.ToolStripMenuItem
            Dim mnuTatt2 As New System.Windows.Forms.ToolStripMenuItem
            Dim mnuAufkl As New System.Windows.Forms.ToolStripMenuItem
            Dim sFiles() As String = Directorys.GetFilesInDirectory(sDocuPath, False, False, "", Directorys.eFileSort.None)
            Try
                ' The group menus borrow mnuErrorLog's image, and a failure there only leaves them
                ' without an icon.
                mnuAlvarel.Image = mnuErrorLog.Image
                mnuTatt.Image = mnuErrorLog.Image
                mnuTatt2.Image = mnuErrorLog.Image
                mnuAufkl.Image = mnuErrorLog.Image
            Catch
            End Try

            'ALVAREL-Menü
            For Each sFile As String In sFiles
                ' A group menu is added as soon as any file name starts with its prefix, whatever
                ' the extension, so a group can end up with no entries.
                If Files.GetFileName(sFile).Trim().ToLower().StartsWith("alvarel") Then
                    mnuAlvarel.Name = "mnuAlvarel"
                    mnuAlvarel.Text = oLanguage.CT("ALVAREL-Dokumente")
                    mnuAlvarel.Font = mnuAbout.Font
                    mnuAlvarel.BackColor = mnuAbout.BackColor
                    mnuAlvarel.ForeColor = mnuAbout.ForeColor
                    Me.mnuIvdkDocumentation.DropDownItems.Add(mnuAlvarel)
                    Exit For
                End If
            Next

            For Each sFile As String In sFiles
                If Files.GetFileName(sFile).Trim().ToLower().StartsWith("patientenaufkl") Then
                    mnuAufkl.Name = "mnuConsentForm"
                    mnuAufkl.Text = oLanguage.CT("Einwilligungsbogen")
                    mnuAufkl.Font = mnuAbout.Font
                    mnuAufkl.BackColor = mnuAbout.BackColor
                    mnuAufkl.ForeColor = mnuAbout.ForeColor
                    Me.mnuIvdkDocumentation.DropDownItems.Add(mnuAufkl)
                    Exit For
                End If
            Next

            'Tattoo-Menü
            For Each sFile As String In sFiles
                ' The extended tattoo menu is attached only under the tattoo menu, so it appears
                ' only when at least one tattoo file without "_erw_" exists.
                If Files.GetFileName(sFile).Trim().ToLower().StartsWith("tattoo") AndAlso Not Files.GetFileName(sFile).Trim().ToLower().Contains("_erw_") Then
                    mnuTatt.Name = "mnuTattoo"
                    mnuTatt.Text = oLanguage.CT("Tattoo-Dokumente")
                    mnuTatt.Font = mnuAbout.Font
                    mnuTatt.BackColor = mnuAbout.BackColor
                    mnuTatt.ForeColor = mnuAbout.ForeColor
                    Me.mnuIvdkDocumentation.DropDownItems.Add(mnuTatt)
                    For Each sFile2 As String In sFiles
                        If Files.GetFileName(sFile2).Trim().ToLower().StartsWith("tattoo") AndAlso Files.GetFileName(sFile2).Trim().ToLower().Contains("_erw_") Then
                            mnuTatt2.Name = "mnuTattoo2"
                            mnuTatt2.Text = oLanguage.CT("Erweiterte Körperschmuckanmanese")
                            mnuTatt2.Font = mnuAbout.Font
                            mnuTatt2.BackColor = mnuAbout.BackColor
                            mnuTatt2.ForeColor = mnuAbout.ForeColor
                            mnuTatt.DropDownItems.Add(mnuTatt2)
                            Exit For
                        End If
                    Next
                    Exit For
                End If
            Next

            For Each sFile As String In sFiles
                Select Case Files.GetFileExtension(sFile).ToLower()
                    ' Only these extensions become clickable entries. Each entry is placed under
                    ' the group matching its name prefix, or at the top level otherwise, using the
                    ' same prefix tests as above.
                    Case ".pdf", ".txt", ".doc", ".docx", ".odt", ".rft", ".htm", ".html", ".ppt", ".odp", ".pptx", ".url"
                        Dim mnuItem As New System.Windows.Forms.ToolStripMenuItem()
                        mnuItem.Name = Files.GetFileNameWithExtension(sFile)
                        mnuItem.Text = mnuItem.Name
                        mnuItem.Font = mnuAbout.Font
                        mnuItem.BackColor = mnuAbout.BackColor
                        mnuItem.ForeColor = mnuAbout.ForeColor
                        Try
                            ' The icon comes from the shell association of the file's type; if no
                            ' icon can be extracted, the entry is shown without one.
                            mnuItem.Image = System.Drawing.Icon.ExtractAssociatedIcon(sFile).ToBitmap()
                        Catch
                        End Try
                        If Files.GetFileName(sFile).Trim().ToLower().StartsWith("alvarel") Then
                            mnuAlvarel.DropDownItems.Add(mnuItem)
                        ElseIf Files.GetFileName(sFile).Trim().ToLower().StartsWith("patientenaufkl") Then
                            mnuAufkl.DropDownItems.Add(mnuItem)
                        ElseIf Files.GetFileName(sFile).Trim().ToLower().StartsWith("tattoo") AndAlso Not Files.GetFileName(sFile).Trim().ToLower().Contains("_erw_") Then
                            mnuTatt.DropDownItems.Add(mnuItem)
                        ElseIf Files.GetFileName(sFile).Trim().ToLower().StartsWith("tattoo") AndAlso Files.GetFileName(sFile).Trim().ToLower().Contains("_erw_") Then
                            mnuTatt2.DropDownItems.Add(mnuItem)
                        Else
                            Me.mnuIvdkDocumentation.DropDownItems.Add(mnuItem)
                        End If
                        ' oHandler keeps each item so RemoveDocumentation can detach MenuClick,
                        ' and the dictionary maps the item's Name to the full file path.
                        AddHandler mnuItem.Click, AddressOf MenuClick
                        Me.oHandler.Add(mnuItem)
                        Me.dicDocumentationFiles.Add(mnuItem.Name, sFile)
                End Select
            Next
        Else
            Me.mnuIvdkDocumentation.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Undoes AddDocumentation. Each step has its own Try so a failure in one step does not skip
    ''' the others. Clearing the top menu's items also drops the nested group menus with their
    ''' entries.
    ''' </summary>
    Private Sub RemoveDocumentation()
        Try
            For Each o In Me.oHandler
                RemoveHandler DirectCast(o, System.Windows.Forms.ToolStripMenuItem).Click, AddressOf MenuClick
            Next
        Catch
        End Try
        Try
            Me.dicDocumentationFiles.Clear()
        Catch
        End Try
        Try
            Me.oHandler.Clear()
        Catch
        End Try
        Try
            Me.mnuIvdkDocumentation.DropDownItems.Clear()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the documentation menu when the case form asks for it, with DoEvents letting the
    ''' menu repaint between removal and rebuild.
    ''' </summary>
    Private Sub frmWadCase_RefreshMenue(sender As System.Object, e As TextEventArgs) Handles frmWadCase.RefreshMenue
        Me.RemoveDocumentation()
        Application.DoEvents()
        Me.AddDocumentation()
        Application.DoEvents()
    End Sub
#End Region

#Region " Menüpunkt erstellen "
    Private Sub mnuChangeLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeLog.Click
        Me.ShowChangeLog()
    End Sub

    ''' <summary>
    ''' Shows changelog.txt from the base directory in a modal text window. The code page is set to
    ''' UTF-8 before reading so the file is decoded as UTF-8.
    ''' </summary>
    Private Sub ShowChangeLog()
        Using r As New ReadWrite(io.Path.Combine(Directorys.GetBaseDirectory(), "changelog.txt"))
            r.CodePage = Encoding.UTF8
            Using hlp As New WadFreeText(nStyle, r.ReadFileToString(), 2, oLanguage.CT("Änderungsprotokoll"), True, False, False)
                r.CodePage = Encoding.UTF8
                hlp.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
                hlp.ShowDialog()
            End Using
        End Using
    End Sub
#End Region

End Class
