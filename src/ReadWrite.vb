' Wraps file and web input and output in one disposable object that keeps a stored filename, a
' text encoding and one shared FileStream and BinaryReader pair. Text is read and written through
' StreamReader and StreamWriter with the CodePage encoding, bytes go through the shared reader or
' a BinaryWriter, and web content comes from WebRequest GET or HEAD calls. The count-based byte
' reads and the block reader reuse whatever reader is open, so successive calls continue from
' where the previous one stopped until CloseBlockReader or a whole-file read replaces that reader.
' The encoding probes each build a fresh instance on the file and compare its first bytes with a
' fixed mark. For the exception types they catch, the methods do not throw; they set LastError and
' return False, Nothing, an empty string, 0 or -1.
Imports System.IO
Imports System.Text
Imports System.Net

''' <summary>
''' The readwrite class for reading and writing file.
''' </summary>
Public Class ReadWrite : Implements IDisposable

#Region "Intern Attributes"

    ''' <summary>
    ''' Set by Dispose(Boolean) so that a second Dispose call skips releasing the stream and reader
    ''' again.
    ''' </summary>
    Private bDisposed As Boolean = False
    ''' <summary>
    ''' Path used by every overload that takes no filename, and used as the URL by the parameterless
    ''' ReadURLToString; it stays String.Empty when the parameterless constructor is used.
    ''' </summary>
    Private sFilenameStored As String = String.Empty
    ''' <summary>
    ''' Encoding.Default is the system ANSI code page on .NET Framework. It governs text
    ''' reading and writing until CodePage is set.
    ''' </summary>
    Private oCodePage As System.Text.Encoding = System.Text.Encoding.Default
    ''' <summary>
    ''' Shared by all ReadFileToByte overloads, OpenBlockReader and the ReadByteBlock overloads.
    ''' While it is set, the count-based reads and ReadByteBlock read onward from its current
    ''' position instead of opening the file again.
    ''' </summary>
    Private oReader As BinaryReader
    ''' <summary>
    ''' Stream under oReader. Every method that opens a new reader disposes the previous oFile
    ''' first, so the earlier handle is released before the new one is opened.
    ''' </summary>
    Private oFile As FileStream = Nothing
    ''' <summary>
    ''' Byte count used by the parameterless ReadByteBlock. OpenBlockReader sets it and
    ''' CloseBlockReader resets it to 0, and with 0 the parameterless ReadByteBlock returns empty
    ''' arrays.
    ''' </summary>
    Private nInternBlockSize As Integer

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The empty constructor.
    ''' </summary>
    Public Sub New()
        ' LastError starts empty. No later successful call clears it, so after a success it can
        ' still hold the message of an earlier failure.
        LastError = ""
    End Sub

    ''' <summary>
    ''' The constructor.
    ''' </summary>
    ''' <param name="sFileName">The filename for open.</param>
    Public Sub New(ByVal sFileName As String)
        LastError = ""
        ' Creating the instance already creates the file's folder when Directorys.ExistFolder
        ' reports it missing. The encoding probes below construct one ReadWrite per check, so
        ' probing a path in a missing folder also creates that folder.
        If (Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) = False) Then
            System.IO.Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
        End If
        ' Only the path is stored here; no file is opened until a read or write method needs it.
        sFilenameStored = sFileName
    End Sub

