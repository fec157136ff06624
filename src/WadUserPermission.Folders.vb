' Shows a diagnostic dialog with the current Windows user, role, runtime and program version, and
' the configured folders, and lets the user inspect each folder's permissions or open it in
' Explorer. The constructor fills the labels and collects the known folders into a key-to-path
' dictionary, which it hands to the bgwFolderCheck background worker. The worker runs a read/write
' test on each path and returns a key-to-Boolean dictionary as its result. The Info buttons pass a
' path to FolderPermission and show the returned lines in a modal WadTextViewer, while the plain
' path buttons launch Explorer.
Imports System.ComponentModel
Imports System.IO
Imports System.Security.Principal
Partial Public Class WadUserPermission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the constructor, which sets its Style and applies it to this form, and by every
    ''' Info handler, which passes the same Style on to WadTextViewer; pbCancel_Click disposes it
    ''' before closing.
    ''' </summary>
    Dim oLanguage As New Language

    ''' <summary>
    ''' oOptions is read unconditionally, so it must be supplied; tConnection is only read when
    ''' sGlobalPath is null, empty or whitespace.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sGlobalPath As String, ByVal bNorvivex As Boolean, ByVal bFW4Update As Boolean, ByVal bReadOnlyInstall As Boolean, Optional ByVal nStyle As Integer = 0)
        InitializeComponent()

        oLanguage.Style = nStyle
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.oOptions = oOptions
        Me.bNorvivex = bNorvivex
        Me.bFW4Update = bFW4Update
        Me.bReadOnlyInstall = bReadOnlyInstall

        dfPCUser.Text = SystemInformation.UserName
        dfPCName.Text = SystemInformation.ComputerName

        Dim principal As New WindowsPrincipal(WindowsIdentity.GetCurrent())

        ' The checks run in a fixed order and each match overwrites dfAdmin, so the last matching
        ' role wins: a member of both Users and Administrators is shown as Administrator. If no
        ' role matches, dfAdmin keeps whatever text it already had.
        If principal.IsInRole(WindowsBuiltInRole.Guest) = True Then dfAdmin.Text = oLanguage.CT("Gast")
        If principal.IsInRole(WindowsBuiltInRole.User) = True Then dfAdmin.Text = oLanguage.CT("Benutzer")
        If principal.IsInRole(WindowsBuiltInRole.PowerUser) = True Then dfAdmin.Text = oLanguage.CT("Hauptbenutzer")
        If principal.IsInRole(WindowsBuiltInRole.SystemOperator) = True Then dfAdmin.Text = oLanguage.CT("System-Operator")
        If principal.IsInRole(WindowsBuiltInRole.AccountOperator) = True Then dfAdmin.Text = oLanguage.CT("Benutzer-Operator")
        If principal.IsInRole(WindowsBuiltInRole.BackupOperator) = True Then dfAdmin.Text = oLanguage.CT("Backup-Operator")
        If principal.IsInRole(WindowsBuiltInRole.PrintOperator) = True Then dfAdmin.Text = oLanguage.CT("Drucker-Operator")
        If principal.IsInRole(WindowsBuiltInRole.Replicator) = True Then dfAdmin.Text = oLanguage.CT("Datei-Replikator")
        If principal.IsInRole(WindowsBuiltInRole.Administrator) = True Then dfAdmin.Text = oLanguage.CT("Administrator")

        Dim sNetVersion As String = ""
        ' Mono shows its own runtime version; otherwise Environment.Version is used and gets at
        ' most one suffix, chosen by runtime type.
        If IsMono() Then
            sNetVersion = GetMonoRuntimeVersion()
        Else
            sNetVersion = Environment.Version.ToString
            If IsCoreFramework() Then
                ' " Core" is appended only for a core runtime that reports a major version below
                ' 4; newer core versions show the bare number.
                If Environment.Version.Major < 4 Then
                    sNetVersion &= " Core"
                End If
            Else
                ' On the classic framework a service pack number above zero is appended, so
                ' service pack 2 adds " SP2", while 0 adds nothing.
                Dim sSevicePack As String = GetNetServicePackNumber.ToString
                If Convert.ToInt32(sSevicePack) > 0 Then
                    sNetVersion &= " SP" & sSevicePack
                End If
            End If
        End If
        dfFramework.Text = sNetVersion


        dfProgramm.Text = Application.ProductVersion.ToString
        Dim dFile As New DateTime(630822816000000000)
        ' ProductVersion must have at least four numeric dot-separated parts for these conversions
        ' to succeed.
        If CType(Application.ProductVersion.Split(".")(2), Double) > 0 Then
            dFile = dFile.AddDays(CType(Application.ProductVersion.Split(".")(2), Double))
            dFile = dFile.AddSeconds(CType(Application.ProductVersion.Split(".")(3), Double) * 2)
        Else
            ' A third part of 0 carries no date, so the assembly file's last write time is shown
            ' instead.
            dFile = System.IO.File.GetLastWriteTime(Me.GetType.Assembly.Location)
        End If
        dfProgrammDate.Text = dFile.ToString

        ' Application
        dfApplicationPath.Text = GetBaseDirectory()

        ' These keys are the ones bgwFolderCheck_DoWork looks up by name. ApplicationPath is
        ' always present; every other key is added only when a value is known, so renaming a key
        ' here means changing it there too.
        Dim oPaths As New Dictionary(Of String, String)
        oPaths.Add("ApplicationPath", dfApplicationPath.Text)
        ' An explicit global path takes precedence over the connection's data source. If both are
        ' blank, the GlobalPath key is left out and dfGlobalPath keeps its current text.
        If Not String.IsNullOrWhiteSpace(sGlobalPath) Then
            dfGlobalPath.Text = sGlobalPath
            oPaths.Add("GlobalPath", sGlobalPath)
        ElseIf Not String.IsNullOrWhiteSpace(tConnection.sDataSource) Then
            dfGlobalPath.Text = tConnection.sDataSource
            oPaths.Add("GlobalPath", tConnection.sDataSource)
        End If

        ' Each option that exists is both shown and queued for checking; its value goes through
        ' ToString, so a Nothing value would throw here.
        If oOptions.ContainsKey("TransferFolder") Then
            dfTransferFolder.Text = oOptions("TransferFolder").ToString
            oPaths.Add("TransferFolder", dfTransferFolder.Text)
        End If
        If oOptions.ContainsKey("TextFileName") Then
            dfTextFilePath.Text = oOptions("TextFileName").ToString
            oPaths.Add("TextFileName", dfTextFilePath.Text)
        End If
        If oOptions.ContainsKey("KisOutput") Then
            dfKisPath.Text = oOptions("KisOutput").ToString
            oPaths.Add("KisOutput", dfKisPath.Text)
        End If
        If oOptions.ContainsKey("KisOutput2") Then
            dfKisPath2.Text = oOptions("KisOutput2").ToString
            oPaths.Add("KisOutput2", dfKisPath2.Text)
        End If
        If oOptions.ContainsKey("KisOutput3") Then
            dfKisPath3.Text = oOptions("KisOutput3").ToString
            oPaths.Add("KisOutput3", dfKisPath3.Text)
        End If
        If oOptions.ContainsKey("KisOutput4") Then
            dfKisPath4.Text = oOptions("KisOutput4").ToString
            oPaths.Add("KisOutput4", dfKisPath4.Text)
        End If
        ' The update folder is shown in dfIntranetPath but keyed as UpdateFolder, which the worker
        ' handles separately from the plain folder tests.
        If oOptions.ContainsKey("UpdateFolder") Then
            dfIntranetPath.Text = oOptions("UpdateFolder").ToString
            oPaths.Add("UpdateFolder", dfIntranetPath.Text)
        End If

        ' The checks run on the worker thread so slow paths do not hold up the constructor. IsBusy
        ' guards the call because RunWorkerAsync throws while the worker is already running.
        If Not bgwFolderCheck.IsBusy Then
            bgwFolderCheck.RunWorkerAsync(oPaths)
        End If

    End Sub
    Private Sub WadUserPermission_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting both limits to the current size fixes the form's size, so it cannot be resized.
        MaximumSize = Size
        MinimumSize = Size

        'Button Info
        pbApplicationPath.Size = pbApplicationPathInfo.Size
        ' Every action button takes the size of pbApplicationPathInfo, keeping all button rows
        ' uniform.
        pbGlobalPath.Size = pbApplicationPathInfo.Size
        pbTransferFolder.Size = pbApplicationPathInfo.Size
        pbTextFilePath.Size = pbApplicationPathInfo.Size
        pbKisPath.Size = pbApplicationPathInfo.Size
        pbKisPath2.Size = pbApplicationPathInfo.Size
        pbKisPath3.Size = pbApplicationPathInfo.Size
        pbKisPath4.Size = pbApplicationPathInfo.Size
        'Sonstiges
        pbChangeLanguage.Size = pbApplicationPathInfo.Size
        pbDbPermission.Size = pbApplicationPathInfo.Size
        pbLocalOptions.Size = pbApplicationPathInfo.Size
        'Updates
        pbIntranetUpdate.Size = pbApplicationPathInfo.Size
        pbIntranetPath.Size = pbApplicationPathInfo.Size
        pbInternetUpdate.Size = pbApplicationPathInfo.Size
        'Tooltiptext
        pbApplicationPathInfo.ToolTipText = Me.Text
        pbGlobalPathInfo.ToolTipText = Me.Text
        pbTransferFolderInfo.ToolTipText = Me.Text
        pbTextFilePathInfo.ToolTipText = Me.Text
        pbKisPathInfo.ToolTipText = Me.Text
        pbKisPathInfo2.ToolTipText = Me.Text
        pbKisPathInfo3.ToolTipText = Me.Text
        pbKisPathInfo4.ToolTipText = Me.Text
        pbIntranetPathInfo.ToolTipText = Me.Text
    End Sub


    ''' <summary>
    ''' Every Info handler follows the same pattern: FolderPermission turns the path into a list of
    ''' text lines, which are joined with newlines and shown in a modal viewer.
    ''' </summary>
    Private Sub pbApplicationPathInfo_Click(sender As Object, e As EventArgs) Handles pbApplicationPathInfo.Click
        Dim sPaths As List(Of String) = FolderPermission(dfApplicationPath.Text)
        ' Using disposes the viewer once ShowDialog returns; the title, True flag and the language
        ' Style are passed the same way in every handler.
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub pbGlobalPathInfo_Click(sender As Object, e As EventArgs) Handles pbGlobalPathInfo.Click
        Dim sPaths As List(Of String) = FolderPermission(dfGlobalPath.Text)
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub pbTransferFolderInfo_Click(sender As Object, e As EventArgs) Handles pbTransferFolderInfo.Click
        Dim sPaths As List(Of String) = FolderPermission(dfTransferFolder.Text)
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub pbTextFilePathInfo_Click(sender As Object, e As EventArgs) Handles pbTextFilePathInfo.Click
        Dim sPaths As List(Of String) = FolderPermission(dfTextFilePath.Text)
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub pbKisPathInfo_Click(sender As Object, e As EventArgs) Handles pbKisPathInfo.Click
        Dim sPaths As List(Of String) = FolderPermission(dfKisPath.Text)
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub pbKisPathInfo2_Click(sender As Object, e As EventArgs) Handles pbKisPathInfo2.Click
        Dim sPaths As List(Of String) = FolderPermission(dfKisPath2.Text)
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub pbKisPathInfo3_Click(sender As Object, e As EventArgs) Handles pbKisPathInfo3.Click
        Dim sPaths As List(Of String) = FolderPermission(dfKisPath3.Text)
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    Private Sub pbKisPathInfo4_Click(sender As Object, e As EventArgs) Handles pbKisPathInfo4.Click
        Dim sPaths As List(Of String) = FolderPermission(dfKisPath4.Text)
        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub
    ''' <summary>
    ''' Like the other Info handlers, but it appends lines about the update files found in the
    ''' folder.
    ''' </summary>
    Private Sub pbIntranetPathInfo_Click(sender As Object, e As EventArgs) Handles pbIntranetPathInfo.Click

        Dim sPaths As List(Of String) = FolderPermission(dfIntranetPath.Text)
        ' A version line is added only when version.txt is non-empty, its third and fourth parts
        ' convert, and the third part is above 0; any conversion error is swallowed, so the line
        ' is simply missing.
        If ExistFile(Path.Combine(dfIntranetPath.Text, "version.txt")) Then
            Using rw As New ReadWrite(Path.Combine(dfIntranetPath.Text, "version.txt"))
                Dim sUpdateVersion As String = rw.ReadFileToString
                If Not String.IsNullOrWhiteSpace(sUpdateVersion) Then
                    Try
                        Dim dFile As New DateTime(630822816000000000)
                        If CType(sUpdateVersion.Split(".")(2), Double) > 0 Then
                            dFile = dFile.AddDays(CType(sUpdateVersion.Split(".")(2), Double))
                            dFile = dFile.AddSeconds(CType(sUpdateVersion.Split(".")(3), Double) * 2)
                            sPaths.Add("version.txt " & sUpdateVersion & " (" & dFile.ToString & ")")
                        End If
                    Catch
                    End Try
                End If
            End Using
        End If

        ' The zip is listed whether or not version.txt exists or parsed, unlike the worker, which
        ' requires both files.
        If ExistFile(Path.Combine(dfIntranetPath.Text, "cynedex.zip")) Then
            sPaths.Add("cynedex.zip")
        End If

        Using frm As New WadTextViewer(String.Join(System.Environment.NewLine, sPaths), Me.Text, True, oLanguage.Style)
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click
        ' The null-conditional call skips Dispose if oLanguage is Nothing.
        oLanguage?.Dispose()
        Me.Close()
    End Sub


    Private Sub pbApplicationPath_Click(sender As Object, e As EventArgs) Handles pbApplicationPath.Click
        ' Unlike the other path buttons, this one has no ExistFolder check before starting
        ' Explorer.
        Process.Start("explorer", dfApplicationPath.Text)
    End Sub
    Private Sub pbGlobalPath_Click(sender As Object, e As EventArgs) Handles pbGlobalPath.Click
        ' The remaining path buttons do nothing when their folder does not exist.
        If ExistFolder(dfGlobalPath.Text) Then Process.Start("explorer", dfGlobalPath.Text)
    End Sub
    Private Sub pbTransferFolder_Click(sender As Object, e As EventArgs) Handles pbTransferFolder.Click
        If ExistFolder(dfTransferFolder.Text) Then Process.Start("explorer", dfTransferFolder.Text)
    End Sub
    Private Sub pbTextFilePath_Click(sender As Object, e As EventArgs) Handles pbTextFilePath.Click
        If ExistFolder(dfTextFilePath.Text) Then Process.Start("explorer", dfTextFilePath.Text)
    End Sub
    Private Sub pbKisPath_Click(sender As Object, e As EventArgs) Handles pbKisPath.Click
        If ExistFolder(dfKisPath.Text) Then Process.Start("explorer", dfKisPath.Text)
    End Sub
    Private Sub pbKisPath2_Click(sender As Object, e As EventArgs) Handles pbKisPath2.Click
        If ExistFolder(dfKisPath2.Text) Then Process.Start("explorer", dfKisPath2.Text)
    End Sub
    Private Sub pbKisPath3_Click(sender As Object, e As EventArgs) Handles pbKisPath3.Click
        If ExistFolder(dfKisPath3.Text) Then Process.Start("explorer", dfKisPath3.Text)
    End Sub
    Private Sub pbKisPath4_Click(sender As Object, e As EventArgs) Handles pbKisPath4.Click
        If ExistFolder(dfKisPath4.Text) Then Process.Start("explorer", dfKisPath4.Text)
    End Sub
    Private Sub pbIntranetPath_Click(sender As Object, e As EventArgs) Handles pbIntranetPath.Click
        If ExistFolder(dfIntranetPath.Text) Then Process.Start("explorer", dfIntranetPath.Text)
    End Sub
    ''' <summary>
    ''' Runs on the worker thread and builds a key-to-Boolean map from the dictionary passed in by
    ''' the constructor; it does not touch any controls.
    ''' </summary>
    Private Sub bgwFolderCheck_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwFolderCheck.DoWork
        Dim oPaths As Dictionary(Of String, String) = e.Argument
        Dim oWritePermission As New Dictionary(Of String, Boolean)

        ' Each present key maps to its ReadWriteTest result; absent keys stay absent, so a reader
        ' of the result must check with ContainsKey rather than expect False.
        If oPaths.ContainsKey("ApplicationPath") Then oWritePermission.Add("ApplicationPath", ReadWriteTest(oPaths("ApplicationPath")))
        If oPaths.ContainsKey("TransferFolder") Then oWritePermission.Add("TransferFolder", ReadWriteTest(oPaths("TransferFolder")))
        If oPaths.ContainsKey("GlobalPath") Then oWritePermission.Add("GlobalPath", ReadWriteTest(oPaths("GlobalPath")))
        If oPaths.ContainsKey("TextFileName") Then oWritePermission.Add("TextFileName", ReadWriteTest(oPaths("TextFileName")))
        If oPaths.ContainsKey("KisOutput") Then oWritePermission.Add("KisOutput", ReadWriteTest(oPaths("KisOutput")))
        If oPaths.ContainsKey("KisOutput2") Then oWritePermission.Add("KisOutput2", ReadWriteTest(oPaths("KisOutput2")))
        If oPaths.ContainsKey("KisOutput3") Then oWritePermission.Add("KisOutput3", ReadWriteTest(oPaths("KisOutput3")))
        If oPaths.ContainsKey("KisOutput4") Then oWritePermission.Add("KisOutput4", ReadWriteTest(oPaths("KisOutput4")))

        ' The Update subfolder under the application directory is tested separately under the key
        ' "Update".
        If oPaths.ContainsKey("ApplicationPath") Then oWritePermission.Add("Update", ReadWriteTest(Path.Combine(oPaths("ApplicationPath"), "Update")))

        If oPaths.ContainsKey("UpdateFolder") Then
            ' The path is taken from oOptions rather than oPaths; the constructor stored this same
            ' option value under the UpdateFolder key.
            Dim sUpdateFolder As String = oOptions("UpdateFolder").ToString
            ' Both version.txt and cynedex.zip must exist before the version is read.
            If Not String.IsNullOrWhiteSpace(sUpdateFolder) AndAlso ExistFile(Path.Combine(sUpdateFolder, "version.txt")) AndAlso ExistFile(Path.Combine(sUpdateFolder, "cynedex.zip")) Then
                Using rw As New ReadWrite(Path.Combine(sUpdateFolder, "version.txt"))
                    Dim sUpdateVersion As String = rw.ReadFileToString
                    If Not String.IsNullOrWhiteSpace(sUpdateVersion) Then
                        Try
                            Dim dFile As New DateTime(630822816000000000)
                            ' The date is built only to prove the version parses; a failed
                            ' conversion jumps to the empty Catch.
                            If CType(sUpdateVersion.Split(".")(2), Double) > 0 Then
                                dFile = dFile.AddDays(CType(sUpdateVersion.Split(".")(2), Double))
                                dFile = dFile.AddSeconds(CType(sUpdateVersion.Split(".")(3), Double) * 2)
                                ' UpdateFolder is only ever True. If a file is missing, the text
                                ' is blank, the third part is 0 or a conversion fails, the key is
                                ' left out rather than set to False.
                                oWritePermission.Add("UpdateFolder", True)
                            End If
                        Catch
                        End Try
                    End If
                End Using
            End If
        End If

        ' The dictionary becomes the worker's result and is delivered to its completion event.
        e.Result = oWritePermission
    End Sub

End Class
