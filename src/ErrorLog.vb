''' <summary>
''' Shows an error report in a form and records the same error elsewhere as soon as the form is
''' built. Each constructor fills dfText with a header (time, product version, machine and user, OS,
''' .NET runtime) and then the error text. The constructors without a log file write to the Windows
''' event log, falling back to My.Application.Log. Those with a log file append to it through Log.
''' The buttons exit the application, close the form, save the report as a text file, or start the
''' program again with the same arguments. oLanguage translates the captions and is disposed with
''' the form.
''' </summary>
Public Class ErrorLog
    Inherits Form

    ''' <summary>
    ''' Shared by every constructor for translating the form and by pbWriteLog_Click for the dialog
    ''' texts; ErrorLog_Disposed releases it.
    ''' </summary>
    Dim oLanguage As New Language

    Public Sub New(ByVal sErrorText As String, ByVal nStyle As Integer)

        InitializeComponent()


        ' The style is set before FormChangeLanguage runs, so the translation pass works with this
        ' style; the constructors without nStyle keep the default.
        oLanguage.Style = CType(nStyle, Language.ControlStyle)

        ' Sprache für das Fenster einstellen
        oLanguage.FormChangeLanguage(Me, "")

        ' Gleich Datum und Uhrzeit reinscheiben
        dfText.Text = Date.Now.ToString & Environment.NewLine
        dfText.Text &= Application.ProductName & " Version " & Application.ProductVersion.Split(CChar("."))(0) & "." & Application.ProductVersion.Split(CChar("."))(1) & " Revision "
        dfText.Text &= Application.ProductVersion.Split(CChar("."))(2) & "." & Application.ProductVersion.Split(CChar("."))(3) & Environment.NewLine
        dfText.Text &= SystemInformation.ComputerName & " " & SystemInformation.UserName & Environment.NewLine
        dfText.Text &= Functions.GetOperationSystem() & " "
        dfText.Text &= Environment.OSVersion.Version.Major.ToString & "." & Environment.OSVersion.Version.Minor.ToString & "." & Environment.OSVersion.Version.Build.ToString
        dfText.Text &= " " & Environment.OSVersion.ServicePack & Environment.NewLine
        dfText.Text &= ".NET Framework " & Environment.Version.ToString & Environment.NewLine
        dfText.Text &= sErrorText

        ' Schreib doch gleich ins Ereignisprotokoll auch gleich
        Try
            ' The source name is the product name plus its full version. The message is only the
            ' text before the first CR, because CChar takes the first character of NewLine. For
            ' example, "Timeout" CR LF "Details" logs just "Timeout". If writing fails, the whole
            ' error text goes to the application log instead.
            System.Diagnostics.EventLog.WriteEntry(Application.ProductName & " " & Application.ProductVersion, sErrorText.Split(CChar(Environment.NewLine))(0), EventLogEntryType.Error)
        Catch
            My.Application.Log.WriteEntry(sErrorText, TraceEventType.Error)
        End Try

    End Sub

    Public Sub New(ByVal sErrorText As String, ByVal sLogFile As String)

        InitializeComponent()

        ' Sprache für das Fenster einstellen
        oLanguage.FormChangeLanguage(Me, "")

        ' Gleich Datum und Uhrzeit reinscheiben
        dfText.Text = Date.Now.ToString & Environment.NewLine
        dfText.Text &= Application.ProductName & " Version " & Application.ProductVersion.Split(CChar("."))(0) & "." & Application.ProductVersion.Split(CChar("."))(1) & " Revision "
        dfText.Text &= Application.ProductVersion.Split(CChar("."))(2) & "." & Application.ProductVersion.Split(CChar("."))(3) & Environment.NewLine
        dfText.Text &= SystemInformation.ComputerName & " " & SystemInformation.UserName & Environment.NewLine
        dfText.Text &= Functions.GetOperationSystem() & " "
        dfText.Text &= Environment.OSVersion.Version.Major.ToString & "." & Environment.OSVersion.Version.Minor.ToString & "." & Environment.OSVersion.Version.Build.ToString
        dfText.Text &= " " & Environment.OSVersion.ServicePack & Environment.NewLine
        dfText.Text &= ".NET Framework " & Environment.Version.ToString & Environment.NewLine
        dfText.Text &= sErrorText

        Try
            ' Lets the save dialog open in the log file's folder; any failure is ignored and the
            ' dialog keeps its default folder.
            ofdSave.InitialDirectory = Files.GetFileDirectory(sLogFile)
        Catch
        End Try

        Using oLog As New Log(sLogFile, 1, True)
            ' Only the product, the version and the error text go to the file; the machine and OS
            ' header shown in the form is not logged.
            oLog.WriteLog(Application.ProductName & " " & Application.ProductVersion & Environment.NewLine & sErrorText, 1)
        End Using


    End Sub

    Public Sub New(ByVal sErrorText As String)

        InitializeComponent()

        ' Sprache für das Fenster einstellen
        oLanguage.FormChangeLanguage(Me, "")

        ' Gleich Datum und Uhrzeit reinscheiben
        dfText.Text = Date.Now.ToString & Environment.NewLine
        dfText.Text &= Application.ProductName & " Version " & Application.ProductVersion.Split(CChar("."))(0) & "." & Application.ProductVersion.Split(CChar("."))(1) & " Revision "
        dfText.Text &= Application.ProductVersion.Split(CChar("."))(2) & "." & Application.ProductVersion.Split(CChar("."))(3) & Environment.NewLine
        dfText.Text &= SystemInformation.ComputerName & " " & SystemInformation.UserName & Environment.NewLine
        dfText.Text &= Functions.GetOperationSystem() & " "
        dfText.Text &= Environment.OSVersion.Version.Major.ToString & "." & Environment.OSVersion.Version.Minor.ToString & "." & Environment.OSVersion.Version.Build.ToString
        dfText.Text &= " " & Environment.OSVersion.ServicePack & Environment.NewLine
        dfText.Text &= ".NET Framework " & Environment.Version.ToString & Environment.NewLine
        dfText.Text &= sErrorText

        ' Schreib doch gleich ins Ereignisprotokoll auch gleich
        Try
            System.Diagnostics.EventLog.WriteEntry(Application.ProductName & " " & Application.ProductVersion, sErrorText.Split(CChar(Environment.NewLine))(0), EventLogEntryType.Error)
        Catch
            My.Application.Log.WriteEntry(sErrorText, TraceEventType.Error)
        End Try


    End Sub

    Public Sub New(ByVal sErrorText As String, ByVal sLogFile As String, ByVal nStyle As Integer)

        InitializeComponent()

        ' Same steps as the two-argument log-file constructor, except that the save dialog's
        ' starting folder is not set here.
        oLanguage.Style = CType(nStyle, Language.ControlStyle)

        ' Sprache für das Fenster einstellen
        oLanguage.FormChangeLanguage(Me, "")

        ' Gleich Datum und Uhrzeit reinscheiben
        dfText.Text = Date.Now.ToString & Environment.NewLine
        dfText.Text &= Application.ProductName & " Version " & Application.ProductVersion.Split(CChar("."))(0) & "." & Application.ProductVersion.Split(CChar("."))(1) & " Revision "
        dfText.Text &= Application.ProductVersion.Split(CChar("."))(2) & "." & Application.ProductVersion.Split(CChar("."))(3) & Environment.NewLine
        dfText.Text &= SystemInformation.ComputerName & " " & SystemInformation.UserName & Environment.NewLine
        dfText.Text &= Functions.GetOperationSystem() & " "
        dfText.Text &= Environment.OSVersion.Version.Major.ToString & "." & Environment.OSVersion.Version.Minor.ToString & "." & Environment.OSVersion.Version.Build.ToString
        dfText.Text &= " " & Environment.OSVersion.ServicePack & Environment.NewLine
        dfText.Text &= ".NET Framework " & Environment.Version.ToString & Environment.NewLine
        dfText.Text &= sErrorText

        Using oLog As New Log(sLogFile, 1, True)
            oLog.WriteLog(Application.ProductName & " " & Application.ProductVersion & Environment.NewLine & sErrorText, 1)
        End Using

    End Sub

    ''' <summary>
    ''' Lets the caller disable closing the form, leaving only exit or restart.
    ''' </summary>
    Public Property EnableCloseButton() As Boolean
        Get
            Return pbClose.Enabled
        End Get
        Set(ByVal value As Boolean)
            pbClose.Enabled = value
        End Set
    End Property

    Public Property EnableRestartButton() As Boolean
        Get
            Return pbRestart.Enabled
        End Get
        Set(ByVal value As Boolean)
            pbRestart.Enabled = value
        End Set
    End Property

    Private Sub pbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbExit.Click
        ' Ends the whole application, not just this window.
        Application.Exit()
    End Sub

    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        Me.Close()
    End Sub

    Private Sub pbWriteLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbWriteLog.Click

        ofdSave.Title = oLanguage.CT("Fehlermeldung speichern")
        ofdSave.Filter = oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
        ' The default name is the translated "Fehlerbericht" plus the current time with dots,
        ' colons and spaces removed, so a timestamp such as "dd.MM.yyyy HH:mm:ss" becomes digits
        ' only; other separators the culture uses stay in the name.
        ofdSave.FileName = oLanguage.CT("Fehlerbericht") & " " & Date.Now.ToString.Replace(".", "").Replace(":", "").Replace(" ", "")

        If ofdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Using oRW As New ReadWrite(ofdSave.FileName)
                ' Saves exactly the text shown in dfText, header included.
                oRW.WriteStringToFile(dfText.Text)
            End Using
        End If

    End Sub

    Private Sub pbRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRestart.Click

        ' The new process starts from the running executable's own path.
        Dim psi As New ProcessStartInfo(Process.GetCurrentProcess.MainModule.FileName, "")

        Try

            Dim sCommandline As String = ""
            ' The first entry is the program path, which the new process already gets. Under Mono
            ' the process is the mono runtime, so the program path stays as its first argument.
            For Each sArg As String In Environment.GetCommandLineArgs().Skip(If(Functions.IsMono, 0, 1))
                ' Puts a space only between arguments, never before the first one.
                If Not String.IsNullOrWhiteSpace(sCommandline) Then
                    sCommandline &= " "
                End If
                ' Arguments containing a space are wrapped in quotes, so C:\My Files\a.txt is
                ' passed as one argument "C:\My Files\a.txt".
                sCommandline &= If(sArg.Contains(" "), """" & sArg & """", sArg)
            Next

            psi.Arguments = sCommandline

            psi.UseShellExecute = True

            Process.Start(psi)

            ' The application exits only after Process.Start returned. If anything throws, the
            ' exit is skipped and the form stays open without a message.
            Application.Exit()

        Catch
        End Try

    End Sub

    Private Sub ErrorLog_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The null-conditional call skips disposal when oLanguage is Nothing.
        oLanguage?.Dispose()
    End Sub
End Class
