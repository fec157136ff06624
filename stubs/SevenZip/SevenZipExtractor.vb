' Stand-in for SevenZipSharp's SevenZipExtractor and ArchiveFileInfo (not served): lists and
' extracts 7z/zip archives (from a file or a stream) through Debian's 7z program.

''' <summary>
''' One entry of an archive.
''' </summary>
Public Structure ArchiveFileInfo
    Public Property FileName As String
    Public Property IsDirectory As Boolean
    Public Property Encrypted As Boolean
    Public Property Size As ULong
End Structure

Public NotInheritable Class SevenZipExtractor
    Implements IDisposable

    Private ReadOnly sArchive As String
    Private ReadOnly sPassword As String
    Private ReadOnly bTempFile As Boolean
    Private lstFileData As List(Of ArchiveFileInfo)

    Public Sub New(ByVal sArchiveFileName As String)
        Me.New(sArchiveFileName, "")
    End Sub

    Public Sub New(ByVal sArchiveFileName As String, ByVal sPassword As String)
        If Not File.Exists(sArchiveFileName) Then Throw New FileNotFoundException(sArchiveFileName)
        sArchive = sArchiveFileName
        Me.sPassword = sPassword
    End Sub

    Public Sub New(ByVal oArchiveStream As Stream)
        Me.New(oArchiveStream, "")
    End Sub

    ''' <summary>
    ''' The stream is copied into a temporary file that 7z reads; it is deleted on Dispose.
    ''' </summary>
    Public Sub New(ByVal oArchiveStream As Stream, ByVal sPassword As String)
        sArchive = Path.GetTempFileName()
        bTempFile = True
        Using oFile As FileStream = File.Create(sArchive)
            oArchiveStream.CopyTo(oFile)
        End Using
        Me.sPassword = sPassword
    End Sub

    Public ReadOnly Property ArchiveFileData As IList(Of ArchiveFileInfo)
        Get
            If lstFileData Is Nothing Then lstFileData = ReadFileData()
            Return lstFileData.AsReadOnly
        End Get
    End Property

    Public ReadOnly Property ArchiveFileNames As IList(Of String)
        Get
            Return ArchiveFileData.Select(Function(t) t.FileName).ToList.AsReadOnly
        End Get
    End Property

    ''' <summary>
    ''' Reads the technical listing (7z l -slt): the entries follow the line "----------", one
    ''' block of "Key = Value" lines each, separated by empty lines.
    ''' </summary>
    Private Function ReadFileData() As List(Of ArchiveFileInfo)
        Dim lstEntries As New List(Of ArchiveFileInfo)
        Dim sListing As String = SevenZipProgram.Run({"l", "-slt", sArchive}, sPassword)
        Dim asLines As String() = sListing.Replace(vbCr, "").Split(CChar(vbLf))
        Dim nLine As Integer = Array.IndexOf(asLines, "----------")
        If nLine < 0 Then Return lstEntries
        Dim tEntry As ArchiveFileInfo = Nothing
        Dim bEntry As Boolean = False
        For n As Integer = nLine + 1 To asLines.Length - 1
            Dim sLine As String = asLines(n)
            Dim nPos As Integer = sLine.IndexOf(" = ", StringComparison.Ordinal)
            If sLine.Length = 0 Then
                If bEntry Then lstEntries.Add(tEntry)
                tEntry = Nothing
                bEntry = False
            ElseIf nPos > 0 Then
                Dim sKey As String = sLine.Substring(0, nPos)
                Dim sValue As String = sLine.Substring(nPos + 3)
                Select Case sKey
                    Case "Path"
                        tEntry.FileName = sValue
                        bEntry = True
                    Case "Folder"
                        If sValue = "+" Then tEntry.IsDirectory = True
                    Case "Attributes"
                        If sValue.StartsWith("D", StringComparison.Ordinal) Then tEntry.IsDirectory = True
                    Case "Encrypted"
                        tEntry.Encrypted = (sValue = "+")
                    Case "Size"
                        Dim nSize As ULong
                        If ULong.TryParse(sValue, nSize) Then tEntry.Size = nSize
                End Select
            End If
        Next
        If bEntry Then lstEntries.Add(tEntry)
        Return lstEntries
    End Function

    ''' <summary>
    ''' Writes one entry into the stream.
    ''' </summary>
    Public Sub ExtractFile(ByVal sFileName As String, ByVal oStream As Stream)
        SevenZipProgram.Run({"e", "-so", sArchive, sFileName}, sPassword, oStream)
    End Sub

    ''' <summary>
    ''' Extracts all entries with their folders into the directory (existing files are overwritten).
    ''' </summary>
    Public Sub ExtractArchive(ByVal sDirectory As String)
        SevenZipProgram.Run({"x", "-y", "-o" & sDirectory, sArchive}, sPassword)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If bTempFile Then
            Try
                File.Delete(sArchive)
            Catch
            End Try
        End If
    End Sub

End Class
