' Provides Windows helpers for four jobs: turning bytes into bits, capturing the screen, launching
' the program registered for a file, and compiling source text at run time. ReadApplication is the
' hub for launching. It reads a file extension's registered open commands from the registry under
' one numbering. CreateOpenString fills a path into one of those commands, and OpenApplication
' splits the result into program and arguments and starts it, retrying with entry number 1 when
' the first try throws. GetNumberOfApplication, GetApplicationList and CreateOpenStringList walk
' the same numbering to list installed programs, which OpenPdfPage uses to pick a PDF reader,
' while the CodeGeneration functions compile source in memory and reach the compiled types by
' reflection, normally sharing one instance.
Option Explicit On
Imports System.Windows.Forms
Imports System.Drawing.Imaging
Imports Microsoft.Win32
Imports System.CodeDom.Compiler
Imports System.Text.RegularExpressions
Imports System.Reflection

Partial Class Functions

    ''' <summary>
    ''' Reads a two-character hex string as a byte, with the first character as the high nibble and
    ''' the second as the low, so "3F" gives 3 * 16 + 15 = 63. Case is ignored, a character matching
    ''' no Case leaves its nibble at 0, characters after the second are ignored, and a string
    ''' shorter than two characters makes Substring throw.
    ''' </summary>
    Public Shared Function Hex2Byte(ByVal sHexValue As String) As Byte

        Dim nHighNibble As Integer = 0
        Dim nLowNibble As Integer = 0

        If (IsInteger(sHexValue.Substring(1, 1))) Then
            nLowNibble = Convert.ToInt32(sHexValue.Substring(1, 1))
        Else
            Select Case sHexValue.Substring(1, 1).ToUpper
                Case "A" : nLowNibble = 10
                Case "B" : nLowNibble = 11
                Case "C" : nLowNibble = 12
                Case "D" : nLowNibble = 13
                Case "E" : nLowNibble = 14
                Case "F" : nLowNibble = 15
            End Select
        End If

        If (IsInteger(sHexValue.Substring(0, 1))) Then
            nHighNibble = Convert.ToInt32(sHexValue.Substring(0, 1))
        Else
            Select Case sHexValue.Substring(0, 1).ToUpper
                Case "A" : nHighNibble = 10
                Case "B" : nHighNibble = 11
                Case "C" : nHighNibble = 12
                Case "D" : nHighNibble = 13
                Case "E" : nHighNibble = 14
                Case "F" : nHighNibble = 15
            End Select
        End If

        ' The sum is at most 15 * 16 + 15 = 255, so the implicit narrowing to Byte on return fits.
        Return (nHighNibble * 16) + nLowNibble

    End Function
    ''' <summary>
    ''' Splits a byte into bits indexed by place, where element n holds the bit worth 2^(n-1). Index
    ''' 1 is the least significant bit, index 8 the most significant, and index 0 is never set and
    ''' stays 0. The loop subtracts each power from 128 down to 1 whenever it fits, so for 5 it sets
    ''' index 3 (worth 4) and index 1 (worth 1) and leaves the rest 0.
    ''' </summary>
    Public Shared Function GetBits(ByVal nByte As Byte) As Integer()

        ' anBits(8) declares nine elements, 0 through 8, so the array can be indexed directly by
        ' bit place 1 to 8.
        Dim anBits(8) As Integer

        Dim nTerm As Integer = nByte
        Dim nPot As Integer = 8

        Do
            If nTerm >= (2 ^ (nPot - 1)) Then
                anBits(nPot) = 1
                nTerm = nTerm - (2 ^ (nPot - 1))
            Else
                anBits(nPot) = 0
            End If
            nPot -= 1
        Loop Until nPot < 1

        Return (anBits)

    End Function
    ''' <summary>
    ''' Collapses each run of one or more space characters into a single space; tabs and other
    ''' whitespace are left alone, and a leading or trailing run becomes one space rather than being
    ''' removed.
    ''' </summary>
    Public Shared Function RemoveDoubleSpaceCharacters(sText As String) As String
        Return Regex.Replace(sText, "[ ]+", " ")
    End Function

    ''' <summary>
    ''' Captures the whole primary screen at its full bounds, leaving other monitors out. The file
    ''' is written only when sFile has non-whitespace text, as BMP unless a format is given, and the
    ''' caller is responsible for disposing the returned bitmap.
    ''' </summary>
    Public Shared Function ScreenShot(Optional ByVal sFile As String = "", Optional ByVal oFormat As ImageFormat = Nothing) As Bitmap
        Dim oScreenBounds As Rectangle = Screen.PrimaryScreen.Bounds
        Dim oBitmap As New Bitmap(oScreenBounds.Width, oScreenBounds.Height)
        Dim oGraphics As Graphics = Graphics.FromImage(oBitmap)
        oGraphics.CopyFromScreen(0, 0, 0, 0, oBitmap.Size)
        oGraphics.Dispose()
        If Not String.IsNullOrWhiteSpace(sFile) Then
            If oFormat Is Nothing Then oFormat = ImageFormat.Bmp
            oBitmap.Save(sFile, oFormat)
        End If
        Return (oBitmap)
    End Function
    ''' <summary>
    ''' Captures the screen area covered by the form minus its frame. One 3D border width comes off
    ''' each side, and the border heights plus the caption height come off the height, with the copy
    ''' starting that far inside the form's top-left corner. For a 400 x 300 form with 2-pixel
    ''' borders and a 23-pixel caption, the bitmap is 396 x 273, copied from (Left + 2, Top + 25).
    ''' Screen pixels are read, so anything on top of the form appears, and the default file format
    ''' here is PNG.
    ''' </summary>
    Public Shared Function ScreenShot(ByVal oForm As Form, Optional ByVal sFile As String = "", Optional ByVal oFormat As ImageFormat = Nothing) As Bitmap
        Dim oBitmap As New Bitmap(oForm.Width - SystemInformation.Border3DSize.Width * 2, oForm.Height - (SystemInformation.Border3DSize.Height * 2 + SystemInformation.CaptionHeight))
        Dim oGraphics As Graphics = Graphics.FromImage(oBitmap)
        oGraphics.CopyFromScreen(oForm.Left + SystemInformation.Border3DSize.Width, oForm.Top + SystemInformation.Border3DSize.Height + SystemInformation.CaptionHeight, 0, 0, oBitmap.Size)
        oGraphics.Dispose()
        If sFile.Trim.Length > 0 Then
            If oFormat Is Nothing Then oFormat = ImageFormat.Png
            oBitmap.Save(sFile, oFormat)
        End If
        Return (oBitmap)
    End Function
    ''' <summary>
    ''' Captures a grid at its own size. It locates the grid on screen from the form position, plus
    ''' the grid's Left and Top, plus the same border and caption offsets as the form overload. Left
    ''' and Top are relative to the grid's parent, so this places it correctly when the grid sits
    ''' directly on the form. The default file format is BMP.
    ''' </summary>
    Public Shared Function ScreenShot(oForm As Form, oGrid As DataGridView, Optional ByVal sFile As String = "", Optional ByVal oFormat As ImageFormat = Nothing) As Bitmap
        Dim oBitmap As New Bitmap(oGrid.Width, oGrid.Height)
        Dim oGraphics As Graphics = Graphics.FromImage(oBitmap)
        oGraphics.CopyFromScreen(oForm.Left + oGrid.Left + SystemInformation.Border3DSize.Width, oForm.Top + oGrid.Top + SystemInformation.Border3DSize.Height + SystemInformation.CaptionHeight, 0, 0, oBitmap.Size)
        oGraphics.Dispose()
        If sFile.Trim.Length > 0 Then
            If oFormat Is Nothing Then oFormat = ImageFormat.Bmp
            oBitmap.Save(sFile, oFormat)
        End If
        Return (oBitmap)
    End Function

    ''' <summary>
    ''' Starts the program registered for sFile and returns True once a process has been started, or
    ''' False when both attempts throw. The first attempt uses the extension's default open command.
    ''' Any exception, whether from splitting the command or from Process.Start, leads to a second
    ''' attempt with ReadApplication entry number 1. The process is not waited for, and the Using
    ''' block only releases the handle.
    ''' </summary>
    Public Shared Function OpenApplication(sFile As String) As Boolean
        ' sFile is overwritten with the command line, so the original path is kept for the second
        ' attempt.
        Dim sOrgFile As String = sFile
        Try
            Using oProcess As New Process()
                sFile = CreateOpenString(sFile, -1)
                ' A command starting with a quote is split at the closing quote: the program path
                ' inside the quotes, and everything after it as arguments. An existing file, such as
                ' an executable path returned as it is, starts without arguments. Any other command
                ' splits at the first space, and a command with no space makes Substring throw,
                ' which lands in the Catch.
                If sFile.StartsWith("""") Then
                    sFile = sFile.Substring(1)
                    oProcess.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(ControlChars.Quote))
                    oProcess.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(ControlChars.Quote) + 1)
                Else
                    oProcess.StartInfo.FileName = If(IO.File.Exists(sFile), sFile, sFile.Substring(0, sFile.IndexOf(" ")))
                    oProcess.StartInfo.Arguments = If(IO.File.Exists(sFile), "", sFile.Substring(sFile.IndexOf(" ") + 1))
                End If
                oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                oProcess.Start()
            End Using
        Catch
            ' This fallback has no existing-file check, so a command without a leading quote
            ' always splits at its first space here.
            Try
                Using oProcess As New Process()
                    sFile = CreateOpenString(sOrgFile, 1)
                    If sFile.StartsWith("""") Then
                        sFile = sFile.Substring(1)
                        oProcess.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(ControlChars.Quote))
                        oProcess.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(ControlChars.Quote) + 1)
                    Else
                        oProcess.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(" "))
                        oProcess.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(" ") + 1)
                    End If
                    oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                    oProcess.Start()
                End Using
            Catch
                Return (False)
            End Try
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Splitting and the two attempts work as in the other overload, and oWinStyle is applied to
    ''' the started window.
    ''' </summary>
    Public Shared Function OpenApplication(sFile As String, oWinStyle As ProcessWindowStyle) As Boolean
        Dim sOrgFile As String = sFile
        Try
            Using oProcess As New Process()
                ' CreateOpenString's default number -1 asks ReadApplication for the extension's
                ' default command, the same as in the first overload.
                sFile = CreateOpenString(sFile)
                If sFile.StartsWith("""") Then
                    sFile = sFile.Substring(1)
                    oProcess.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(ControlChars.Quote))
                    oProcess.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(ControlChars.Quote) + 1)
                Else
                    oProcess.StartInfo.FileName = If(IO.File.Exists(sFile), sFile, sFile.Substring(0, sFile.IndexOf(" ")))
                    oProcess.StartInfo.Arguments = If(IO.File.Exists(sFile), "", sFile.Substring(sFile.IndexOf(" ") + 1))
                End If
                oProcess.StartInfo.WindowStyle = oWinStyle
                oProcess.Start()
            End Using

        Catch
            Try
                Using oProcess As New Process()
                    sFile = CreateOpenString(sOrgFile, 1)
                    If sFile.StartsWith("""") Then
                        sFile = sFile.Substring(1)
                        oProcess.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(ControlChars.Quote))
                        oProcess.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(ControlChars.Quote) + 1)
                    Else
                        oProcess.StartInfo.FileName = sFile.Substring(0, sFile.IndexOf(" "))
                        oProcess.StartInfo.Arguments = sFile.Substring(sFile.IndexOf(" ") + 1)
                    End If
                    oProcess.StartInfo.WindowStyle = oWinStyle
                    oProcess.Start()
                End Using
            Catch
                Return (False)
            End Try
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Builds the command line that opens sPath with the extension's registered program. Paths
    ''' ending in .exe, .com or .bat are returned unchanged, since they run by themselves. Otherwise
    ''' the command from ReadApplication for nApplicationNumber is lowered in case before sPath is
    ''' put in, so the path keeps its own case while the program part does not.
    ''' </summary>
    Public Shared Function CreateOpenString(sPath As String, Optional ByVal nApplicationNumber As Integer = -1) As String
        Dim sApplication As String = Files.GetFileExtension(sPath).ToLower
        If sApplication.ToLower = ".exe" Or sApplication.ToLower = ".com" Or sApplication.ToLower = ".bat" Then Return (sPath)
        Dim sOrgCode = ReadApplication(sApplication, nApplicationNumber).ToLower
        ' Placeholders are tried in this fixed order, and only the first kind found is replaced,
        ' at every occurrence. A quoted "%1", "%*" or "/dde" already has quotes, so the path goes
        ' in bare; a bare one gets the path wrapped in quotes with a space on each side. For
        ' "c:\app\view.exe" "%1" and C:\Docs\a b.pdf the result is "c:\app\view.exe" "C:\Docs\a
        ' b.pdf".
        If sOrgCode.Contains(ControlChars.Quote & "%1" & ControlChars.Quote) Then
            sOrgCode = sOrgCode.Replace("%1", sPath)
        ElseIf sOrgCode.Contains(ControlChars.Quote & "%*" & ControlChars.Quote) Then
            sOrgCode = sOrgCode.Replace("%*", sPath)
        ElseIf sOrgCode.Contains("%1") Then
            sOrgCode = sOrgCode.Replace("%1", " " & ControlChars.Quote & sPath & ControlChars.Quote & " ")
        ElseIf sOrgCode.Contains("%*") Then
            sOrgCode = sOrgCode.Replace("%*", " " & ControlChars.Quote & sPath & ControlChars.Quote & " ")
        ElseIf sOrgCode.Contains(ControlChars.Quote & "/dde" & ControlChars.Quote) Then
            sOrgCode = sOrgCode.Replace("/dde", sPath)
        ElseIf sOrgCode.Contains("/dde") Then
            sOrgCode = sOrgCode.Replace("/dde", " " & ControlChars.Quote & sPath & ControlChars.Quote & " ")
        Else
            ' With no placeholder the quoted path is appended; an empty command from
            ' ReadApplication also lands here, giving only the quoted path between two spaces.
            sOrgCode = sOrgCode & " " & ControlChars.Quote & sPath & ControlChars.Quote & " "
        End If
        ' A %* left over after %1 was filled, as in "view.exe" "%1" %*, is dropped, and only in
        ' this case the outer spaces are trimmed.
        If sOrgCode.Contains("%*") Then sOrgCode = sOrgCode.Replace("%*", "").Trim
        Return sOrgCode
    End Function
    ''' <summary>
    ''' Lists one ready command line per distinct program registered for sPath's extension, in
    ''' ReadApplication's numbering. Each command is stripped of %1, %*, /dde and all quotes, and
    ''' the remainder becomes a key. An entry is kept only when the key is non-empty, passes
    ''' Files.ExistFile and was not seen before, so two ProgIDs with the same command give one line.
    ''' Returns Nothing, not an empty array, when nothing qualifies.
    ''' </summary>
    Public Shared Function CreateOpenStringList(sPath As String) As String()
        Dim asAppList As String() = Nothing
        Dim sAppKey As String
        Dim sApplication As String = Files.GetFileExtension(sPath)
        Dim nCount As Integer = GetNumberOfApplication(sApplication)
        Dim oAppDict As New Generic.Dictionary(Of String, String)
        Dim nFoundApps As Integer = 0
        ' The range 0 To nCount covers nCount + 1 numbers, and ReDim Preserve grows the result by
        ' one per kept entry while keeping earlier ones.
        For nAppNumber As Integer = 0 To nCount Step 1
            sAppKey = ReadApplication(sApplication, nAppNumber)
            sAppKey = sAppKey.Replace("%1", "")
            sAppKey = sAppKey.Replace("%*", "")
            sAppKey = sAppKey.Replace("/dde", "")
            sAppKey = sAppKey.Replace(ControlChars.Quote, "")
            If Not String.IsNullOrEmpty(sAppKey) AndAlso Files.ExistFile(sAppKey) AndAlso Not oAppDict.ContainsKey(sAppKey) Then
                ReDim Preserve asAppList(nFoundApps)
                asAppList(nFoundApps) = CreateOpenString(sPath, nAppNumber)
                oAppDict.Add(sAppKey, sAppKey)
                nFoundApps += 1
            End If
        Next
        Return asAppList
    End Function

    ''' <summary>
    ''' Walks and filters like CreateOpenStringList, but each kept entry is the stripped key itself
    ''' rather than an open command line. OpenPdfPage uses these strings both as the program to
    ''' start and to recognise a reader by name, and Nothing is returned when none qualify.
    ''' </summary>
    Public Shared Function GetApplicationList(sExtention As String) As String()
        Dim asAppList As String() = Nothing
        Dim nCount As Integer = GetNumberOfApplication(sExtention)
        Dim sAppKey As String
        Dim oAppDict As New Generic.Dictionary(Of String, String)
        Dim nFoundApps As Integer = 0
        For nAppNumber As Integer = 0 To nCount Step 1
            sAppKey = ReadApplication(sExtention, nAppNumber)
            sAppKey = sAppKey.Replace("%1", "")
            sAppKey = sAppKey.Replace("%*", "")
            sAppKey = sAppKey.Replace("/dde", "")
            sAppKey = sAppKey.Replace(ControlChars.Quote, "")
            If Not String.IsNullOrEmpty(sAppKey) AndAlso Files.ExistFile(sAppKey) AndAlso Not oAppDict.ContainsKey(sAppKey) Then
                ReDim Preserve asAppList(nFoundApps)
                asAppList(nFoundApps) = sAppKey
                oAppDict.Add(sAppKey, sAppKey)
                nFoundApps += 1
            End If
        Next
        Return asAppList
    End Function
    ''' <summary>
    ''' Counts the value names under the extension's OpenWithProgids key in the classes root, plus
    ''' those under the current user's Explorer FileExts key, which are the same two lists
    ''' ReadApplication numbers in this order. Every value counts, including ProgIDs that
    ''' ReadApplication skips, and a missing key adds 0, so 2 machine entries and 1 user entry give
    ''' 3.
    ''' </summary>
    Public Shared Function GetNumberOfApplication(sExtention As String) As Integer
        Dim asAppList_1 As String() = Nothing
        Dim asAppList_2 As String() = Nothing

        Dim oKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False)
        If Not oKey Is Nothing Then asAppList_1 = oKey.GetValueNames()
        oKey?.Close()
        oKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithProgids", False)
        If Not oKey Is Nothing Then asAppList_2 = oKey.GetValueNames()
        oKey?.Close()
        Dim nCount As Integer = 0
        If Not asAppList_1 Is Nothing Then nCount += asAppList_1.Length
        If Not asAppList_2 Is Nothing Then nCount += asAppList_2.Length
        Return nCount
    End Function

    ''' <summary>
    ''' Opens sFile at page nPageNumber in a PDF reader from GetApplicationList(".pdf"), passing
    ''' each reader family its own command-line syntax. With no sReaderName, the first listed reader
    ''' whose path contains "adobe", "sumatra" or "foxit" is started. With a name, only a reader of
    ''' the named family is used, where "acro" in the name also picks the Adobe family, but the
    ''' reader path must still contain "adobe". If nothing matches, nothing starts and no error is
    ''' given; an exception from Process.Start is not caught here.
    ''' </summary>
    Public Shared Sub OpenPdfPage(sFile As String, nPageNumber As Integer, Optional ByVal sReaderName As String = "")
        Dim asPdfReader As String() = GetApplicationList(".pdf")
        If asPdfReader Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(sReaderName) Then sReaderName = sReaderName.ToLower
        For Each sReader As String In asPdfReader
            If String.IsNullOrEmpty(sReaderName) Then
                If sReader.ToLower.Contains("adobe") Then
                    Using oProcess As New Process()
                        oProcess.StartInfo.FileName = sReader
                        ' For page 5 of C:\d.pdf the Adobe arguments are /A page=5 "C:\d.pdf",
                        ' while Foxit below takes the file first and the page switch after it.
                        oProcess.StartInfo.Arguments = " /A page=" & nPageNumber.ToString & " """ & sFile & """"
                        oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                        oProcess.Start()
                    End Using
                    Exit For
                ElseIf sReader.ToLower.Contains("sumatra") Then
                    Using oProcess As New Process()
                        oProcess.StartInfo.FileName = sReader
                        ' -reuse-instance lets an already open SumatraPDF window take the file
                        ' instead of starting a new one.
                        oProcess.StartInfo.Arguments = " -reuse-instance -page " & nPageNumber.ToString & " """ & sFile & """"
                        oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                        oProcess.Start()
                    End Using
                    Exit For
                ElseIf sReader.ToLower.Contains("foxit") Then
                    Using oProcess As New Process()
                        oProcess.StartInfo.FileName = sReader
                        oProcess.StartInfo.Arguments = " """ & sFile & """ /A page=" & nPageNumber.ToString
                        oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                        oProcess.Start()
                    End Using
                    Exit For
                End If
            Else
                If sReaderName.Contains("adobe") OrElse sReaderName.Contains("acro") Then
                    If sReader.ToLower.IndexOf("adobe") > -1 Then
                        Using oProcess As New Process()
                            oProcess.StartInfo.FileName = sReader
                            oProcess.StartInfo.Arguments = " /A page=" & nPageNumber.ToString & " """ & sFile & """"
                            oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                            oProcess.Start()
                        End Using
                        Exit For
                    End If
                ElseIf sReaderName.Contains("sumatra") Then
                    If sReader.ToLower.Contains("sumatra") Then
                        Using oProcess As New Process()
                            oProcess.StartInfo.FileName = sReader
                            oProcess.StartInfo.Arguments = " -reuse-instance -page " & nPageNumber.ToString & " """ & sFile & """"
                            oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                            oProcess.Start()
                        End Using
                        Exit For
                    End If
                ElseIf sReaderName.Contains("foxit") Then
                    If sReader.ToLower.IndexOf("foxit") > -1 Then
                        Using oProcess As New Process()
                            oProcess.StartInfo.FileName = sReader
                            oProcess.StartInfo.Arguments = " """ & sFile & """ /A page=" & nPageNumber.ToString
                            oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                            oProcess.Start()
                        End Using
                        Exit For
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Opens sFile and asks the reader to search for sSearch, always with the Adobe /A search=
    ''' syntax. With sReaderName, the first listed reader whose path contains that name is used,
    ''' whatever its family. Without it, the first path containing "adobe" or "acro" is used, and
    ''' nothing starts when none matches.
    ''' </summary>
    Public Shared Sub OpenPdfPage(sFile As String, sSearch As String, Optional ByVal sReaderName As String = "")
        Dim asPdfReader As String() = GetApplicationList(".pdf")
        If asPdfReader Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(sReaderName) Then sReaderName = sReaderName.ToLower
        For Each sReader As String In asPdfReader
            If Not String.IsNullOrEmpty(sReaderName) Then
                If sReader.ToLower.Contains(sReaderName) Then
                    Using oProcess As New Process()
                        oProcess.StartInfo.FileName = sReader
                        oProcess.StartInfo.Arguments = " /A search=""" & sSearch & """ """ & sFile & """"
                        oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                        oProcess.Start()
                    End Using
                    Exit For
                End If
            Else
                If sReader.ToLower.Contains("adobe") OrElse sReader.ToLower.Contains("acro") Then
                    Using oProcess As New Process()
                        oProcess.StartInfo.FileName = sReader
                        oProcess.StartInfo.Arguments = " /A search=""" & sSearch & """ """ & sFile & """"
                        oProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                        oProcess.Start()
                    End Using
                    Exit For
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The default number 1 is the second entry in ReadApplication's numbering. The command must
    ''' begin with a quoted program path, which Split(ControlChars.Quote)(1) takes out.
    ''' </summary>
    Public Shared Function GetApplicationIcon(sExtention As String, Optional ByVal nApplicationNumber As Integer = 1) As System.Drawing.Icon
        Dim sApp As String = ReadApplication(sExtention, nApplicationNumber).Split(ControlChars.Quote)(1)
        ' ExtractAssociatedIcon reads the icon of the program file itself, so that path must exist
        ' or the call throws.
        Return System.Drawing.Icon.ExtractAssociatedIcon(sApp)
    End Function
    ''' <summary>
    ''' Returns the extension's default open command, which is ReadApplication with number -1.
    ''' </summary>
    Public Shared Function ReadApplicationExtention(sExtention As String) As String
        Return ReadApplication(sExtention)
    End Function
    ''' <summary>
    ''' Reads the CurrentVersion value under the Windows NT registry key as text, giving "" when the
    ''' key or the value is absent.
    ''' </summary>
    Private Shared Function GetWindowsVersion() As String
        Dim oKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion", False)
        If oKey Is Nothing Then Return ""
        Return oKey.GetValue("CurrentVersion", "").ToString
    End Function

    ''' <summary>
    ''' Returns an open command for an extension from the registry, or "" when none is found or a
    ''' registry read throws. The extension's default value names its ProgID, and that ProgID's
    ''' shell\Open\command default value is the registered command. Number -1 returns that command
    ''' when it is present.
    ''' </summary>
    Public Shared Function ReadApplication(sExtention As String, Optional ByVal nApplicationNumber As Integer = -1) As String
        Dim sApplication As String
        Try
            ' A missing extension key makes GetValue return Nothing and ToString throw, which the
            ' outer Catch turns into "".
            sApplication = Registry.GetValue("HKEY_CLASSES_ROOT\" & sExtention, "", Nothing).ToString
            If String.IsNullOrEmpty(sApplication) Then Return ("")
            sApplication = Registry.GetValue("HKEY_CLASSES_ROOT\" & sApplication & "\shell\Open\command", "", Nothing)?.ToString
            ' The OpenWithProgids key is only checked for existence here; it is opened again below
            ' to read its value names.
            Dim oProgIdsKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False)
            Dim bHasProgIds As Boolean = oProgIdsKey IsNot Nothing
            oProgIdsKey?.Close()
            If nApplicationNumber = -1 AndAlso Not String.IsNullOrEmpty(sApplication) Then Return sApplication
            ' Numbers run first over the classes-root OpenWithProgids values, then over the
            ' current user's FileExts values. The counter advances for every value, even a skipped
            ' one, so numbers line up with GetNumberOfApplication: with two machine ProgIDs and
            ' one user ProgID, 0 and 1 are the machine entries and 2 is the user entry. A number
            ' hits only if its entry has a command without ".dll". -1 never matches and reaches
            ' this block only when the default command is empty.
            If String.IsNullOrEmpty(sApplication) Or bHasProgIds Then
                Dim nAppCounter As Integer = 0
                ' A registry error while walking the lists is swallowed, and control falls to the
                ' lookup below.
                Try
                    Dim asAppList_1 As String() = New String() {}
                    Using oAppKey As RegistryKey = Registry.ClassesRoot.OpenSubKey(sExtention & "\OpenWithProgids", False)
                        If oAppKey IsNot Nothing Then asAppList_1 = oAppKey.GetValueNames()
                    End Using
                    For Each sAppKey As String In asAppList_1
                        ' Registry.GetValue gives Nothing when this ProgID has no
                        ' shell\Open\command key, and such an entry is skipped.
                        sApplication = Registry.GetValue("HKEY_CLASSES_ROOT\" & sAppKey & "\shell\Open\command", "", Nothing)?.ToString
                        If sApplication IsNot Nothing AndAlso Not sApplication.ToLower.Contains(".dll") AndAlso nAppCounter = nApplicationNumber Then Return sApplication
                        nAppCounter += 1
                    Next
                    Dim asAppList_2 As String() = New String() {}
                    Using oAppKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & sExtention & "\OpenWithProgids", False)
                        If oAppKey IsNot Nothing Then asAppList_2 = oAppKey.GetValueNames()
                    End Using
                    For Each sAppKey As String In asAppList_2
                        sApplication = Registry.GetValue("HKEY_CLASSES_ROOT\" & sAppKey & "\shell\Open\command", "", Nothing)?.ToString
                        If sApplication IsNot Nothing AndAlso Not sApplication.ToLower.Contains(".dll") AndAlso nAppCounter = nApplicationNumber Then Return sApplication
                        nAppCounter += 1
                    Next
                Catch
                End Try
                ' If no numbered entry matched, this lookup treats the current sApplication text
                ' as a ProgID name, and an empty value or any failure returns "".
                Try
                    If String.IsNullOrEmpty(sApplication) Then Return ("")
                    sApplication = Registry.GetValue("HKEY_CLASSES_ROOT\" & sApplication & "\shell\Open\command", "", Nothing).ToString
                    If String.IsNullOrEmpty(sApplication) Then Return ("")
                Catch
                    Return ("")
                End Try
            End If
        Catch
            Return ""
        End Try
        ' Reached with the default command when no OpenWithProgids key exists, so every number
        ' then yields that same command.
        Return sApplication
    End Function

    ''' <summary>
    ''' Compiles sCode in memory only to check it. It returns "" when the compiler reports nothing,
    ''' a text listing each reported entry otherwise, or the exception text when creating or running
    ''' the compiler throws. An eCompilerType other than VisualBasic or CSharp leaves Provider
    ''' Nothing, so the call on it throws and that exception's text is returned.
    ''' </summary>
    Public Shared Function CodeGenerationTestCode(sCode As String, tCompilerType As eCompilerType, Optional ByVal asReferences As String() = Nothing) As String
        Dim CompileResult As CompilerResults = Nothing
        Dim Provider As CodeDomProvider = Nothing
        Try
            Select Case tCompilerType
                Case eCompilerType.VisualBasic : Provider = New Microsoft.VisualBasic.VBCodeProvider()
                Case eCompilerType.CSharp : Provider = New Microsoft.CSharp.CSharpCodeProvider()
            End Select
            Try
                Dim Params As New CompilerParameters With {.GenerateInMemory = True, .TreatWarningsAsErrors = False, .WarningLevel = 4}
                If asReferences IsNot Nothing Then
                    Params.ReferencedAssemblies.AddRange(asReferences)
                Else
                    ' Without explicit references, every loaded assembly with a file on disk is
                    ' referenced, so the compiled code can use any type the host has loaded.
                    ' In-memory assemblies have an empty Location and are skipped.
                    Dim asReferencesList As New Generic.List(Of String)
                    For Each oAss As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If String.IsNullOrEmpty(oAss.Location) Then Continue For
                        If IO.File.Exists(oAss.Location) Then asReferencesList.Add(oAss.Location)
                    Next
                    Params.ReferencedAssemblies.AddRange(asReferencesList.ToArray)
                End If
                CompileResult = Provider.CompileAssemblyFromSource(Params, sCode)
            Catch ex As Exception
                Return (ex.ToString)
            End Try

        Catch
        Finally
            ' The Finally disposes Provider on every path, including the early Return inside the
            ' inner Catch.
            Provider?.Dispose()
        End Try

        ' CompilerResults.Errors also carries warnings, so at WarningLevel 4 a warning alone gives
        ' a non-empty result even though warnings are not treated as errors.
        If CompileResult.Errors.Count = 0 Then Return ("")

        Dim sError As String = ""
        For Each oError As CompilerError In CompileResult.Errors
            ' Each entry adds one line of the form Line number 12, Error Number: code, 'message;
            ' followed by a line break.
            sError = sError & "Line number " & oError.Line & ", Error Number: " & oError.ErrorNumber & ", '" & oError.ErrorText & ";" & Environment.NewLine
        Next
        Return (sError)
    End Function
    ''' <summary>
    ''' Compiles sCode the same way as CodeGenerationTestCode but returns the loaded assembly. It
    ''' returns Nothing when compilation throws or reports any entry, warnings included. The
    ''' assembly is what the reflection helpers below take.
    ''' </summary>
    Public Shared Function CodeGeneration(sCode As String, tCompilerType As eCompilerType, Optional ByVal asReferences As String() = Nothing) As Assembly
        Dim CompileResult As CompilerResults = Nothing
        Dim Provider As CodeDomProvider = Nothing
        Try
            Select Case tCompilerType
                Case eCompilerType.VisualBasic : Provider = New Microsoft.VisualBasic.VBCodeProvider()
                Case eCompilerType.CSharp : Provider = New Microsoft.CSharp.CSharpCodeProvider()
            End Select
            Try
                Dim Params As New CompilerParameters With {.GenerateInMemory = True, .TreatWarningsAsErrors = False, .WarningLevel = 4}
                If asReferences IsNot Nothing Then
                    Params.ReferencedAssemblies.AddRange(asReferences)
                Else
                    Dim asReferencesList As New Generic.List(Of String)
                    For Each oAss As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                        If String.IsNullOrEmpty(oAss.Location) Then Continue For
                        If IO.File.Exists(oAss.Location) Then asReferencesList.Add(oAss.Location)
                    Next
                    Params.ReferencedAssemblies.AddRange(asReferencesList.ToArray)
                End If
                CompileResult = Provider.CompileAssemblyFromSource(Params, sCode)
            Catch
                Return (Nothing)
            End Try
        Catch
            Provider?.Dispose()
        End Try

        If CompileResult.Errors.Count = 0 Then
            Return (CompileResult.CompiledAssembly)
        Else
            Return (Nothing)
        End If

    End Function

    ''' <summary>
    ''' Creates an object of sClassName from the assembly through its public parameterless
    ''' constructor, where the name must include any namespace. Returns Nothing when the type is not
    ''' found or construction throws.
    ''' </summary>
    Public Shared Function CodeGenerationCreateClassInstance(sClassName As String, oAssembly As Assembly) As Object
        Dim oResult As Object
        Try
            oResult = oAssembly.CreateInstance(sClassName)
        Catch
            oResult = Nothing
        End Try
        Return oResult
    End Function
    ''' <summary>
    ''' Calls a public instance method by name with asArguments and returns its result; static and
    ''' non-public methods are not bound. Without oInstance, a new object is created for this one
    ''' call, so state set on another instance is not seen; pass the instance from
    ''' CodeGenerationCreateClassInstance to keep it. Every failure, such as an unknown class or
    ''' method, returns Nothing, which looks the same as a method returning Nothing.
    ''' </summary>
    Public Shared Function CodeGenerationCallFunction(sClassName As String, sFunctionName As String, asArguments As Object(), oAssembly As Assembly, Optional oInstance As Object = Nothing) As Object
        If oAssembly Is Nothing Then Return (Nothing)
        Dim oResult As Object

        Try
            Dim t As Type = oAssembly.GetType(sClassName)
            If oInstance Is Nothing Then oInstance = oAssembly.CreateInstance(sClassName)
            oResult = t.InvokeMember(sFunctionName, BindingFlags.InvokeMethod Or BindingFlags.Public Or BindingFlags.Instance, Nothing, oInstance, asArguments)
        Catch
            oResult = Nothing
        End Try
        Return oResult
    End Function
    ''' <summary>
    ''' Sets a public instance property through reflection, where the last element of asArguments is
    ''' the value to assign, after any index arguments. Returns True on success and False on any
    ''' failure. Without oInstance, the value lands on a new object that is then dropped, so pass
    ''' the instance that later calls will use.
    ''' </summary>
    Public Shared Function CodeGenerationSetProperty(sClassName As String, sPropertyName As String, asArguments As Object(), oAssembly As Assembly, Optional oInstance As Object = Nothing) As Boolean
        If oAssembly Is Nothing Then Return (False)
        Try
            Dim t As Type = oAssembly.GetType(sClassName)
            If oInstance Is Nothing Then oInstance = oAssembly.CreateInstance(sClassName)
            t.InvokeMember(sPropertyName, BindingFlags.SetProperty Or BindingFlags.Public Or BindingFlags.Instance, Nothing, oInstance, asArguments)
            Return (True)
        Catch
            Return (False)
        End Try
    End Function


End Class
