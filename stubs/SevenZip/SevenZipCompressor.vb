' Stand-in for SevenZipSharp's SevenZipCompressor and its option enums (not served): writes 7z
' or zip archives through Debian's 7z program.

Public Enum OutArchiveFormat
    SevenZip
    Zip
    GZip
    BZip2
    Tar
    XZ
End Enum

Public Enum CompressionMode
    Create
    Append
End Enum

Public Enum CompressionLevel
    None = 0
    Fast = 1
    Low = 3
    Normal = 5
    High = 7
    Ultra = 9
End Enum

Public Enum CompressionMethod
    [Default]
    Copy
    Deflate
    Deflate64
    BZip2
    Lzma
    Lzma2
    Ppmd
End Enum

Public NotInheritable Class SevenZipCompressor

    Public Property ArchiveFormat As OutArchiveFormat = OutArchiveFormat.SevenZip
    Public Property CompressionMode As CompressionMode = CompressionMode.Create
    Public Property CompressionLevel As CompressionLevel = CompressionLevel.Normal
    Public Property CompressionMethod As CompressionMethod = CompressionMethod.Default
    Public Property IncludeEmptyDirectories As Boolean = False
    Public Property PreserveDirectoryRoot As Boolean = False

    ''' <summary>
    ''' The "a" command with type, method and level; in Create mode an existing archive is
    ''' replaced, in Append mode the files already in it are left out.
    ''' </summary>
    Private Function Arguments(ByVal sArchiveName As String) As List(Of String)
        Dim lstArguments As New List(Of String) From {"a", "-y", "-t" & ArchiveFormat.ToString.ToLowerInvariant.Replace("sevenzip", "7z")}
        If CompressionMethod <> CompressionMethod.Default Then
            lstArguments.Add("-mm=" & CompressionMethod.ToString)
        End If
        lstArguments.Add("-mx=" & If(CompressionMethod = CompressionMethod.Copy, 0, CInt(CompressionLevel)).ToString)
        If CompressionMode = CompressionMode.Create AndAlso File.Exists(sArchiveName) Then File.Delete(sArchiveName)
        If CompressionMode = CompressionMode.Append AndAlso File.Exists(sArchiveName) Then
            ' Entries already in the archive stay as they are (and where they are).
            Using oExtractor As New SevenZipExtractor(sArchiveName)
                For Each tEntry As ArchiveFileInfo In oExtractor.ArchiveFileData
                    If Not tEntry.IsDirectory Then lstArguments.Add("-x!" & tEntry.FileName)
                Next
            End Using
        End If
        lstArguments.Add(Path.GetFullPath(sArchiveName))
        Return lstArguments
    End Function

    Public Sub CompressFiles(ByVal sArchiveName As String, ParamArray asFileFullNames As String())
        CompressFilesEncrypted(sArchiveName, "", asFileFullNames)
    End Sub

    ''' <summary>
    ''' The files are stored under their names without folder.
    ''' </summary>
    Public Sub CompressFilesEncrypted(ByVal sArchiveName As String, ByVal sPassword As String, ParamArray asFileFullNames As String())
        Dim lstArguments As List(Of String) = Arguments(sArchiveName)
        lstArguments.AddRange(asFileFullNames.Select(Function(s) Path.GetFullPath(s)))
        SevenZipProgram.Run(lstArguments, If(String.IsNullOrEmpty(sPassword), Nothing, sPassword))
    End Sub

    Public Sub CompressDirectory(ByVal sDirectory As String, ByVal sArchiveName As String)
        CompressDirectory(sDirectory, sArchiveName, "", "*", True)
    End Sub

    Public Sub CompressDirectory(ByVal sDirectory As String, ByVal sArchiveName As String, ByVal sPassword As String)
        CompressDirectory(sDirectory, sArchiveName, sPassword, "*", True)
    End Sub

    ''' <summary>
    ''' Stores the folder's contents relative to the folder (PreserveDirectoryRoot: under the
    ''' folder's name); without bRecursion only the files directly in the folder.
    ''' </summary>
    Public Sub CompressDirectory(ByVal sDirectory As String, ByVal sArchiveName As String, ByVal sPassword As String, ByVal sSearchPattern As String, ByVal bRecursion As Boolean)
        Dim sFullDirectory As String = Path.GetFullPath(sDirectory).TrimEnd(Path.DirectorySeparatorChar)
        Dim lstArguments As List(Of String) = Arguments(sArchiveName)
        Dim sWorkingDirectory As String = sFullDirectory
        Dim sPattern As String = If(String.IsNullOrEmpty(sSearchPattern), "*", sSearchPattern)
        If PreserveDirectoryRoot Then
            sWorkingDirectory = Path.GetDirectoryName(sFullDirectory)
            sPattern = Path.Combine(Path.GetFileName(sFullDirectory), sPattern)
        End If
        If bRecursion Then
            lstArguments.Add("-r")
        Else
            lstArguments.Add("-r-")
            lstArguments.Add("-x!*" & Path.DirectorySeparatorChar & "*")
        End If
        lstArguments.Add(sPattern)
        SevenZipProgram.Run(lstArguments, If(String.IsNullOrEmpty(sPassword), Nothing, sPassword), Nothing, sWorkingDirectory)
    End Sub

End Class
