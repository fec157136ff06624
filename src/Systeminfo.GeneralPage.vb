' Gathers general facts about the machine, the runtime and this application on a background
' worker, then shows them on the form. bgwGenerally_DoWork fills one tGenerally object with OS,
' framework, user, role, associated-program and run-mode strings and hands it on through e.Result.
' Most probes sit in their own Try, so a failing probe leaves its field at its default and the
' rest still run. bgwGenerally_RunWorkerCompleted copies those strings into the df fields, binds
' the runtime lists to coNet and coJava, refreshes the form and only then starts dtTimer and
' dtTimer2.
Imports System.ComponentModel
Imports System.IO
Imports Microsoft.Win32
Imports System.Globalization
Imports System.Security.Principal
Imports cynedex.Functions
Imports cynedex.Directorys
Imports cynedex.Files
Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

#Region "Generally"

    Private Sub bgwGenerally_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGenerally.DoWork
        ' tg is the only thing passed to the completion handler, so any field not assigned here
        ' stays at the tGenerally default.
        Dim tg As New tGenerally
        Dim sFileName As String
        Dim iUAC As Integer

        Try

            Dim hklmValue As String = ""

            ' The OS text is built in steps, e.g. "<name> Release <ReleaseId> (<version>) <service
            ' pack> (64-Bit)", or "<name> Release <version> <service pack> (32-Bit)" when no
            ' ReleaseId is found.
            tg.sOperationSystem = Functions.GetOperationSystem() & " Release "

            Try

                ' Registry.GetValue returns the "" default when the value is absent but Nothing
                ' when the key itself is absent; ToString on Nothing throws, and the Catch below
                ' then builds the same text as the empty-value branch.
                hklmValue = Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ReleaseId", "").ToString

                If Not String.IsNullOrWhiteSpace(hklmValue) Then

                    tg.sOperationSystem &= hklmValue
                    tg.sOperationSystem &= " (" & Functions.GetOperationSystemVersion() & ") "
                    tg.sOperationSystem &= System.Environment.OSVersion.ServicePack

                Else

                    tg.sOperationSystem &= Functions.GetOperationSystemVersion()
                    tg.sOperationSystem &= " " & System.Environment.OSVersion.ServicePack

                End If

            Catch ex As Exception

                tg.sOperationSystem &= Functions.GetOperationSystemVersion()
                tg.sOperationSystem &= " " & System.Environment.OSVersion.ServicePack

            End Try

            ' The OS bitness is appended in every case, after whichever version branch ran.
            If Functions.Is64BitOperationSystem() = True Then
                tg.sOperationSystem &= " (64-Bit)"
            Else
                tg.sOperationSystem &= " (32-Bit)"
            End If

            tg.sOperationSystemInstallationDate = Functions.GetOperationSystemInstallationDate()

            ' Under Mono the Mono runtime version replaces Environment.Version entirely.
            If Functions.IsMono() = True Then

                tg.sFramework = Functions.GetMonoRuntimeVersion()

            Else

                tg.sFramework = System.Environment.Version.ToString

                If Functions.IsCoreFramework() = True Then

                    ' " Core" is added only for major versions below 4, e.g. 3.1.x becomes "3.1.x
                    ' Core" while a runtime reporting 6.0.x is shown without a suffix.
                    If System.Environment.Version.Major < 4 Then
                        tg.sFramework &= " Core"
                    End If

                Else

                    ' The service pack number is appended only when positive, e.g. 2 gives " SP2"
                    ' and 0 adds nothing; the round trip through a string does not change the
                    ' value.
                    Dim levelSp As Integer = Functions.GetNetServicePackNumber()
                    Dim sServicePack As String = levelSp.ToString()

                    If Convert.ToInt32(sServicePack) > 0 Then
                        tg.sFramework &= " SP" & sServicePack
                    End If

                End If

            End If

            tg.sApplicationPath = Directorys.GetBaseDirectory()
            tg.sPCUser = System.Windows.Forms.SystemInformation.UserName
            tg.sPCName = System.Windows.Forms.SystemInformation.ComputerName
            tg.sLanguage = CultureInfo.InstalledUICulture.NativeName
            tg.sApplicationName = System.Windows.Forms.Application.ProductName
            tg.sProgramm = System.Windows.Forms.Application.ProductVersion

            ' Fixed base date, given in ticks, that the build number of the product version counts
            ' from.
            Dim dtBuildDate As New DateTime(630822816000000000L)

            ' ProductVersion is split into its dotted parts: the third part is taken as days after
            ' the base date and the fourth as two-second steps, so "1.2.100.3600" gives base + 100
            ' days + 7200 seconds. A third part of 0 falls back to the assembly file's last write
            ' time. A version with too few parts throws here, and the empty Catch leaves
            ' sProgrammDate unset.
            If CType(System.Windows.Forms.Application.ProductVersion.Split(CType(".", Char))(2), Double) > 0 Then
                dtBuildDate = dtBuildDate.AddDays(CType(System.Windows.Forms.Application.ProductVersion.Split(CType(".", Char))(2), Double))
                dtBuildDate = dtBuildDate.AddSeconds(CType(System.Windows.Forms.Application.ProductVersion.Split(CType(".", Char))(3), Double) * 2)
            Else
                dtBuildDate = File.GetLastWriteTime(Me.GetType().Assembly.Location)
            End If

            ' ToString uses the current culture's date format.
            tg.sProgrammDate = dtBuildDate.ToString

        Catch ex As Exception

        End Try

        Try

            ' The role checks all run in sequence and each match overwrites sAdmin, so the last
            ' matching role wins. A member of both Users and Administrators ends up with the
            ' "Administrator" key because that check comes last.
            Dim principal As New WindowsPrincipal(WindowsIdentity.GetCurrent())

            If principal.IsInRole(WindowsBuiltInRole.Guest) = True Then tg.sAdmin = oLanguage.CT("Gast")
            If principal.IsInRole(WindowsBuiltInRole.User) = True Then tg.sAdmin = oLanguage.CT("Benutzer")
            If principal.IsInRole(WindowsBuiltInRole.PowerUser) = True Then tg.sAdmin = oLanguage.CT("Hauptbenutzer")
            If principal.IsInRole(WindowsBuiltInRole.SystemOperator) = True Then tg.sAdmin = oLanguage.CT("System-Operator")
            If principal.IsInRole(WindowsBuiltInRole.AccountOperator) = True Then tg.sAdmin = oLanguage.CT("Benutzer-Operator")
            If principal.IsInRole(WindowsBuiltInRole.BackupOperator) = True Then tg.sAdmin = oLanguage.CT("Backup-Operator")
            If principal.IsInRole(WindowsBuiltInRole.PrintOperator) = True Then tg.sAdmin = oLanguage.CT("Drucker-Operator")
            If principal.IsInRole(WindowsBuiltInRole.Replicator) = True Then tg.sAdmin = oLanguage.CT("Datei-Replikator")
            If principal.IsInRole(WindowsBuiltInRole.Administrator) = True Then tg.sAdmin = oLanguage.CT("Administrator")

        Catch ex As Exception

        End Try

        Try

            ' The Core runtimes are appended to the list returned for the .NET runtimes. If
            ' GetNetRuntime throws, lstNet keeps its default and no Core entries are added.
            tg.lstNet = Functions.GetNetRuntime()
            tg.lstNet.AddRange(Functions.GetCoreRuntime(True))

        Catch ex As Exception

        End Try

        Try

            tg.lstJava = Functions.GetJavaRuntime()

        Catch ex As Exception

        End Try

        Try

            tg.lstMono = Functions.GetMonoRuntime()

        Catch ex As Exception

        End Try

        ' sFileName is reset here because its last value is read again in the e-mail fallback
        ' check further down.
        sFileName = ""

        ' Each file-type probe uses the same cascade. Element 1 of a split on quotes is the text
        ' inside the first pair of quotes, e.g. "C:\x\app.exe" from a string starting
        ' "\"C:\x\app.exe\" \"%1\"". If that text contains %, the first space-separated token is
        ' tried instead. With no quotes, index 1 is out of range, and the Catch tries the first
        ' token, then the whole string, and finally leaves the field empty.
        Try

            ' The displayed value is the file name, a space and the file version.
            sFileName = Functions.ReadApplication(".pdf", -1).Split(ControlChars.Quote)(1)

            If sFileName.IndexOf("%"c) > -1 Then

                Try

                    sFileName = Functions.ReadApplication(".pdf", -1).Split(CType(" ", Char))(0)
                    tg.sPdf = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                Catch ex As Exception

                    tg.sPdf = Files.GetFileName(Functions.ReadApplication(".pdf", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".pdf", -1))

                End Try

            Else

                tg.sPdf = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            End If

        Catch ex As Exception

            Try

                sFileName = Functions.ReadApplication(".pdf", -1).Split(CType(" ", Char))(0)
                tg.sPdf = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            Catch exx As Exception

                Try

                    tg.sPdf = Files.GetFileName(Functions.ReadApplication(".pdf", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".pdf", -1))

                Catch exxx As Exception

                    tg.sPdf = ""

                End Try

            End Try

        End Try

        ' The .doc probe follows the PDF cascade but assigns sWord before the % check, so a % path
        ' is overwritten by the token-based retry.
        Try

            sFileName = Functions.ReadApplication(".doc", -1).Split(ControlChars.Quote)(1)
            tg.sWord = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            If sFileName.IndexOf("%"c) > -1 Then

                Try

                    sFileName = Functions.ReadApplication(".doc", -1).Split(CType(" ", Char))(0)
                    tg.sWord = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                Catch ex As Exception

                    tg.sWord = Files.GetFileName(Functions.ReadApplication(".doc", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".doc", -1))

                End Try

            End If

        Catch ex As Exception

            Try

                sFileName = Functions.ReadApplication(".doc", -1).Split(CType(" ", Char))(0)
                tg.sWord = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            Catch exx As Exception

                Try

                    tg.sWord = Files.GetFileName(Functions.ReadApplication(".doc", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".doc", -1))

                Catch exxx As Exception

                    tg.sWord = ""

                End Try

            End Try

        End Try

        ' The same cascade is used for .docx into sWordNew.
        Try

            sFileName = Functions.ReadApplication(".docx", -1).Split(ControlChars.Quote)(1)
            tg.sWordNew = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            If sFileName.IndexOf("%"c) > -1 Then

                Try

                    sFileName = Functions.ReadApplication(".docx", -1).Split(CType(" ", Char))(0)
                    tg.sWordNew = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                Catch ex As Exception

                    tg.sWordNew = Files.GetFileName(Functions.ReadApplication(".docx", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".docx", -1))

                End Try

            End If

        Catch ex As Exception

            Try

                sFileName = Functions.ReadApplication(".docx", -1).Split(CType(" ", Char))(0)
                tg.sWordNew = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            Catch exx As Exception

                Try

                    tg.sWordNew = Files.GetFileName(Functions.ReadApplication(".docx", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".docx", -1))

                Catch exxx As Exception

                    tg.sWordNew = ""

                End Try

            End Try

        End Try

        ' The same cascade is used for .odt into sOO.
        Try

            sFileName = Functions.ReadApplication(".odt", -1).Split(ControlChars.Quote)(1)
            tg.sOO = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            If sFileName.IndexOf("%"c) > -1 Then

                Try

                    sFileName = Functions.ReadApplication(".odt", -1).Split(CType(" ", Char))(0)
                    tg.sOO = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                Catch ex As Exception

                    tg.sOO = Files.GetFileName(Functions.ReadApplication(".odt", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".odt", -1))

                End Try

            End If

        Catch ex As Exception

            Try

                sFileName = Functions.ReadApplication(".odt", -1).Split(CType(" ", Char))(0)
                tg.sOO = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            Catch exx As Exception

                Try

                    tg.sOO = Files.GetFileName(Functions.ReadApplication(".odt", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".odt", -1))

                Catch exxx As Exception

                    tg.sOO = ""

                End Try

            End Try

        End Try

        ' The same cascade is used for .html into sBrowser; its outer Catch first retries element
        ' 0 of the quote split rather than the first space token.
        Try

            sFileName = Functions.ReadApplication(".html", -1).Split(ControlChars.Quote)(1)
            tg.sBrowser = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            If sFileName.IndexOf("%"c) > -1 Then

                Try

                    sFileName = Functions.ReadApplication(".html", -1).Split(CType(" ", Char))(0)
                    tg.sBrowser = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                Catch ex As Exception

                    tg.sBrowser = Files.GetFileName(Functions.ReadApplication(".html", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".odt", -1))

                End Try

            End If

        Catch ex As Exception

            Try

                sFileName = Functions.ReadApplication(".html", -1).Split(ControlChars.Quote)(0)
                tg.sBrowser = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            Catch exx As Exception

                Try

                    tg.sBrowser = Files.GetFileName(Functions.ReadApplication(".html", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".html", -1))

                Catch exxx As Exception

                    tg.sBrowser = ""

                End Try

            End Try

        End Try

        ' The same cascade is used for .zip into sZip.
        Try

            sFileName = Functions.ReadApplication(".zip", -1).Split(ControlChars.Quote)(1)
            tg.sZip = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            If sFileName.IndexOf("%"c) > -1 Then

                Try

                    sFileName = Functions.ReadApplication(".zip", -1).Split(CType(" ", Char))(0)
                    tg.sZip = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                Catch ex As Exception

                    tg.sZip = Files.GetFileName(Functions.ReadApplication(".zip", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".zip", -1))

                End Try

            End If

        Catch ex As Exception

            Try

                sFileName = Functions.ReadApplication(".zip", -1).Split(CType(" ", Char))(0)
                tg.sZip = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            Catch exx As Exception

                Try

                    tg.sZip = Files.GetFileName(Functions.ReadApplication(".zip", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".zip", -1))

                Catch exxx As Exception

                    tg.sZip = ""

                End Try

            End Try

        End Try

        ' The mail client comes from GetMailTo and uses the quote, space and whole-string cascade
        ' without the % check.
        Try

            sFileName = Functions.GetMailTo().Split(ControlChars.Quote)(1)
            tg.sEMail = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

        Catch ex As Exception

            Try

                sFileName = Functions.GetMailTo().Split(CType(" ", Char))(0)
                tg.sEMail = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

            Catch exx As Exception

                Try

                    tg.sEMail = Files.GetFileName(Functions.GetMailTo()) & " " & Files.GetFileVersion(Functions.GetMailTo())

                Catch exxx As Exception

                    tg.sEMail = ""

                End Try

            End Try

        End Try

        ' The .eml association is tried when no mail client text was produced, or when sFileName,
        ' which is the last path parsed above (from the mail probe or from an earlier probe if
        ' none reached an assignment), contains rundll32.
        If String.IsNullOrWhiteSpace(tg.sEMail) OrElse sFileName.ToLower.Contains("rundll32") Then

            Try

                ' The .eml result replaces the GetMailTo result in both cases, using the same
                ' cascade as the file-type probes.
                sFileName = Functions.ReadApplication(".eml", -1).Split(ControlChars.Quote)(1)
                tg.sEMail = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                If sFileName.IndexOf("%"c) > -1 Then

                    Try

                        sFileName = Functions.ReadApplication(".eml", -1).Split(CType(" ", Char))(0)
                        tg.sEMail = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                    Catch ex As Exception

                        tg.sEMail = Files.GetFileName(Functions.ReadApplication(".eml", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".zip", -1))

                    End Try

                End If

            Catch ex As Exception

                Try

                    sFileName = Functions.ReadApplication(".eml", -1).Split(CType(" ", Char))(0)
                    tg.sEMail = Files.GetFileName(sFileName) & " " & Files.GetFileVersion(sFileName)

                Catch exx As Exception

                    Try

                        tg.sEMail = Files.GetFileName(Functions.ReadApplication(".eml", -1)) & " " & Files.GetFileVersion(Functions.ReadApplication(".zip", -1))

                    Catch exxx As Exception

                        tg.sEMail = ""

                    End Try

                End Try

            End Try

        End If

        Try

            ' An installer version that cannot be read leaves an empty string instead of the
            ' default.
            tg.sInstaller = Functions.GetInstallerVersion()

        Catch ex As Exception

            tg.sInstaller = ""

        End Try

        ' sModus starts as "Release", with " IDE" added when a debugger is attached; the label
        ' does not reflect the build configuration.
        If System.Diagnostics.Debugger.IsAttached() = True Then
            tg.sModus = "Release IDE"
        Else
            tg.sModus = "Release"
        End If

        ' The architecture label depends on Is64BitProgramm only on Core; otherwise it is always
        ' x86. The bitness is added after it and closes the parenthesis, so a 64-bit Core process
        ' gives "Release (x64 64-Bit)" and a 64-bit non-Core one gives "Release (x86 64-Bit)".
        If Functions.IsCoreFramework = True Then

            If Functions.Is64BitProgramm() = True Then
                tg.sModus &= " (x64"
            Else
                tg.sModus &= " (x86"
            End If

        Else

            tg.sModus &= " (x86"

        End If

        If Functions.Is64BitProgramm() = True Then
            tg.sModus &= " 64-Bit)"
        Else
            tg.sModus &= " 32-Bit)"
        End If

        Try

            ' Values 1, 2 and 3 of API.GetElevationType each choose one label key; any other
            ' value, or an exception from the call, gives the "Kein UAC" key.
            iUAC = API.GetElevationType()

            If iUAC = 1 Then
                tg.sModus &= " " & oLanguage.CT("UAC beschränkt/aus")          'GetElevationType() im Betriebsystem Vista/7
            ElseIf iUAC = 2 Then
                tg.sModus &= " " & oLanguage.CT("UAC privilegiert")
            ElseIf iUAC = 3 Then
                tg.sModus &= " " & oLanguage.CT("UAC erweitert")
            Else
                tg.sModus &= " " & oLanguage.CT("Kein UAC")
            End If

        Catch ex As Exception

            tg.sModus &= " " & oLanguage.CT("Kein UAC")

        End Try

        ' Handing tg over through e.Result is what lets the completion handler read it.
        e.Result = tg

    End Sub

    ''' <summary>
    ''' Pushes the collected strings into the form's controls once the worker has finished.
    ''' </summary>
    Private Sub bgwGenerally_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGenerally.RunWorkerCompleted

        ' If DoWork ended with an unhandled exception, reading e.Result rethrows it here.
        Dim tg As tGenerally = CType(e.Result, tGenerally)

        dfModus.Text = tg.sModus
        dfOperationSystem.Text = tg.sOperationSystem
        dfOperationSystemInstallationDate.Text = tg.sOperationSystemInstallationDate
        dfFramework.Text = tg.sFramework
        dfApplicationPath.Text = tg.sApplicationPath
        dfPCUser.Text = tg.sPCUser
        dfPCName.Text = tg.sPCName
        dfLanguage.Text = tg.sLanguage
        dfApplicationName.Text = tg.sApplicationName
        dfProgramm.Text = tg.sProgramm
        dfProgrammDate.Text = tg.sProgrammDate
        dfAdmin.Text = tg.sAdmin
        dfPdf.Text = tg.sPdf
        dfWord.Text = tg.sWord
        dfWordNew.Text = tg.sWordNew
        dfOO.Text = tg.sOO
        dfBrowser.Text = tg.sBrowser
        dfZip.Text = tg.sZip
        dfEMail.Text = tg.sEMail
        dfInstaller.Text = tg.sInstaller

        ' Binding the list fills the combo box, and showing its first item needs a non-empty list.
        ' When lstNet is empty or Nothing, Items(0) throws and the Catch leaves the text as it
        ' was.
        coNet.DataSource = tg.lstNet

        Try

            coNet.Text = coNet.Items(0).ToString

        Catch ex As Exception

        End Try

        ' coJava is handled the same way as coNet, using lstJava.
        coJava.DataSource = tg.lstJava

        Try

            coJava.Text = coJava.Items(0).ToString

        Catch ex As Exception

        End Try

        ' Refresh repaints the form so all the newly set texts show at once.
        Me.Refresh()

        ' Both timers start only after the general data is on screen, so whatever they do runs
        ' after this page is filled.
        dtTimer.Start()
        dtTimer2.Start()

    End Sub

#End Region

End Class