#End Region

    ''' <summary>
    ''' Closes the current stream and binary reader.
    ''' </summary>
    Public Sub Close()
        ' BinaryReader.Close also closes the stream under it, but oReader stays set. Later
        ' count-based reads therefore reuse the closed reader, end in the ObjectDisposedException
        ' catch and return Nothing, until CloseBlockReader clears oReader or a whole-file read
        ' opens a new one.
        If Not oReader Is Nothing Then oReader.Close()
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Last error message.
    ''' </summary>
    ''' <value>The last error message.</value>
    ''' <returns>A string without any specific format.</returns>
    Public Property LastError As String

    ''' <summary>
    ''' Codepage for reader and writer.
    ''' </summary>
    ''' <value>The codepage for reader and writer.</value>
    ''' <returns>A ASCII, UTF8, Unicode system codepage.</returns>
    Public Property CodePage() As System.Text.Encoding
        Get
            ' Returns the same object that the text reads and writes use, so changes made through
            ' it apply to the next call.
            Return oCodePage
        End Get
        Set(ByVal oValue As System.Text.Encoding)
            ' The new encoding affects only later calls. ReadFileToString, the StreamWriter-based
            ' writes and the URL text reads pass oCodePage, while ReadUnicodeFileToString and all
            ' byte methods ignore it.
            oCodePage = oValue
        End Set
    End Property

#End Region

#Region "CodePage Helper"

    ''' <summary>
    ''' Find out the unicode codepage.
    ''' </summary>
    ''' <returns>The unicode codepage from file.</returns>
    Public Function GetUnicodeCodePage() As System.Text.Encoding
        ' Returns what the shared overload finds for sFilenameStored. It does not assign the
        ' result to CodePage, so a caller who wants the detected encoding used for reading must
        ' set CodePage with it.
        Return GetUnicodeCodePage(sFilenameStored)
    End Function

    ''' <summary>
    ''' Find out the unicode codepage.
    ''' </summary>
    ''' <param name="sFileName">A filename.</param>
    ''' <returns>The unicode codepage from file.</returns>
    Public Shared Function GetUnicodeCodePage(ByVal sFileName As String) As System.Text.Encoding
        ' UTF-32 LE is tested first because its four-byte mark begins with the same two bytes as
        ' the UTF-16 LE mark. If the order were swapped, a UTF-32 LE file would be reported as
        ' Encoding.Unicode.
        If (IsUTF32LE(sFileName)) Then
            Return System.Text.Encoding.UTF32
        End If
        ' Each probe opens and closes the file again, so one call can open the file up to four
        ' times.
        If (IsUTF8(sFileName)) Then
            Return System.Text.Encoding.UTF8
        End If
        If (IsUTF16BE(sFileName)) Then
            Return System.Text.Encoding.BigEndianUnicode
        End If
        If (IsUTF16LE(sFileName)) Then
            Return System.Text.Encoding.Unicode
        End If
        ' A file whose first bytes match none of the four probed marks, including an empty or
        ' missing file, falls back to Encoding.Default, the same value oCodePage starts with. The
        ' UTF-32 BE probe and the other probes used by GetUnicodeCodePageName are not consulted
        ' here.
        Return System.Text.Encoding.Default
    End Function

    ''' <summary>
    ''' Find out the unicode codepage name.
    ''' </summary>
    ''' <param name="sFileName">A filename.</param>
    ''' <returns>The unicode codepage from file.</returns>
    Public Shared Function GetUnicodeCodePageName(ByVal sFileName As String) As String
        ' Returns a label rather than an Encoding and tries more marks than GetUnicodeCodePage.
        ' The first match in this fixed order wins, and UTF32 LE again comes before UTF16 LE
        ' because of their shared leading bytes.
        If IsUTF32LE(sFileName) Then Return "UTF32 LE"
        If IsUTF32BE(sFileName) Then Return "UTF32 BE"
        If IsUTF8(sFileName) Then Return "UTF8"
        If IsUTF16BE(sFileName) Then Return "UTF16 BE"
        If IsUTF16LE(sFileName) Then Return "UTF16 LE"
        ' The remaining probes compare three- or four-byte marks whose first byte differs from
        ' every earlier mark, so their order among themselves does not change the result.
        If IsUTF1(sFileName) Then Return "UTF1"
        If IsGB18030(sFileName) Then Return "GB18030"
        If IsBOCU(sFileName) Then Return "BOCU"
        If IsEBCDIC(sFileName) Then Return "EBCDIC"
        If IsSCSU(sFileName) Then Return "SCSU"
        ' Label for everything that matched no mark, including a missing or too-short file. No
        ' byte is checked to confirm that the content is really ASCII.
        Return "ASCII"
    End Function

    ''' <summary>
    ''' Get the system codepage.
    ''' </summary>
    ''' <param name="sCodePageName">The system codepage.</param>
    ''' <returns>The system codepage number.</returns>
    Public Shared Function GetCodePage(ByVal sCodePageName As String) As Integer
        ' A blank or Nothing name skips the search and yields 0.
        If (String.IsNullOrWhiteSpace(sCodePageName) = False) Then
            ' Walks every encoding the runtime reports and compares sCodePageName with its
            ' DisplayName exactly, case included. A web name or a code page number written as text
            ' does not match.
            For Each oEncodeInfo As EncodingInfo In System.Text.Encoding.GetEncodings()
                If (oEncodeInfo.DisplayName = sCodePageName) Then
                    Return oEncodeInfo.CodePage
                End If
            Next
        End If
        ' 0 signals that nothing matched. Passed on to Encoding.GetEncoding, it would give the
        ' default encoding rather than an error, so callers have to test for it.
        Return 0
    End Function

    ''' <summary>
    ''' Checks the UTF8 codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsUTF8(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' Raw byte values of the mark; its length also sets how many bytes are read from the file.
        Dim asCodePage As Byte() = New Byte() {239, 187, 191}
        ' A fresh instance has no reader yet, so ReadFileToByte(Integer) opens the file at offset
        ' 0, and the Using block releases that handle before the comparison.
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            ' Asks for exactly as many bytes as the mark holds. Nothing comes back when the file
            ' does not exist or opening it fails.
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using
        ' Nothing means the file could not be read, so the probe answers False instead of
        ' throwing.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        ' ReadBytes returns fewer bytes than asked near the end of a file, so a file shorter
        ' than the mark cannot carry it.
        For nPos As Integer = 0 To asValue.Length - 1
            ' After the length check asValue holds exactly as many bytes as asCodePage, so
            ' indexing both with nPos stays in range. The first differing byte ends the probe.
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        ' Every leading byte matched the mark; the bytes after it are not examined.
        Return True
    End Function

    ''' <summary>
    ''' Checks the UTF16BE codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsUTF16BE(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        Dim asCodePage As Byte() = New Byte() {254, 255}
        ' As in every probe, the file is opened through a throwaway ReadWrite, so this call also
        ' goes through the constructor's folder check for the path.
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using
        ' A one-byte or empty file is shorter than the two-byte mark and fails here. For an empty
        ' file ReadBytes returns an empty array, not Nothing, so the length test is what rejects
        ' it.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            ' Byte values are compared as numbers, so the first file byte must equal asCodePage(0)
            ' and the second asCodePage(1).
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the UTF16LE codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsUTF16LE(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' This two-byte mark is also the start of the UTF-32 LE mark, so a True result here cannot
        ' tell the two apart. Both callers settle this by asking IsUTF32LE first.
        Dim asCodePage As Byte() = New Byte() {255, 254}
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using
        ' Files of zero or one byte fail here before any comparison.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the UTF32LE codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsUTF32LE(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' Four bytes are read, so a file of one to three bytes is rejected by the length check
        ' even when its bytes match the start of this mark.
        Dim asCodePage As Byte() = New Byte() {255, 254, 0, 0}
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        ' Example: a file beginning 255, 254, 65, 0 passes indexes 0 and 1 and fails at index 2.
        ' This probe then returns False, which leaves the UTF-16 LE probe to match it.
        For nPos As Integer = 0 To asValue.Length - 1
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the UTF32BE codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsUTF32BE(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' Only GetUnicodeCodePageName calls this probe, so GetUnicodeCodePage never returns a
        ' big-endian UTF-32 encoding.
        Dim asCodePage As Byte() = New Byte() {0, 0, 255, 254}
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using
        ' Same length rule as the other four-byte probe: fewer than four bytes means False.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            ' The loop stops at the first index where file byte and mark byte differ.
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the UTF1 codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsUTF1(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' Written in hex, as in the other three- and four-byte probes below. The comparison works
        ' on raw byte values, so hex or decimal notation makes no difference.
        Dim asCodePage As Byte() = New Byte() {&HF7, &H64, &H4C}
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            ' Reads three bytes from offset 0 of the file through a new instance, as the other
            ' probes do.
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using

        ' Too short or unreadable files end the probe here.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the GB18030 codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsGB18030(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' Four-byte mark; like the others, it is compared only against the very start of the file.
        Dim asCodePage As Byte() = New Byte() {&H84, &H31, &H95, &H33}
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using

        ' Files of fewer than four bytes are rejected here.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the EBCDIC codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsEBCDIC(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' Four-byte mark compared byte by byte with the start of the file.
        Dim asCodePage As Byte() = New Byte() {&HDD, &H73, &H66, &H73}
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using

        ' A missing file gives Nothing from the read and ends here with False.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the SCSU codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsSCSU(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        ' Three-byte mark; its first byte differs from the first bytes of the UTF-32 BE and UTF-8
        ' marks, so it is not shadowed by earlier probes.
        Dim asCodePage As Byte() = New Byte() {&HE, &HFE, &HFF}
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using

        ' Fewer than three bytes, or no readable file, means False.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the BOCU codepage.
    ''' </summary>
    ''' <returns>True or False.</returns>
    Private Shared Function IsBOCU(ByVal sFileName As String) As Boolean
        Dim asValue As Byte()
        'FB EE 28
        Dim asCodePage As Byte() = New Byte() {&HFB, &HEE, &H28}
        ' Same read pattern as the other probes: a new instance, three bytes from offset 0, and
        ' the handle is closed when the Using block ends.
        Using oRead As ReadWrite = New ReadWrite(sFileName)
            asValue = oRead.ReadFileToByte(asCodePage.Length)
        End Using

        ' Too short or unreadable files fail here.
        If (asValue Is Nothing) OrElse (asValue.Length < asCodePage.Length) Then
            Return False
        End If

        For nPos As Integer = 0 To asValue.Length - 1
            If Not asCodePage(nPos) = asValue(nPos) Then
                Return False
            End If
        Next
        Return True
    End Function

#End Region

#Region "String Reader/Writer"

    ''' <summary>
    ''' Counts the lines from a text file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <returns>The number of lines from the text file. If error is it -1.</returns>
    Public Function CountLines(ByVal sFileName As String) As Integer
        Dim asLines() As String

        Try
            ' VerticalTab is turned into Lf before splitting, so both count as line breaks. Cr is
            ' kept, so CRLF text splits on the Lf alone. A trailing break adds one empty element:
            ' 'a', Lf, 'b', Lf gives 3. An empty or missing file gives 1, because ReadFileToString
            ' returns an empty string instead of failing.
            asLines = ReadFileToString(sFileName).Replace(ControlChars.VerticalTab, ControlChars.Lf).Split(ControlChars.Lf)
            ' Blank lines and comment lines are all counted in this overload.
            Return asLines.Length
        Catch oEx As System.ArgumentNullException
            ' These catches cover the string calls. Errors while reading the file are recorded by
            ' ReadFileToString itself, which then returns an empty string that still counts as 1
            ' line.
            LastError = oEx.ToString()
        Catch oEx As System.ArgumentException
            LastError = oEx.ToString()
        Catch oEx As System.NullReferenceException
            LastError = oEx.ToString()
        End Try

        ' -1 is reached only through one of the catches above.
        Return -1
    End Function

    ''' <summary>
    ''' Counts the lines from a text file.
    ''' </summary>
    ''' <returns>The number of lines from the text file. If error is it -1.</returns>
    Public Function CountLines() As Integer
        Dim asLines() As String

        Try
            ' Same counting as the filename overload, but on sFilenameStored decoded with
            ' CodePage.
            asLines = ReadFileToString().Replace(ControlChars.VerticalTab, ControlChars.Lf).Split(ControlChars.Lf)
            Return asLines.Length
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As NullReferenceException
            LastError = oEx.ToString()
        End Try

        ' -1 only after a caught exception, never for a missing stored file.
        Return -1
    End Function

    ''' <summary>
    ''' Counts the lines from a text file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <param name="sCommentChar">Comment is started with this char.</param>
    ''' <param name="sCommentStartChar">Comment is started with this char. And multi-line.</param>
    ''' <param name="sCommentStopChar">Comment is end with this char. And multi-line.</param>
    ''' <returns>The number of lines from the text file. If error is it -1.</returns>
    ''' <remarks>CountLines("text.txt", "#", "<*", "*>")</remarks>
    Public Function CountLines(ByVal sFileName As String, ByVal sCommentChar As String, ByVal sCommentStartChar As String, ByVal sCommentStopChar As String) As Integer
        Dim asLines() As String
        Dim nLines As Integer = 0
        ' Depth of open multi-line comments. It rises on a line that starts with the start marker
        ' and falls on a line that starts or ends with the stop marker, and a line is counted only
        ' while the depth is 0.
        Dim nCommentStartChar As Integer = 0

        ' Nothing markers become empty strings so the String calls below do not fail. An empty
        ' sCommentChar makes StartsWith True for every line, so no line is counted and the result
        ' is 0.
        If (sCommentChar Is Nothing) Then sCommentChar = ""
        If (sCommentStartChar Is Nothing) Then sCommentStartChar = ""
        If (sCommentStopChar Is Nothing) Then sCommentStopChar = ""

        Try
            ' Cr, Tab and Backspace are deleted before splitting, so CRLF files count the same as
            ' LF files and tab-only lines become empty. VerticalTab still acts as a line break.
            asLines = ReadFileToString(sFileName).Replace(ControlChars.Cr, "").Replace(ControlChars.Tab, "").Replace(ControlChars.Back, "").Replace(ControlChars.VerticalTab, ControlChars.Lf).Split(ControlChars.Lf)
            For nPos As Integer = 0 To asLines.Length - 1
                ' Block comments are tracked only when both markers are non-blank; otherwise only
                ' single-line comments and blank lines are skipped.
                If (String.IsNullOrWhiteSpace(sCommentStartChar) = False) AndAlso (String.IsNullOrWhiteSpace(sCommentStopChar) = False) Then
                    ' Example with '#', '<*', '*>': the lines 'x', '# c', '<* a', 'b', 'c *>', 'y'
                    ' leave the depth at 0, 0, 1, 1, 0, 0. Lines 'x', 'c *>' and 'y' are counted,
                    ' giving 3, because the closing line is tested after the depth has dropped
                    ' back to 0.
                    If (asLines(nPos).Trim.StartsWith(sCommentStartChar) = True) Then nCommentStartChar += 1
                    ' A one-line '<* note *>' raises and lowers the depth on the same line, so it
                    ' is counted. A stop marker without a start drives the depth below 0, and no
                    ' later line is counted until a start marker brings it back to 0.
                    If (asLines(nPos).Trim.StartsWith(sCommentStopChar) = True) OrElse (asLines(nPos).Trim.EndsWith(sCommentStopChar) = True) Then nCommentStartChar -= 1
                End If
                ' Trim removes surrounding spaces, so indented comments and space-only lines are
                ' recognised; the trimmed length must be non-zero for a line to count.
                If (asLines(nPos).Trim.StartsWith(sCommentChar) = False) AndAlso (nCommentStartChar = 0) AndAlso (asLines(nPos).Trim.Length() <> 0) Then nLines += 1
            Next
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
            Return -1
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
            Return -1
        Catch oEx As NullReferenceException
            LastError = oEx.ToString()
            Return -1
        Catch oEx As OutOfMemoryException
            LastError = oEx.ToString()
            Return -1
        End Try

        ' The number of non-blank, non-comment lines outside block comments.
        Return nLines
    End Function

    ''' <summary>
    ''' Counts the lines from a text file.
    ''' </summary>
    ''' <param name="sCommentChar">Comment is started with this char.</param>
    ''' <param name="sCommentStartChar">Comment is started with this char. And multi-line.</param>
    ''' <param name="sCommentStopChar">Comment is end with this char. And multi-line.</param>
    ''' <returns>The number of lines from the text file. If error is it -1.</returns>
    ''' <remarks>CountLines("#", "<*", "*>")</remarks>
    Public Function CountLines(ByVal sCommentChar As String, ByVal sCommentStartChar As String, ByVal sCommentStopChar As String) As Integer
        Dim asLines() As String
        Dim nLines As Integer = 0
        Dim nCommentStartChar As Integer = 0

        If (sCommentChar Is Nothing) Then sCommentChar = ""
        If (sCommentStartChar Is Nothing) Then sCommentStartChar = ""
        If (sCommentStopChar Is Nothing) Then sCommentStopChar = ""

        Try
            ' Same rules as the four-argument overload, applied to the text of sFilenameStored
            ' read with CodePage.
            asLines = ReadFileToString().Replace(ControlChars.Cr, "").Replace(ControlChars.Tab, "").Replace(ControlChars.Back, "").Replace(ControlChars.VerticalTab, ControlChars.Lf).Split(ControlChars.Lf)
            For nPos As Integer = 0 To asLines.Length - 1
                If (String.IsNullOrWhiteSpace(sCommentStartChar) = False) AndAlso (String.IsNullOrWhiteSpace(sCommentStopChar) = False) Then
                    If (asLines(nPos).Trim.StartsWith(sCommentStartChar) = True) Then nCommentStartChar += 1
                    If (asLines(nPos).Trim.StartsWith(sCommentStopChar) = True) OrElse (asLines(nPos).Trim.EndsWith(sCommentStopChar) = True) Then nCommentStartChar -= 1
                End If
                ' The same three conditions as in the filename overload decide whether the line is
                ' counted.
                If (asLines(nPos).Trim.StartsWith(sCommentChar) = False) AndAlso (nCommentStartChar = 0) And (asLines(nPos).Trim.Length() <> 0) Then nLines += 1
            Next
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
            Return -1
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
            Return -1
        Catch oEx As NullReferenceException
            LastError = oEx.ToString()
            Return -1
        Catch oEx As OutOfMemoryException
            LastError = oEx.ToString()
            Return -1
        End Try

        ' The count of code lines, or 0 when the stored file is missing or empty.
        Return nLines
    End Function

    ''' <summary>
    ''' Reads all bytes from a file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <returns>All bytes from the file, or null if error.</returns>
    Public Function ReadFileToByte(ByVal sFileName As String) As Byte()
        ' A missing file skips everything and returns Nothing without setting LastError.
        If Files.ExistFile(sFileName) = True Then
            Try
                ' Any reader left by an earlier call is closed and its stream disposed before the
                ' new open, so repeated calls do not pile up open handles.
                If Not oReader Is Nothing Then oReader.Close()
                If Not oFile Is Nothing Then oFile.Dispose()
                ' FileShare.Read lets other readers open the file at the same time but refuses
                ' other writers while this handle stays open.
                oFile = File.Open(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)

                If Not oFile Is Nothing Then
                    oReader = New BinaryReader(oFile)

                    If Not oReader Is Nothing Then
                        ' Reads the whole file in one call, sized by Files.GetFileSize. The reader
                        ' stays open at the end of the file, so a following count-based read or
                        ' ReadByteBlock on this instance returns an empty array until the reader
                        ' is replaced or cleared. CInt of a size above Integer.MaxValue raises
                        ' OverflowException, which none of the catches below handle.
                        Return oReader.ReadBytes(CInt(Files.GetFileSize(sFileName)))
                    End If
                    LastError = New NullReferenceException().Message
                Else
                    LastError = New NullReferenceException().Message
                End If
            Catch oEx As ArgumentNullException
                ' Each catch stores the full exception text, stack trace included, and then falls
                ' through to Return Nothing.
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As DirectoryNotFoundException
                LastError = oEx.ToString()
            Catch oEx As FileNotFoundException
                LastError = oEx.ToString()
            Catch oEx As PathTooLongException
                LastError = oEx.ToString()
            Catch oEx As IOException
                LastError = oEx.ToString()
            Catch oEx As ObjectDisposedException
                LastError = oEx.ToString()
            Catch oEx As NotSupportedException
                LastError = oEx.ToString()
            Catch oEx As UnauthorizedAccessException
                LastError = oEx.ToString()
            Catch oEx As System.Security.SecurityException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        ' Nothing covers both a missing file and any caught failure; LastError tells them apart
        ' only in the second case.
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads all bytes from a stored file.
    ''' </summary>
    ''' <returns>All bytes from the file, or null if error.</returns>
    Public Function ReadFileToByte() As Byte()
        ' Same steps as the filename overload on sFilenameStored; afterwards the open reader
        ' belongs to the stored file.
        If Files.ExistFile(sFilenameStored) = True Then
            Try
                If Not oReader Is Nothing Then oReader.Close()
                If Not oFile Is Nothing Then oFile.Dispose()
                oFile = File.Open(sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)

                If Not oFile Is Nothing Then
                    oReader = New BinaryReader(oFile)

                    If Not oReader Is Nothing Then
                        ' The whole stored file in one array; later reads on the shared reader
                        ' start at its end.
                        Return oReader.ReadBytes(CInt(Files.GetFileSize(sFilenameStored)))
                    End If
                    LastError = New NullReferenceException().Message
                Else
                    LastError = New NullReferenceException().Message
                End If
            Catch oEx As ArgumentNullException
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As DirectoryNotFoundException
                LastError = oEx.ToString()
            Catch oEx As FileNotFoundException
                LastError = oEx.ToString()
            Catch oEx As PathTooLongException
                LastError = oEx.ToString()
            Catch oEx As IOException
                LastError = oEx.ToString()
            Catch oEx As ObjectDisposedException
                LastError = oEx.ToString()
            Catch oEx As NotSupportedException
                LastError = oEx.ToString()
            Catch oEx As UnauthorizedAccessException
                LastError = oEx.ToString()
            Catch oEx As System.Security.SecurityException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads bytes from a file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <param name="nByte">Number of bytes to be read.</param>
    ''' <returns>The bytes wanted, or null if error.</returns>
    Public Function ReadFileToByte(ByVal sFileName As String, ByVal nByte As Integer) As Byte()
        If Files.ExistFile(sFileName) = True Then
            Try
                ' An existing reader is reused whatever file it was opened on, so sFileName
                ' matters only for the existence check and the first open. On a fresh instance,
                ' requests for 3 and then 2 bytes return bytes 0 to 2 and then 3 to 4 of that
                ' file.
                If (oReader Is Nothing) Then
                    If Not oFile Is Nothing Then oFile.Dispose()
                    oFile = File.Open(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
                    If Not oFile Is Nothing Then oReader = New BinaryReader(oFile)
                End If

                If Not oReader Is Nothing Then
                    ' ReadBytes returns fewer than nByte bytes near the end and an empty array at
                    ' the end. A negative nByte throws ArgumentOutOfRangeException, which the
                    ' ArgumentException catch turns into Nothing.
                    Return oReader.ReadBytes(nByte)
                End If
                LastError = New NullReferenceException().Message
            Catch oEx As ArgumentNullException
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As DirectoryNotFoundException
                LastError = oEx.ToString()
            Catch oEx As FileNotFoundException
                LastError = oEx.ToString()
            Catch oEx As PathTooLongException
                LastError = oEx.ToString()
            Catch oEx As IOException
                LastError = oEx.ToString()
            Catch oEx As ObjectDisposedException
                LastError = oEx.ToString()
            Catch oEx As NotSupportedException
                LastError = oEx.ToString()
            Catch oEx As UnauthorizedAccessException
                LastError = oEx.ToString()
            Catch oEx As System.Security.SecurityException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads bytes from a stored file.
    ''' </summary>
    ''' <param name="nByte">Number of bytes to be read.</param>
    ''' <returns>The bytes wanted, or null if error.</returns>
    Public Function ReadFileToByte(ByVal nByte As Integer) As Byte()
        If Files.ExistFile(sFilenameStored) = True Then
            Try
                ' The first call on an instance opens sFilenameStored at offset 0, and later calls
                ' continue from where the previous read stopped. The encoding probes rely on this
                ' by using a new instance for each check.
                If (oReader Is Nothing) Then
                    If Not oFile Is Nothing Then oFile.Dispose()
                    oFile = File.Open(sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)

                    If Not oFile Is Nothing Then
                        oReader = New BinaryReader(oFile)
                    End If
                End If

                If Not oReader Is Nothing Then
                    ' Returns up to nByte bytes; the reader's position moves on by the number
                    ' actually read.
                    Return oReader.ReadBytes(nByte)
                End If
                LastError = New NullReferenceException().Message
            Catch oEx As ArgumentNullException
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As DirectoryNotFoundException
                LastError = oEx.ToString()
            Catch oEx As FileNotFoundException
                LastError = oEx.ToString()
            Catch oEx As PathTooLongException
                LastError = oEx.ToString()
            Catch oEx As IOException
                LastError = oEx.ToString()
            Catch oEx As ObjectDisposedException
                LastError = oEx.ToString()
            Catch oEx As NotSupportedException
                LastError = oEx.ToString()
            Catch oEx As UnauthorizedAccessException
                LastError = oEx.ToString()
            Catch oEx As System.Security.SecurityException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Open block reader.
    ''' </summary>
    ''' <param name="sFileName">The filename for open.</param>
    ''' <param name="nBlockSize">The blocksize for read.</param>
    ''' <returns>True if open successfully, else false and LastError is set.</returns>
    Public Function OpenBlockReader(ByVal sFileName As String, ByVal nBlockSize As Integer) As Boolean
        ' Returns False without a message when the file is missing.
        If Files.ExistFile(sFileName) = True Then
            Try
                ' Unlike the count-based reads, this always restarts: the previous reader and
                ' stream are released and the file is opened again at offset 0.
                If Not oReader Is Nothing Then oReader.Close()
                If Not oFile Is Nothing Then oFile.Dispose()
                oFile = File.Open(sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)

                If Not oFile Is Nothing Then
                    oReader = New BinaryReader(oFile)
                    If Not oReader Is Nothing Then
                        ' The block size is stored only after the open succeeded, so a failed open
                        ' leaves the previous size in place.
                        nInternBlockSize = nBlockSize
                        Return True
                    End If
                    LastError = New NullReferenceException().Message
                Else
                    LastError = New NullReferenceException().Message
                End If
            Catch oEx As ArgumentNullException
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As DirectoryNotFoundException
                LastError = oEx.ToString()
            Catch oEx As FileNotFoundException
                LastError = oEx.ToString()
            Catch oEx As PathTooLongException
                LastError = oEx.ToString()
            Catch oEx As IOException
                LastError = oEx.ToString()
            Catch oEx As ObjectDisposedException
                LastError = oEx.ToString()
            Catch oEx As NotSupportedException
                LastError = oEx.ToString()
            Catch oEx As UnauthorizedAccessException
                LastError = oEx.ToString()
            Catch oEx As System.Security.SecurityException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        ' Reached for a missing file or after a caught exception.
        Return False
    End Function

    ''' <summary>
    ''' Open block reader.
    ''' </summary>
    ''' <param name="nBlockSize">The blocksize for read.</param>
    ''' <returns>True if open successfully, else false and LastError is set.</returns>
    Public Function OpenBlockReader(ByVal nBlockSize As Integer) As Boolean
        ' Opens the stored path. The stored path is also the one whose existence ReadByteBlock
        ' checks before each read.
        Return OpenBlockReader(sFilenameStored, nBlockSize)
    End Function

    ''' <summary>
    ''' Reads blocks of bytes from a stored file. The block size is set first.
    ''' </summary>
    ''' <returns>Bytes of the length of the block. If end of file or error, it is null.</returns>
    Public Function ReadByteBlock() As Byte()
        ' The stored path is checked even when OpenBlockReader opened a different file. If the
        ' stored path is missing, Nothing is returned; otherwise blocks come from whatever reader
        ' is open.
        If Files.ExistFile(sFilenameStored) = True Then
            Try
                ' Without a prior OpenBlockReader, the stored file is opened here on first use,
                ' and nInternBlockSize is whatever was last set, 0 by default.
                If (oReader Is Nothing) Then
                    If Not oFile Is Nothing Then oFile.Dispose()
                    oFile = File.Open(sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)

                    If Not oFile Is Nothing Then
                        oReader = New BinaryReader(oFile)
                    End If
                End If

                If Not oReader Is Nothing Then
                    ' Example: a 10-byte file read with block size 4 gives 4, 4 and 2 bytes, then
                    ' empty arrays. The end of the file shows up as a length of 0, not as Nothing.
                    Return oReader.ReadBytes(nInternBlockSize)
                End If
                LastError = New NullReferenceException().Message
            Catch oEx As ArgumentNullException
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As DirectoryNotFoundException
                LastError = oEx.ToString()
            Catch oEx As FileNotFoundException
                LastError = oEx.ToString()
            Catch oEx As PathTooLongException
                LastError = oEx.ToString()
            Catch oEx As IOException
                LastError = oEx.ToString()
            Catch oEx As ObjectDisposedException
                LastError = oEx.ToString()
            Catch oEx As NotSupportedException
                LastError = oEx.ToString()
            Catch oEx As UnauthorizedAccessException
                LastError = oEx.ToString()
            Catch oEx As System.Security.SecurityException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Reads blocks of bytes from a stored file.
    ''' </summary>
    ''' <param name="nBlockSize">Number of bytes to be read.</param>
    ''' <returns>Bytes of the length of the block. If end of file or error, it is null.</returns>
    Public Function ReadByteBlock(ByVal nBlockSize As Integer) As Byte()
        If Files.ExistFile(sFilenameStored) = True Then
            Try
                ' Shares its position with the parameterless overload, so the two can be mixed:
                ' sizes 4 and then 2 read bytes 0 to 3 and then 4 to 5.
                If (oReader Is Nothing) Then
                    If Not oFile Is Nothing Then oFile.Dispose()
                    oFile = File.Open(sFilenameStored, FileMode.Open, FileAccess.Read, FileShare.Read)

                    If Not oFile Is Nothing Then
                        oReader = New BinaryReader(oFile)
                    End If
                End If

                If Not oReader Is Nothing Then
                    ' nBlockSize applies to this call only and leaves nInternBlockSize unchanged.
                    Return oReader.ReadBytes(nBlockSize)
                End If
                LastError = New NullReferenceException().Message
            Catch oEx As ArgumentNullException
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As DirectoryNotFoundException
                LastError = oEx.ToString()
            Catch oEx As FileNotFoundException
                LastError = oEx.ToString()
            Catch oEx As PathTooLongException
                LastError = oEx.ToString()
            Catch oEx As IOException
                LastError = oEx.ToString()
            Catch oEx As ObjectDisposedException
                LastError = oEx.ToString()
            Catch oEx As NotSupportedException
                LastError = oEx.ToString()
            Catch oEx As UnauthorizedAccessException
                LastError = oEx.ToString()
            Catch oEx As System.Security.SecurityException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Close block reader.
    ''' </summary>
    ''' <returns>True if close successfully, else false.</returns>
    Public Function CloseBlockReader() As Boolean
        Try
            ' Resetting the size to 0 makes a later parameterless ReadByteBlock return empty
            ' arrays until OpenBlockReader sets a new size.
            nInternBlockSize = 0
            ' The stream is disposed before the reader is closed. Closing the reader then closes a
            ' stream that is already disposed, which a FileStream accepts without error.
            If (oFile IsNot Nothing) Then oFile.Dispose()
            If Not oReader Is Nothing Then oReader.Close()
            ' Clearing oReader lets the next count-based read or ReadByteBlock open the file again
            ' from the start. oFile keeps its disposed reference, which the next open disposes
            ' once more.
            oReader = Nothing
            Return True
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        End Try

        ' False only when an ObjectDisposedException was caught above.
        Return False
    End Function

    ''' <summary>
    ''' Reads a text from file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <returns>The content of the file, or empty string if error.</returns>
    Public Function ReadFileToString(ByVal sFileName As String) As String
        ' A missing file returns an empty string with LastError untouched, the same value an empty
        ' file gives.
        If Files.ExistFile(sFileName) = True Then
            Try
                ' Decodes with oCodePage, and this StreamReader overload still switches to the
                ' encoding named by a byte order mark at the start of the file. The local oFile
                ' hides the field of the same name, so the shared byte reader is not touched.
                Using oFile As StreamReader = New StreamReader(sFileName, oCodePage)
                    If Not oFile Is Nothing Then
                        ' The whole file as one string; the Using block closes it before the value
                        ' reaches the caller.
                        Return oFile.ReadToEnd()
                    End If
                    LastError = New NullReferenceException().Message
                End Using
            Catch oEx As ArgumentNullException
                LastError = oEx.ToString()
            Catch oEx As ArgumentException
                LastError = oEx.ToString()
            Catch oEx As OutOfMemoryException
                ' Very large files can fail while ReadToEnd builds the string, and that failure is
                ' caught here.
                LastError = oEx.ToString()
            Catch oEx As IO.IOException
                LastError = oEx.ToString()
            Catch oEx As NullReferenceException
                LastError = oEx.ToString()
            End Try
        End If

        ' Empty string for a missing file or any caught failure.
        Return ""
    End Function

    ''' <summary>
    ''' Reads a text from stored filename.
    ''' </summary>
    ''' <returns>The content of the file, or empty string if error.</returns>
    Public Function ReadFileToString() As String
        Try
            ' Missing stored files return an empty string through the Else branch without setting
            ' LastError.
            If Files.ExistFile(sFilenameStored) Then
                ' Same decoding as the filename overload. The Using block releases the file before
                ' the method returns, so the stored file is free again for the write methods.
                Using oFile As StreamReader = New StreamReader(sFilenameStored, oCodePage)
                    If Not oFile Is Nothing Then
                        Return oFile.ReadToEnd()
                    End If
                    LastError = New NullReferenceException().Message
                End Using
            Else
                Return ""
            End If
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As OutOfMemoryException
            LastError = oEx.ToString()
        Catch oEx As IO.IOException
            LastError = oEx.ToString()
        Catch oEx As NullReferenceException
            LastError = oEx.ToString()
        End Try

        ' Reached only after a caught exception.
        Return ""
    End Function

    ''' <summary>
    ''' Read a unicode file with automatic detection of encoding and BOM.
    ''' </summary>
    ''' <returns>The content of the file, or empty string if error.</returns>
    Public Function ReadUnicodeFileToString() As String
        Try
            If (Files.ExistFile(sFilenameStored)) Then
                ' Ignores CodePage: the reader looks for a byte order mark and otherwise reads the
                ' file as UTF-8.
                Using oFile As StreamReader = New StreamReader(sFilenameStored, True)
                    If Not oFile Is Nothing Then
                        Return oFile.ReadToEnd()
                    End If
                    LastError = New NullReferenceException().Message
                End Using
            End If
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As OutOfMemoryException
            LastError = oEx.ToString()
        Catch oEx As IO.IOException
            LastError = oEx.ToString()
        End Try

        ' Returned for a missing stored file as well as after a caught error.
        Return ""
    End Function

    ''' <summary>
    ''' Get the size of the stream for a URL.
    ''' </summary>
    ''' <param name="sURL">The URL to read.</param>
    ''' <param name="sUserAgent">Browser is used if not empty.</param>
    ''' <returns>The size of a URL stream. Zero if unknown size or online source don't exist.</returns>
    Public Function GetURLSize(ByVal sURL As String, Optional ByVal sUserAgent As String = "") As Long
        ' A blank URL returns 0 at once, without touching LastError.
        If (String.IsNullOrWhiteSpace(sURL)) Then
            Return 0
        End If
        Try
            ' sUserAgent only chooses the branch. When it is non-blank, the fixed user agent
            ' string below is sent, not the value passed in.
            If (String.IsNullOrWhiteSpace(sUserAgent) = True) Then
                Dim oHead As WebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    ' HEAD asks only for headers, so no body is downloaded to learn the size.
                    oHead.Method = "HEAD"
                    Using oResponse As WebResponse = oHead.GetResponse()
                    If Not oResponse Is Nothing Then
                        Dim oHeaders As WebHeaderCollection = oResponse.Headers
                        If Not oHeaders Is Nothing Then
                            ' Header names are compared with = and must equal 'Content-Length'
                            ' exactly. A response without that header falls through to the final
                            ' Return 0.
                            For Each sKey As String In oHeaders.Keys
                                If sKey = "Content-Length" Then
                                    Try
                                        ' The header value is text. A value that is not a number,
                                        ' or is too large for Long, yields 0 through the inner
                                        ' catches.
                                        Return Convert.ToInt64(oHeaders(sKey))
                                    Catch oEx As FormatException
                                        Return 0
                                    Catch oEx As OverflowException
                                        Return 0
                                    Catch oEx As InvalidCastException
                                        Return 0
                                    End Try
                                End If
                            Next
                        End If
                    End If
                    End Using
                End If
            Else
                ' The result of WebRequest.Create is assigned to an HttpWebRequest because
                ' UserAgent exists only on that type, so this branch expects an HTTP URL.
                Dim oHead As HttpWebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    oHead.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
                    oHead.Method = "HEAD"
                    ' The Using block disposes the response, and with it the connection, once the
                    ' headers have been scanned.
                    Using oResponse As WebResponse = oHead.GetResponse()
                    If Not oResponse Is Nothing Then
                        Dim oHeaders As WebHeaderCollection = oResponse.Headers
                        If Not oHeaders Is Nothing Then
                            For Each sKey As String In oHeaders.Keys
                                If sKey = "Content-Length" Then
                                    Try
                                        Return Convert.ToInt64(oHeaders(sKey))
                                    Catch oEx As FormatException
                                        Return 0
                                    Catch oEx As OverflowException
                                        Return 0
                                    Catch oEx As InvalidCastException
                                        Return 0
                                    End Try
                                End If
                            Next
                        End If
                    End If
                    End Using
                End If
            End If
        Catch oEx As UriFormatException
            ' Network failures, including HTTP error statuses, which GetResponse reports as
            ' WebException, store only the message here, while most other catches store the full
            ' text.
            LastError = oEx.Message
        Catch oEx As NullReferenceException
            LastError = oEx.Message
        Catch oEx As System.Net.WebException
            LastError = oEx.Message
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As Net.ProtocolViolationException
            LastError = oEx.ToString()
        Catch oEx As InvalidOperationException
            LastError = oEx.ToString()
        End Try

        ' 0 covers a blank URL, a missing header, an unreadable value and every caught failure
        ' alike.
        Return 0
    End Function

    ''' <summary>
    ''' Gets the date of the stream for a URL.
    ''' </summary>
    ''' <param name="sURL">The URL to read.</param>
    ''' <param name="sUserAgent">Browser is used if not empty.</param>
    ''' <returns>The Date object or min date(0) a URL stream. If error or online source don't exist.</returns>
    Public Function GetURLDate(ByVal sURL As String, Optional ByVal sUserAgent As String = "") As Date
        If (String.IsNullOrWhiteSpace(sURL)) Then
            ' Nothing for a Date is Date.MinValue, which is what the caller gets on every failure
            ' path of this method.
            Return Nothing
        End If
        Try
            If (String.IsNullOrWhiteSpace(sUserAgent) = True) Then
                Dim oHead As WebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    ' Only the headers are needed for the modification time, so a HEAD request
                    ' avoids the body.
                    oHead.Method = "HEAD"
                    ' Only an HttpWebResponse carries LastModified, which comes from the response
                    ' headers of the HEAD request.
                    Using oResponse As WebResponse = oHead.GetResponse()
                        ' A non-HTTP response, such as one for a file URL, fails the TryCast, and
                        ' the method falls through to Return Nothing.
                        Dim oHttpResponse As HttpWebResponse = TryCast(oResponse, HttpWebResponse)
                        If oHttpResponse IsNot Nothing Then Return oHttpResponse.LastModified
                    End Using
                End If
            Else
                Dim oHead As HttpWebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    oHead.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
                    oHead.Method = "HEAD"
                    Using oResponse As WebResponse = oHead.GetResponse()
                        ' DirectCast expects an HTTP response; the HttpWebRequest used in this
                        ' branch already limits the call to HTTP URLs.
                        Return DirectCast(oResponse, System.Net.HttpWebResponse).LastModified
                    End Using
                End If
            End If
        Catch oEx As UriFormatException
            LastError = oEx.Message
        Catch oEx As NullReferenceException
            LastError = oEx.Message
        Catch oEx As System.Net.WebException
            LastError = oEx.Message
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As Net.ProtocolViolationException
            LastError = oEx.ToString()
        Catch oEx As InvalidOperationException
            LastError = oEx.ToString()
        End Try

        ' Date.MinValue after any caught failure or when no HTTP response was received.
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads a text from URL.
    ''' </summary>
    ''' <param name="sURL">The URL to read.</param>
    ''' <param name="sUserAgent">Browser is used if not empty.</param>
    ''' <returns>The content of the URL, or empty string if error.</returns>
    Public Function ReadURLToString(ByVal sURL As String, Optional ByVal sUserAgent As String = "") As String
        ' A blank URL returns an empty string without a request and without setting LastError.
        If (String.IsNullOrWhiteSpace(sURL)) Then
            Return ""
        End If
        Try
            If (String.IsNullOrWhiteSpace(sUserAgent) = True) Then
                Dim oHead As WebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    oHead.Method = "GET"
                    ' GetResponse throws WebException for failed requests, so a server answering
                    ' with an error status ends in the catch below.
                    Dim oResponse As WebResponse = oHead.GetResponse()
                    If Not oResponse Is Nothing Then
                        ' The body is decoded with oCodePage, not with any charset the server
                        ' announces, so CodePage has to match the page. Disposing the StreamReader
                        ' also closes the response stream.
                        Using oFile As StreamReader = New StreamReader(oResponse.GetResponseStream, oCodePage)
                            If Not oFile Is Nothing Then
                                Return oFile.ReadToEnd()
                            End If
                        End Using
                    End If
                End If
            Else
                Dim oHead As HttpWebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    ' The fixed user agent string is sent whenever sUserAgent is non-blank.
                    oHead.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
                    oHead.Method = "GET"
                    Dim oResponse As WebResponse = oHead.GetResponse()
                    If Not oResponse Is Nothing Then
                        Using oFile As StreamReader = New StreamReader(oResponse.GetResponseStream, oCodePage)
                            If Not oFile Is Nothing Then
                                Return oFile.ReadToEnd()
                            End If
                        End Using
                    End If
                End If
            End If
        Catch oEx As UriFormatException
            LastError = oEx.Message
        Catch oEx As NullReferenceException
            LastError = oEx.Message
        Catch oEx As System.Net.WebException
            LastError = oEx.Message
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As Net.ProtocolViolationException
            LastError = oEx.ToString()
        Catch oEx As InvalidOperationException
            LastError = oEx.ToString()
        End Try

        ' Empty string for a blank URL, a failed request or any caught exception.
        Return ""
    End Function

    ''' <summary>
    ''' Reads a text from URL.
    ''' </summary>
    ''' <param name="sURL">The URL to read.</param>
    ''' <param name="sProxy">Defined an Proxyserver like proxy.domain.example.</param>
    ''' <param name="nPort">Defined an Port like 8080.</param>
    ''' <param name="sUserAgent">Browser is used if not empty.</param>
    ''' <returns>The content of the URL, or empty string if error.</returns>
    ''' <example>ReadURLToString("http://www.site.example/", "proxy.domain.example", 8080)</example>
    Public Function ReadURLToString(ByVal sURL As String, ByVal sProxy As String, ByVal nPort As Integer, Optional ByVal sUserAgent As String = "") As String
        ' There is no blank-URL check here. An empty URL reaches WebRequest.Create and ends in the
        ' UriFormatException catch, and Nothing ends in the ArgumentNullException catch, both with
        ' an empty result.
        Try
            If (String.IsNullOrWhiteSpace(sUserAgent) = True) Then
                Dim oHead As WebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    Dim oProxyServer As WebProxy
                    ' A blank sProxy leaves the request's default proxy in place, so the call then
                    ' behaves like the overload without a proxy.
                    If String.IsNullOrWhiteSpace(sProxy) = False Then
                        ' WebProxy(host, port) builds the proxy address from the two parts, for
                        ' example proxy.domain.example and 8080.
                        oProxyServer = New WebProxy(sProxy, nPort)
                        ' With BypassProxyOnLocal False, even local addresses are sent through the
                        ' given proxy.
                        oProxyServer.BypassProxyOnLocal = False
                        oHead.Proxy = oProxyServer
                    End If

                    oHead.Method = "GET"
                    Dim oResponse As WebResponse = oHead.GetResponse()
                    If Not oResponse Is Nothing Then
                        Using oFile As StreamReader = New StreamReader(oResponse.GetResponseStream, oCodePage)
                            If Not oFile Is Nothing Then
                                Return oFile.ReadToEnd()
                            End If
                        End Using
                    End If
                End If
            Else
                Dim oHead As HttpWebRequest = WebRequest.Create(sURL)
                If Not oHead Is Nothing Then
                    Dim oProxyServer As WebProxy
                    If String.IsNullOrWhiteSpace(sProxy) = False Then
                        oProxyServer = New WebProxy(sProxy, nPort)
                        oProxyServer.BypassProxyOnLocal = False
                        oHead.Proxy = oProxyServer
                    End If

                    ' Set after the proxy, as in the other branch. Only the user agent header
                    ' differs between the two branches.
                    oHead.UserAgent = "Mozilla/5.0 (compatible; MSIE 9.0; Windows NT 6.1; Trident/5.0)"
                    oHead.Method = "GET"
                    Dim oResponse As WebResponse = oHead.GetResponse()
                    If Not oResponse Is Nothing Then
                        Using oFile As StreamReader = New StreamReader(oResponse.GetResponseStream, oCodePage)
                            If Not oFile Is Nothing Then
                                Return oFile.ReadToEnd()
                            End If
                        End Using
                    End If
                End If
            End If
        Catch oEx As UriFormatException
            LastError = oEx.Message
        Catch oEx As NullReferenceException
            LastError = oEx.Message
        Catch oEx As System.Net.WebException
            LastError = oEx.Message
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As Net.ProtocolViolationException
            LastError = oEx.ToString()
        Catch oEx As InvalidOperationException
            LastError = oEx.ToString()
        End Try

        ' Empty string after any caught failure.
        Return ""
    End Function

    ''' <summary>
    ''' Reads a text from stored URL.
    ''' </summary>
    ''' <returns>The content of the URL, or empty string if error.</returns>
    Public Function ReadURLToString() As String
        Try
            ' sFilenameStored is used as the URL here, so the instance has to hold a URL rather
            ' than a file path for this call to succeed.
            Dim oHead As WebRequest = WebRequest.Create(sFilenameStored)
            If Not oHead Is Nothing Then
                oHead.Method = "GET"
                Dim oResponse As WebResponse = oHead.GetResponse()
                If Not oResponse Is Nothing Then
                    Using oFile As StreamReader = New StreamReader(oResponse.GetResponseStream, oCodePage)
                        If Not oFile Is Nothing Then
                            Return oFile.ReadToEnd()
                        End If
                        Return Nothing
                    End Using
                End If
            End If
        Catch oEx As UriFormatException
            LastError = oEx.Message
        Catch oEx As NullReferenceException
            LastError = oEx.Message
        Catch oEx As System.Net.WebException
            LastError = oEx.Message
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As Net.ProtocolViolationException
            LastError = oEx.ToString()
        Catch oEx As InvalidOperationException
            LastError = oEx.ToString()
        End Try

        ' Empty string after a caught failure, for example when the stored path is not a valid
        ' URI.
        Return ""
    End Function

    ''' <summary>
    ''' Read a file from URL.
    ''' </summary>
    ''' <param name="sURL">A URL with full path.</param>
    ''' <param name="nTimeout">The timeout in seconds. 0 keeps the default, a negative value is infinite.</param>
    ''' <returns>The file as bytes, or null if error.</returns>
    Public Function ReadURLToByte(ByVal sURL As String, Optional ByVal nTimeout As Integer = 0) As Byte()
        Try
            Dim asValue As Byte()
            Dim oHead As WebRequest = WebRequest.Create(sURL)
            ' nTimeout is in seconds and is converted to milliseconds, so 30 becomes 30000. 0
            ' keeps the request's default, and any negative value becomes -1, which WebRequest
            ' treats as no timeout. Values above 2147483 seconds overflow the Integer
            ' multiplication and raise OverflowException, which is not among the catches.
            If (nTimeout > 0) Then
                oHead.Timeout = nTimeout * 1000
            ElseIf (nTimeout < 0) Then
                oHead.Timeout = -1
            End If
            oHead.Method = "GET"
            ' A failed request throws here, so the code after it only runs for a successful
            ' response.
            Dim oResponse As WebResponse = oHead.GetResponse()
            If Not oResponse Is Nothing Then
                ' The Using block disposes both the response stream and the MemoryStream; the
                ' bytes are taken out with ToArray before that happens.
                Using oStream As Stream = oResponse.GetResponseStream(), oFile As MemoryStream = New MemoryStream()
                    If Not oFile Is Nothing Then
                        ' The bytes are copied from the response stream as they are, without
                        ' any decoding.
                        oStream.CopyTo(oFile)
                        asValue = oFile.ToArray()
                    Else
                        Return Nothing
                    End If
                End Using
            Else
                asValue = Nothing
            End If

            ' The whole body as bytes; an empty body gives an empty array, not Nothing.
            Return asValue
        Catch oEx As UriFormatException
            LastError = oEx.Message
        Catch oEx As NullReferenceException
            LastError = oEx.Message
        Catch oEx As System.Net.WebException
            LastError = oEx.Message
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As Net.ProtocolViolationException
            LastError = oEx.ToString()
        Catch oEx As InvalidOperationException
            LastError = oEx.ToString()
        End Try
        ' Nothing after any caught failure.
        Return Nothing
    End Function

    ''' <summary>
    ''' Read a file from URL.
    ''' </summary>
    ''' <param name="sURL">A URL with full path.</param>
    ''' <param name="sProxy">Defined an Proxyserver like proxy.domain.example.</param>
    ''' <param name="nPort">Defined an Port like 8080.</param>
    ''' <param name="nTimeout">The timeout in seconds. 0 keeps the default, a negative value is infinite.</param>
    ''' <returns>The file as bytes, or null if error.</returns>
    ''' <example>ReadURLToByte("http://www.site.example/image.jpg", "proxy.domain.example", 8080)</example>
    Public Function ReadURLToByte(ByVal sURL As String, ByVal sProxy As String, ByVal nPort As Integer, Optional ByVal nTimeout As Integer = 0) As Byte()
        Try
            Dim asValue As Byte()
            ' Unlike the URL text reads, there is no blank-URL check and no user agent is set
            ' here.
            Dim oHead As WebRequest = WebRequest.Create(sURL)
            Dim oProxyServer As WebProxy

            ' A blank sProxy keeps the default proxy; otherwise all addresses, local ones
            ' included, go through the given proxy.
            If String.IsNullOrWhiteSpace(sProxy) = False Then
                oProxyServer = New WebProxy(sProxy, nPort)
                oProxyServer.BypassProxyOnLocal = False
                oHead.Proxy = oProxyServer
            End If

            ' Same seconds-to-milliseconds rule as the overload without a proxy, with the same
            ' Integer limit on nTimeout.
            If (nTimeout > 0) Then
                oHead.Timeout = nTimeout * 1000
            ElseIf (nTimeout < 0) Then
                oHead.Timeout = -1
            End If
            oHead.Method = "GET"
            Dim oResponse As WebResponse = oHead.GetResponse()
            If Not oResponse Is Nothing Then
                Using oStream As Stream = oResponse.GetResponseStream(), oFile As MemoryStream = New MemoryStream()
                    If Not oFile Is Nothing Then
                        ' As in the overload without a proxy, the bytes are copied from the
                        ' response stream as they are.
                        oStream.CopyTo(oFile)
                        asValue = oFile.ToArray()
                    Else
                        Return Nothing
                    End If
                End Using
            Else
                asValue = Nothing
            End If

            ' The downloaded bytes, or Nothing when no response was returned.
            Return asValue
        Catch oEx As UriFormatException
            LastError = oEx.Message
        Catch oEx As NullReferenceException
            LastError = oEx.Message
        Catch oEx As System.Net.WebException
            LastError = oEx.Message
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As Net.ProtocolViolationException
            LastError = oEx.ToString()
        Catch oEx As InvalidOperationException
            LastError = oEx.ToString()
        End Try

        ' Nothing after any caught failure.
        Return Nothing
    End Function

    ''' <summary>
    ''' Write a text to file and deletes old file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <param name="sText">The text from this file.</param>
    ''' <returns>True or False.</returns>
    Public Function WriteStringToFile(ByVal sFileName As String, ByVal sText As String) As Boolean
        Try
            ' bStatus records whether the folder had to be created, and an existing file is
            ' deleted only when it did not.
            Dim bStatus As Boolean = False
            Dim sMessage As String = ""
            If (Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) = False) Then
                ' CreateFolder reports its outcome through the returned flag and sMessage;
                ' sMessage is not copied to LastError.
                bStatus = Directorys.CreateFolder(Files.GetFileDirectory(sFileName), sMessage)
            End If
            ' Trace: with the folder present and the file present, bStatus is False, so the file
            ' is deleted and the text starts a new file. With the folder missing and then created,
            ' bStatus is True and no delete is attempted.
            If (bStatus = False) Then
                If (Files.ExistFile(sFileName) = True) Then
                    bStatus = Files.DeleteFile(sFileName)
                End If
            End If
            ' The writer opens in append mode. After the delete it simply creates the file, so the
            ' file then holds only sText.
            Using oFile As StreamWriter = New StreamWriter(sFileName, True, oCodePage)
                If Not oFile Is Nothing Then
                    oFile.Write(sText)
                    oFile.Flush()
                Else
                    LastError = New NullReferenceException().Message
                    Return False
                End If
            End Using

            ' True once the text has been written and the writer disposed.
            Return True
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        End Try
        ' False only after a caught exception.
        Return False
    End Function

    ''' <summary>
    ''' Write a text to stored file and deletes old file.
    ''' </summary>
    ''' <param name="sText">THe text from this file.</param>
    ''' <returns>True or False.</returns>
    Public Function WriteStringToFile(ByVal sText As String) As Boolean
        Try
            ' No folder is created here. The filename constructor already made the stored path's
            ' folder when it was missing.
            If (Files.ExistFile(sFilenameStored) = True) Then
                Files.DeleteFile(sFilenameStored)
            End If
            ' Append mode after the delete: the file is new, so it ends up holding only sText.
            Using oFile As StreamWriter = New StreamWriter(sFilenameStored, True, oCodePage)
                If Not oFile Is Nothing Then
                    oFile.Write(sText)
                    oFile.Flush()
                Else
                    LastError = New NullReferenceException().Message
                    Return False
                End If
            End Using

            Return True
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Write a text to file and deletes old file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <param name="sText">THe text from this file.</param>
    ''' <returns>True or False.</returns>
    Public Function WriteToFile(ByVal sFileName As String, ByVal sText As String) As Boolean
        Try
            ' The folder is created directly with Directory.CreateDirectory. Deleting the old file
            ' and then opening the writer with append False means that, without an exception, the
            ' file holds only sText.
            If (Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) = False) Then
                Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
            End If
            If (Files.ExistFile(sFileName) = True) Then
                Files.DeleteFile(sFileName)
            End If
            ' StreamWriter writes the encoding's preamble, if it has one, at the start of the new
            ' file. With Encoding.UTF8 the file therefore begins with a byte order mark, while the
            ' ANSI default adds nothing.
            Using oFile As StreamWriter = New StreamWriter(sFileName, False, oCodePage)
                If Not oFile Is Nothing Then
                    oFile.Write(sText)
                    oFile.Flush()
                Else
                    LastError = New NullReferenceException().Message
                    Return False
                End If
            End Using

            Return True
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Write a text to stored file and deletes old file.
    ''' </summary>
    ''' <param name="sText">THe text from this file.</param>
    ''' <returns>True or False.</returns>
    Public Function WriteToFile(ByVal sText As String) As Boolean
        Try
            ' Deletes the stored file first. Together with append False below, the file is
            ' replaced by sText.
            If (Files.ExistFile(sFilenameStored) = True) Then
                Files.DeleteFile(sFilenameStored)
            End If
            ' Writes with oCodePage, the same encoding ReadFileToString uses for reading, so text
            ' round-trips when CodePage is not changed in between.
            Using oFile As StreamWriter = New StreamWriter(sFilenameStored, False, oCodePage)
                If Not oFile Is Nothing Then
                    oFile.Write(sText)
                    oFile.Flush()
                Else
                    LastError = New NullReferenceException().Message
                    Return False
                End If
            End Using

            Return True
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Write bytes to file and deletes old file.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <param name="asBytes">The bytes for file.</param>
    ''' <returns>True or False.</returns>
    Public Function WriteBytesToFile(ByVal sFileName As String, ByVal asBytes As Byte()) As Boolean
        Dim oStream As FileStream = Nothing
        ' A Nothing array returns False before any file is touched, and no LastError message is
        ' set.
        If asBytes Is Nothing Then Return False

        Try
            If Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) = False Then Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
            If (Files.ExistFile(sFileName) = True) Then Files.DeleteFile(sFileName)
            ' FileMode.Create creates the file, or truncates it if it still exists after the
            ' delete above.
            oStream = File.Open(sFileName, FileMode.Create)
            ' Disposing the BinaryWriter also closes oStream; the Finally block disposes it a
            ' second time, which a FileStream accepts.
            Using oFile As BinaryWriter = New BinaryWriter(oStream)
                If Not oStream Is Nothing Then
                    ' Writes the array's bytes as they are, with no length prefix and no encoding.
                    oFile.Write(asBytes)
                    oFile.Flush()
                Else
                    LastError = New NullReferenceException().Message
                    Return False
                End If
            End Using
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
            Return False
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
            Return False
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
            Return False
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
            Return False
        Catch oEx As IOException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
            Return False
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
            Return False
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
            Return False
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
            Return False
        Catch oEx As NullReferenceException
            ' This catch returns False without recording a message.
            Return False
        Finally
            ' Runs on every path, including the early returns in the catches, so the file handle
            ' is released even when writing failed.
            If (oStream IsNot Nothing) Then oStream.Dispose()
        End Try

        ' Reached only when the Try block completed without a caught exception.
        Return True
    End Function

    ''' <summary>
    ''' Write bytes to stored file and deletes old file.
    ''' </summary>
    ''' <param name="asBytes">The bytes for file.</param>
    ''' <returns>True or False.</returns>
    Public Function WriteBytesToFile(ByRef asBytes As Byte()) As Boolean
        Dim oStream As FileStream = Nothing
        Try
            If (Files.ExistFile(sFilenameStored) = True) Then
                Files.DeleteFile(sFilenameStored)
            End If
            ' The stored file is deleted and then created empty before asBytes is written. A
            ' Nothing array then fails in BinaryWriter.Write with ArgumentNullException, which
            ' leaves an empty file and returns False.
            oStream = File.Open(sFilenameStored, FileMode.Create)
            If Not oStream Is Nothing Then
                ' The Using block closes the writer and oStream; the Finally block below disposes
                ' oStream again.
                Using oFile As BinaryWriter = New BinaryWriter(oStream)
                    oFile.Write(asBytes)
                    oFile.Flush()
                End Using
            Else
                Return False
            End If
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
            Return False
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
            Return False
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
            Return False
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
            Return False
        Catch oEx As IOException
            LastError = oEx.ToString()
            Return False
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
            Return False
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
            Return False
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
            Return False
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
            Return False
        Catch oEx As NullReferenceException
            LastError = oEx.ToString()
            Return False
        Finally
            ' Releases the handle on every path, successful or not.
            If (oStream IsNot Nothing) Then oStream.Dispose()
        End Try

        ' True when the bytes were written without a caught exception.
        Return True
    End Function

    ''' <summary>
    ''' Write a text to file and add to file, if exist.
    ''' </summary>
    ''' <param name="sFileName">A filename with full path.</param>
    ''' <param name="sText">THe text from this file.</param>
    ''' <returns>True or False.</returns>
    Public Function AppendStringToFile(ByVal sFileName As String, ByVal sText As String) As Boolean
        Try
            ' A line break goes in front of sText only when the file already exists. Appending 'a'
            ' and then 'b' to a new file gives 'a', a line break and 'b', with no trailing break.
            If Files.ExistFile(sFileName) Then sText = Environment.NewLine & sText
            ' Append mode creates the file when it is missing. The folder is not created here, so
            ' a missing folder ends in the DirectoryNotFoundException catch.
            Using oFile As StreamWriter = New StreamWriter(sFileName, True, oCodePage)
                oFile.Write(sText)
                oFile.Flush()
            End Using

            Return True
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As NullReferenceException
            LastError = oEx.ToString()
        End Try

        ' False after any caught failure.
        Return False
    End Function

    ''' <summary>
    ''' Write a text to stored file and add to file, if exist.
    ''' </summary>
    ''' <param name="sText">THe text from this file.</param>
    ''' <returns>True or False.</returns>
    Public Function AppendStringToFile(ByVal sText As String) As Boolean
        Try
            ' Same rule as the filename overload: a leading line break only when the stored file
            ' already exists.
            If Files.ExistFile(sFilenameStored) Then sText = Environment.NewLine & sText
            ' Appends with oCodePage. When the stored file was written with a different encoding
            ' earlier, the file ends up with mixed encodings.
            Using oFile As StreamWriter = New StreamWriter(sFilenameStored, True, oCodePage)
                oFile.Write(sText)
                oFile.Flush()
            End Using

            Return True
        Catch oEx As System.Text.EncoderFallbackException
            LastError = oEx.ToString()
        Catch oEx As ArgumentNullException
            LastError = oEx.ToString()
        Catch oEx As ArgumentOutOfRangeException
            LastError = oEx.ToString()
        Catch oEx As ArgumentException
            LastError = oEx.ToString()
        Catch oEx As DirectoryNotFoundException
            LastError = oEx.ToString()
        Catch oEx As FileNotFoundException
            LastError = oEx.ToString()
        Catch oEx As PathTooLongException
            LastError = oEx.ToString()
        Catch oEx As IOException
            LastError = oEx.ToString()
        Catch oEx As ObjectDisposedException
            LastError = oEx.ToString()
        Catch oEx As NotSupportedException
            LastError = oEx.ToString()
        Catch oEx As UnauthorizedAccessException
            LastError = oEx.ToString()
        Catch oEx As System.Security.SecurityException
            LastError = oEx.ToString()
        Catch oEx As NullReferenceException
            LastError = oEx.ToString()
        End Try

        ' False after any caught failure.
        Return False
    End Function

#End Region

#Region "IDisposable Support"

    ''' <summary>
    ''' The dispose function.
    ''' </summary>
    ''' <param name="bDisposing">Is the function disposing.</param>
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        ' The flag makes repeated Dispose calls do nothing after the first one.
        If Not Me.bDisposed Then
            ' Only the explicit Dispose path releases the stream and reader; with bDisposing False
            ' nothing is released.
            If bDisposing Then
                ' The stream is disposed before the reader is closed, in the same order as
                ' CloseBlockReader. Neither field is set to Nothing.
                If Not oFile Is Nothing Then oFile.Dispose()
                If Not oReader Is Nothing Then oReader.Close()
            End If
        End If
        ' Set even when bDisposing is False, so a later explicit Dispose call no longer releases
        ' the stream or reader.
        Me.bDisposed = True
    End Sub

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Releases the shared stream and reader through the Boolean overload.
        Dispose(True)
        ' Tells the runtime not to run a finalizer for this object, because Dispose(True) has
        ' already done the cleanup.
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
