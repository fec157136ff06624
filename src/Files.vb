''' <summary>
''' Wraps System.IO file operations as shared helpers that report failure through a Boolean, -1, a
''' blank string or a default FileData instead of throwing. Most operations come in two overloads,
''' and the one with a ByRef sError also returns the default message of the caught exception type.
''' ExistFile is the common guard that the other checks, copies, moves, reads and deletes call
''' first, and DeleteFile and GetFileData are reused inside MoveFile and IsFile. IsFileReadOnly can
''' go beyond the ReadOnly attribute and check the current Windows user's write rights through
''' UserHasWritePermission. GetFileVersion first tries the version resource and, when that gives
''' nothing, scans the raw file bytes.
''' </summary>
Friend NotInheritable Class Files
    Public Shared Function ExistFile(ByVal sFileName As String) As Boolean
        ' Null, empty and whitespace names are rejected before File.Exists is called, and
        ' File.Exists is false for directories, so only existing files pass.
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Return System.IO.File.Exists(sFileName)
        End If
        Return False
    End Function

    Public Shared Function IsFile(ByVal sFileName As String) As Boolean
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Try
                ' The file must exist and must not carry the Directory attribute. When GetFileData
                ' fails, it returns a default FileData whose attribute bits are all zero, so this
                ' test then sees no Directory flag.
                If Not ExistFile(sFileName) OrElse (GetFileData(sFileName).tAttributes And IO.FileAttributes.Directory) = IO.FileAttributes.Directory Then
                    Return False
                Else
                    Return True
                End If
            Catch ex As NullReferenceException
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    Public Shared Function ReadWriteTest(ByVal sFilePath As String) As Boolean
        Dim sTestfile As String
        ' A new GUID gives the probe file a name that cannot collide with an existing file in the
        ' folder under test.
        sTestfile = IO.Path.Combine(sFilePath, System.Guid.NewGuid.ToString & ".tmp")
        ' There is no Try in this method, so any exception thrown while writing, reading or
        ' deleting the probe file reaches the caller.
        If Directorys.ExistFolder(sFilePath) = False Then
            Return False
        Else
            ' The writer is disposed before the reader opens the same path, so the two never hold
            ' the file at once.
            Using rwwrite As New cynedex.ReadWrite(sTestfile)
                rwwrite.WriteStringToFile("RW-Test")
            End Using
            Using rwread As New cynedex.ReadWrite(sTestfile)
                ' The test passes only if the exact text written comes back. The probe is deleted
                ' on both the success path and the mismatch path below.
                If rwread.ReadFileToString = "RW-Test" Then
                    Files.DeleteFile(sTestfile)
                    Return True
                End If
            End Using
            Files.DeleteFile(sTestfile)
            Return False
        End If
    End Function

    Public Shared Function CreateFile(ByVal sFileName As String) As Boolean
        Try
            ' File.Create truncates an existing file to zero length. The empty Using block closes
            ' the handle at once, so the new file is not left open.
            Using FCStream As IO.FileStream = IO.File.Create(sFileName)
            End Using
            ' Each exception listed below is swallowed and the method falls through to return
            ' False. ArgumentNullException comes before ArgumentException, and the specific IO
            ' exceptions come before IOException, because a base-type Catch placed earlier would
            ' catch the derived types first.
            Return True
        Catch errUnauthorizedAccess As UnauthorizedAccessException
        Catch errArgumentNull As ArgumentNullException
        Catch errArgument As ArgumentException
        Catch errPathTooLong As IO.PathTooLongException
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
        Catch errNotSupported As NotSupportedException
        Catch errIO As IO.IOException
        End Try
        Return False
    End Function

    Public Shared Function CreateFile(ByVal sFileName As String, ByRef sError As String) As Boolean
        ' sError is reset first, so a message left from an earlier call cannot survive a
        ' successful one.
        sError = ""
        Try
            Using FCStream As IO.FileStream = IO.File.Create(sFileName)
            End Using
            Return True
        Catch errUnauthorizedAccess As UnauthorizedAccessException
            ' The message comes from a newly built exception of the same type, so it is that
            ' type's generic default text and not the caught exception's own details such as the
            ' path.
            sError = New UnauthorizedAccessException().Message
        Catch errArgumentNull As ArgumentNullException
            sError = New ArgumentNullException().Message
        Catch errArgument As ArgumentException
            sError = New ArgumentException().Message
        Catch errPathTooLong As IO.PathTooLongException
            sError = New IO.PathTooLongException().Message
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
            sError = New IO.DirectoryNotFoundException().Message
        Catch errNotSupported As NotSupportedException
            sError = New NotSupportedException().Message
        Catch errIO As IO.IOException
            sError = New IO.IOException().Message
        End Try
        Return False
    End Function

    ''' <summary>
    ''' A file counts as in use when it cannot be opened exclusively for read and write. A path that
    ''' does not exist counts as not in use.
    ''' </summary>
    Public Shared Function IsFileInUse(ByVal sFile As String) As Boolean
        If ExistFile(sFile) Then
            Try
                ' FileShare.None makes the open fail whenever any other handle is open on the
                ' file, even a read-only one.
                Using FCStream As IO.FileStream = IO.File.Open(sFile, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    FCStream.Close()
                End Using
            Catch errArgumentNull As ArgumentNullException
                Return True
            Catch errArgument As ArgumentException
                Return True
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
                Return True
            Catch errPathTooLong As IO.PathTooLongException
                Return True
            Catch errFileNotFound As IO.FileNotFoundException
                ' Every failure of the exclusive open is reported as in use. If the file is
                ' deleted between ExistFile and Open, the FileNotFoundException lands here and
                ' also gives True.
                Return True
            Catch errIO As IO.IOException
                Return True
            Catch errNotSupported As NotSupportedException
                Return True
            Catch errAuthorisation As UnauthorizedAccessException
                Return True
            Catch errSecurity As Security.SecurityException
                Return True
            End Try
        Else
            Return False
        End If
        Return False
    End Function

    ''' <summary>
    ''' bHasSubFolder is filled before the scan, so the caller receives it even when the scan stops
    ''' at the first busy file.
    ''' </summary>
    Public Shared Function IsFileGroupInUse(ByVal sFolder As String, ByRef bHasSubFolder As Boolean) As Boolean
        bHasSubFolder = Directorys.DirectoryHasSubs(sFolder, True)
        ' Only the files returned for sFolder itself are checked, with a blank filter and no
        ' sorting. The loop stops at the first file found in use.
        For Each sFile As String In Directorys.GetFilesInDirectory(sFolder, False, False, "", Directorys.eFileSort.None)
            If IsFileInUse(sFile) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Any exception from API.CompressFile is discarded and reported as False.
    ''' </summary>
    Public Shared Function CompressFile(ByVal sFileName As String, ByVal bCompress As Boolean) As Boolean
        Try
            Return API.CompressFile(sFileName, bCompress)
        Catch
        End Try
        Return False
    End Function

    Public Shared Function CopyFile(ByVal sSource As String, ByVal sDestination As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        ' A missing source returns False without calling Copy.
        If ExistFile(sSource) Then
            Try
                System.IO.File.Copy(sSource, sDestination, bOverwrite)
                ' Success is confirmed by the destination existing after the copy. With bOverwrite
                ' False, an existing destination makes File.Copy throw an IOException, which gives
                ' False.
                Return ExistFile(sDestination)
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errFileNotFound As IO.FileNotFoundException
            Catch errIO As IO.IOException
            Catch errNotSupported As NotSupportedException
            Catch errAuthorisation As UnauthorizedAccessException
            End Try
        End If
        Return False
    End Function

    Public Shared Function CopyFile(ByVal sSource As String, ByVal sDestination As String, ByRef sError As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        sError = ""
        If ExistFile(sSource) Then
            Try
                System.IO.File.Copy(sSource, sDestination, bOverwrite)
                Return ExistFile(sDestination)
            Catch errArgumentNull As ArgumentNullException
                sError = New ArgumentNullException().Message
            Catch errArgument As ArgumentException
                sError = New ArgumentException().Message
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
                sError = New IO.DirectoryNotFoundException().Message
            Catch errPathTooLong As IO.PathTooLongException
                sError = New IO.PathTooLongException().Message
            Catch errFileNotFound As IO.FileNotFoundException
                sError = New IO.FileNotFoundException().Message
            Catch errIO As IO.IOException
                sError = New IO.IOException().Message
            Catch errNotSupported As NotSupportedException
                sError = New NotSupportedException().Message
            Catch errAuthorisation As UnauthorizedAccessException
                sError = New UnauthorizedAccessException().Message
            End Try
        End If
        Return False
    End Function

    Public Shared Function MoveFile(ByVal sSource As String, ByVal sDestination As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        If ExistFile(sSource) Then
            Try
                ' File.Move here takes no overwrite flag, so when overwriting is asked for and the
                ' destination exists, the destination is deleted first with DeleteFile. If that
                ' delete fails, the move is not attempted.
                If bOverwrite = True Then
                    If ExistFile(sDestination) Then
                        If Files.DeleteFile(sDestination) = True Then
                            System.IO.File.Move(sSource, sDestination)
                        Else
                            Return False
                        End If
                    Else
                        System.IO.File.Move(sSource, sDestination)
                    End If
                Else
                    System.IO.File.Move(sSource, sDestination)
                End If
                ' As in CopyFile, the return value is whether the destination exists after the
                ' move.
                Return ExistFile(sDestination)
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
                Return False
            Catch errPathTooLong As IO.PathTooLongException
            Catch errFileNotFound As IO.FileNotFoundException
            Catch errIO As IO.IOException
            Catch errNotSupported As NotSupportedException
            Catch errAuthorisation As UnauthorizedAccessException
            End Try
        End If
        Return False
    End Function

    Public Shared Function MoveFile(ByVal sSource As String, ByVal sDestination As String, ByRef sError As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        sError = ""
        If ExistFile(sSource) Then
            Try
                If bOverwrite = True Then
                    If ExistFile(sDestination) Then
                        If Files.DeleteFile(sDestination) = True Then
                            System.IO.File.Move(sSource, sDestination)
                        Else
                            ' A failed delete throws nothing, so a generic IOException message is
                            ' used to report it.
                            sError = New IO.IOException().Message
                            Return False
                        End If
                    Else
                        System.IO.File.Move(sSource, sDestination)
                    End If
                Else
                    System.IO.File.Move(sSource, sDestination)
                End If
                Return ExistFile(sDestination)
            Catch errArgumentNull As ArgumentNullException
                sError = New ArgumentNullException().Message
            Catch errArgument As ArgumentException
                sError = New ArgumentException().Message
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
                sError = New IO.DirectoryNotFoundException().Message
            Catch errPathTooLong As IO.PathTooLongException
                sError = New IO.PathTooLongException().Message
            Catch errFileNotFound As IO.FileNotFoundException
                sError = New IO.FileNotFoundException().Message
            Catch errIO As IO.IOException
                sError = New IO.IOException().Message
            Catch errNotSupported As NotSupportedException
                sError = New NotSupportedException().Message
            Catch errAuthorisation As UnauthorizedAccessException
                sError = New UnauthorizedAccessException().Message
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Renames the file inside its own folder. For example, sFile "C:\data\a.txt" with sNewName
    ''' "b.txt" moves it to "C:\data\b.txt".
    ''' </summary>
    Public Shared Function RenameFile(ByVal sFile As String, ByVal sNewName As String) As Boolean
        Try
            If ExistFile(sFile) Then
                Dim fiFile As New System.IO.FileInfo(sFile)
                ' Path.Combine returns sNewName unchanged when it is a rooted path, so a full path
                ' in sNewName moves the file out of its folder.
                fiFile.MoveTo(System.IO.Path.Combine(fiFile.DirectoryName, sNewName))
                ' A missing source file skips the Try body and returns False, with no error text
                ' set.
                Return True
            End If
        Catch errArgumentNull As ArgumentNullException
        Catch errArgument As ArgumentException
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
        Catch errPathTooLong As IO.PathTooLongException
        Catch errIO As IO.IOException
        Catch errNotSupported As NotSupportedException
        Catch errAuthorisation As UnauthorizedAccessException
        Catch errSecurity As Security.SecurityException
        End Try
        Return False
    End Function

    Public Shared Function RenameFile(ByVal sFile As String, ByVal sNewName As String, ByRef sError As String) As Boolean
        sError = ""
        Try
            If ExistFile(sFile) Then
                Dim fiFile As New System.IO.FileInfo(sFile)
                fiFile.MoveTo(System.IO.Path.Combine(fiFile.DirectoryName, sNewName))
                Return True
            End If
        Catch errArgumentNull As ArgumentNullException
            sError = New ArgumentNullException().Message
        Catch errArgument As ArgumentException
            sError = New ArgumentException().Message
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
            sError = New IO.DirectoryNotFoundException().Message
        Catch errPathTooLong As IO.PathTooLongException
            sError = New IO.PathTooLongException().Message
        Catch errIO As IO.IOException
            sError = New IO.IOException().Message
        Catch errNotSupported As NotSupportedException
            sError = New NotSupportedException().Message
        Catch errAuthorisation As UnauthorizedAccessException
            sError = New UnauthorizedAccessException().Message
        Catch errSecurity As Security.SecurityException
            sError = New Security.SecurityException().Message
        End Try
        Return False
    End Function

    ''' <summary>
    ''' File.Delete does not throw when the file is already missing, so deleting a missing file
    ''' returns True.
    ''' </summary>
    Public Shared Function DeleteFile(ByVal sFileName As String) As Boolean
        Try
            System.IO.File.Delete(sFileName)
            ' The ExistFile check after the delete guards against a file that is still present.
            If ExistFile(sFileName) Then
                Return False
            End If
            Return True
        Catch errArgumentNull As ArgumentNullException
        Catch errArgument As ArgumentException
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
        Catch errPathTooLong As IO.PathTooLongException
        Catch errIO As IO.IOException
        Catch errNotSupported As NotSupportedException
        Catch errAuthorisation As UnauthorizedAccessException
        End Try
        Return False
    End Function

    ''' <summary>
    ''' sError stays blank when Delete succeeds but the file still exists, so False alone signals
    ''' that case.
    ''' </summary>
    Public Shared Function DeleteFile(ByVal sFileName As String, ByRef sError As String) As Boolean
        sError = ""
        Try
            System.IO.File.Delete(sFileName)
            If ExistFile(sFileName) Then
                Return False
            End If
            Return True
        Catch errArgumentNull As ArgumentNullException
            sError = New ArgumentNullException().Message
        Catch errArgument As ArgumentException
            sError = New ArgumentException().Message
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
            sError = New IO.DirectoryNotFoundException().Message
        Catch errPathTooLong As IO.PathTooLongException
            sError = New IO.PathTooLongException().Message
        Catch errIO As IO.IOException
            sError = New IO.IOException().Message
        Catch errNotSupported As NotSupportedException
            sError = New NotSupportedException().Message
        Catch errAuthorisation As UnauthorizedAccessException
            sError = New UnauthorizedAccessException().Message
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Holds the attribute flags and the three local timestamps read by GetFileData. A default
    ''' instance has zero attributes and Date.MinValue in each date.
    ''' </summary>
    Public Structure FileData
        Dim tAttributes As IO.FileAttributes
        Dim dtCreationTime As Date
        Dim dtLastWriteTime As Date
        Dim dtLastAccessTime As Date
    End Structure

    ''' <summary>
    ''' The four values come from separate calls, so a file changed between them can give a mixed
    ''' snapshot.
    ''' </summary>
    Public Shared Function GetFileData(ByVal sFileName As String) As FileData
        If ExistFile(sFileName) Then
            Dim tFileData As New FileData
            Try
                tFileData.tAttributes = IO.File.GetAttributes(sFileName)
                tFileData.dtCreationTime = IO.File.GetCreationTime(sFileName)
                tFileData.dtLastWriteTime = IO.File.GetLastWriteTime(sFileName)
                tFileData.dtLastAccessTime = IO.File.GetLastAccessTime(sFileName)
                Return tFileData
            Catch errArgument As ArgumentException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            Catch errFileNotFound As IO.FileNotFoundException
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
            Catch errIO As IO.IOException
            Catch errAuthorisation As UnauthorizedAccessException
            End Try
        End If
        ' Nothing converts to a default FileData here, so callers get zeroed fields rather than a
        ' null reference when the file is missing or unreadable.
        Return Nothing
    End Function

    Public Shared Function GetFileData(ByVal sFileName As String, ByRef sError As String) As FileData
        sError = ""
        If ExistFile(sFileName) Then
            Dim tFileData As New FileData
            Try
                tFileData.tAttributes = IO.File.GetAttributes(sFileName)
                tFileData.dtCreationTime = IO.File.GetCreationTime(sFileName)
                tFileData.dtLastWriteTime = IO.File.GetLastWriteTime(sFileName)
                tFileData.dtLastAccessTime = IO.File.GetLastAccessTime(sFileName)
                Return tFileData
            Catch errArgument As ArgumentException
                sError = New ArgumentException().Message
            Catch errPathTooLong As IO.PathTooLongException
                sError = New IO.PathTooLongException().Message
            Catch errNotSupported As NotSupportedException
                sError = New NotSupportedException().Message
            Catch errFileNotFound As IO.FileNotFoundException
                sError = New IO.FileNotFoundException().Message
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
                sError = New IO.DirectoryNotFoundException().Message
            Catch errIO As IO.IOException
                sError = New IO.IOException().Message
            Catch errAuthorisation As UnauthorizedAccessException
                sError = New UnauthorizedAccessException().Message
            End Try
        End If
        ' As in the other overload, failure returns a zeroed FileData. A missing file also leaves
        ' sError blank.
        Return Nothing
    End Function

    ''' <summary>
    ''' With bCheckUserPermission False, only the ReadOnly attribute is checked. With it True, a
    ''' file without the attribute also counts as read-only when the current user lacks write rights
    ''' by its access rules.
    ''' </summary>
    Public Shared Function IsFileReadOnly(ByVal sFile As String, Optional ByVal bCheckUserPermission As Boolean = False) As Boolean
        If ExistFile(sFile) Then
            Try
                Dim fiFile As New IO.FileInfo(sFile)
                If bCheckUserPermission Then
                    If fiFile.IsReadOnly = False Then
                        ' Exceptions thrown by GetAccessControl inside UserHasWritePermission are
                        ' caught by the Catch clauses below and give False.
                        Return Not UserHasWritePermission(sFile)
                    Else
                        Return fiFile.IsReadOnly
                    End If
                Else
                    Return fiFile.IsReadOnly
                End If
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errSecurity As Security.SecurityException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            End Try
        End If
        Return False
    End Function

    Public Shared Function IsFileReadOnly(ByVal sFile As String, ByRef sError As String, Optional ByVal bCheckUserPermission As Boolean = False) As Boolean
        If ExistFile(sFile) Then
            Try
                Dim fiFile As New IO.FileInfo(sFile)
                If bCheckUserPermission Then
                    If fiFile.IsReadOnly = False Then
                        Return Not UserHasWritePermission(sFile)
                    Else
                        Return fiFile.IsReadOnly
                    End If
                Else
                    Return fiFile.IsReadOnly
                End If
            Catch errArgumentNull As ArgumentNullException
                sError = New ArgumentNullException().Message
            Catch errArgument As ArgumentException
                sError = New ArgumentException().Message
            Catch errSecurity As Security.SecurityException
                sError = New Security.SecurityException().Message
            Catch errAuthorisation As UnauthorizedAccessException
                sError = New UnauthorizedAccessException().Message
            Catch errPathTooLong As IO.PathTooLongException
                sError = New IO.PathTooLongException().Message
            Catch errNotSupported As NotSupportedException
                sError = New NotSupportedException().Message
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Walks the file's explicit and inherited access rules with identities as NTAccount names. Any
    ''' matching Deny rule that touches Write returns False at once, and a match that is not a Deny
    ''' sets bRight to True. For example, with Allow-Write for a group the user belongs to and
    ''' Deny-Write for a group the user is not in, the result is True.
    ''' </summary>
    Private Shared Function UserHasWritePermission(ByVal sFile As String) As Boolean
        Dim FileAC As Security.AccessControl.FileSecurity = System.IO.File.GetAccessControl(sFile)
        Dim WinIdentity As System.Security.Principal.WindowsIdentity = System.Security.Principal.WindowsIdentity.GetCurrent()
        Dim WinPrincipal As New System.Security.Principal.WindowsPrincipal(WinIdentity)
        Dim ACRules As System.Security.AccessControl.AuthorizationRuleCollection = FileAC.GetAccessRules(True, True, GetType(System.Security.Principal.NTAccount))
        Dim bRight As Boolean = False
        For Each ACRule As System.Security.AccessControl.FileSystemAccessRule In ACRules
            ' FileSystemRights.Write combines several flag bits, and a nonzero AND means the rule
            ' grants or denies at least one of them. Such a rule counts even when it does not
            ' cover all of Write.
            If (ACRule.FileSystemRights And System.Security.AccessControl.FileSystemRights.[Write]) = 0 Then Continue For
            ' Membership is first tested by account name. Once that matches, any rule that is not
            ' a Deny sets bRight.
            If WinPrincipal.IsInRole(ACRule.IdentityReference.Value) Then
                If ACRule.AccessControlType = System.Security.AccessControl.AccessControlType.Deny Then
                    Return False
                End If
                bRight = True
            Else
                ' An identity that could not be turned into an account name keeps its SID text,
                ' which starts with "S-1-". It is tested for membership as a SecurityIdentifier.
                If ACRule.IdentityReference.Value.StartsWith("S-1-") Then
                    Dim sid As New System.Security.Principal.SecurityIdentifier(ACRule.IdentityReference.Value)
                    If Not WinPrincipal.IsInRole(sid) Then
                        Continue For
                    End If
                Else
                    If Not WinPrincipal.IsInRole(ACRule.IdentityReference.Value) Then
                        Continue For
                    End If
                End If
                If ACRule.AccessControlType = System.Security.AccessControl.AccessControlType.Deny Then
                    Return False
                End If
                If ACRule.AccessControlType = System.Security.AccessControl.AccessControlType.Allow Then
                    bRight = True
                End If
            End If
        Next
        ' bRight is True only if at least one matching rule allowed write and none denied it. No
        ' matching rule gives False.
        Return bRight
    End Function

    ''' <summary>
    ''' Setting FileInfo.IsReadOnly sets or clears the ReadOnly attribute bit. Any of the listed
    ''' exceptions gives False.
    ''' </summary>
    Public Shared Function SetFileReadOnly(ByVal sFile As String, ByVal bReadonly As Boolean) As Boolean
        If ExistFile(sFile) Then
            Try
                Dim fiFile As New System.IO.FileInfo(sFile)
                fiFile.IsReadOnly = bReadonly
                Return True
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errSecurity As Security.SecurityException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Returns -1 on failure, so a failure cannot be confused with an empty file of length 0.
    ''' FileInfo.Length throws FileNotFoundException for a missing path or a directory, which also
    ''' gives -1.
    ''' </summary>
    Public Shared Function GetFileSize(ByVal sFileName As String) As Long
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Try
                Dim fiFile As New System.IO.FileInfo(sFileName)
                Return fiFile.Length
            Catch errFileNotFound As IO.FileNotFoundException
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errSecurity As Security.SecurityException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            End Try
        End If
        Return -1
    End Function

    Public Shared Function GetFileDirectory(ByVal sFileName As String) As String
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Try
                Dim fiFile As New System.IO.FileInfo(sFileName)
                ' FileInfo needs no existing file here, so this is pure path parsing. For example,
                ' "C:\data\a.txt" gives "C:\data".
                Return fiFile.DirectoryName
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errSecurity As Security.SecurityException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            End Try
        End If
        Return ""
    End Function

    Public Shared Function GetFileName(ByVal sFileName As String) As String
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Try
                Dim fiFileInfo As New System.IO.FileInfo(sFileName)
                ' Removes the extension length from the end of the trimmed name. For example,
                ' "report.tar.gz" has Name length 13 and Extension ".gz" of length 3, giving the
                ' first 10 characters, "report.tar".
                Return fiFileInfo.Name.Trim.Substring(0, fiFileInfo.Name.Trim.Length - fiFileInfo.Extension.Trim.Length)
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errSecurity As Security.SecurityException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            End Try
        End If
        Return ""
    End Function

    Public Shared Function GetFileNameWithExtension(ByVal sFileName As String) As String
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Try
                ' Returns the last path segment, trimmed. For example, "C:\data\a.txt" gives
                ' "a.txt".
                Return (New System.IO.FileInfo(sFileName)).Name.Trim
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errSecurity As Security.SecurityException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            End Try
        End If
        Return ""
    End Function

    Public Shared Function GetFileExtension(ByVal sFileName As String) As String
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Try
                Dim fiFileInfo As New System.IO.FileInfo(sFileName.Trim)
                ' The extension includes its leading dot and only the last one counts. For
                ' example, "notes.v2.txt" gives ".txt".
                Return fiFileInfo.Extension
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errSecurity As Security.SecurityException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errNotSupported As NotSupportedException
            End Try
        End If
        Return ""
    End Function

    Public Shared Function SplitFilePath(ByVal sFileName As String) As String()
        If Not String.IsNullOrWhiteSpace(sFileName) Then
            Try
                Dim fiFile As New IO.FileInfo(sFileName)
                ' The folder part goes through Directorys.SplitDirectoryPath, and the file name is
                ' then added as the last element.
                Dim sPath() As String = Directorys.SplitDirectoryPath(fiFile.Directory.FullName)
                ' A one-element result whose only entry has zero length is passed back as is,
                ' without the file name.
                If sPath.Length - 1 = 0 AndAlso sPath(0).Length = 0 Then
                    Return sPath
                Else
                    ' The array grows by one and keeps its contents. For example, a 3-element
                    ' folder split becomes 4 elements, with fiFile.Name at index 3.
                    ReDim Preserve sPath(sPath.Length - 1 + 1)
                    sPath(sPath.Length - 1) = fiFile.Name
                    Return sPath
                End If
            Catch errArgumentNull As ArgumentNullException
            Catch errArgument As ArgumentException
            Catch errDirectoryNotFound As IO.DirectoryNotFoundException
            Catch errPathTooLong As IO.PathTooLongException
            Catch errIO As IO.IOException
            Catch errNotSupported As NotSupportedException
            Catch errAuthorisation As UnauthorizedAccessException
            Catch errSecurity As Security.SecurityException
            End Try
        End If
        ' Every failure returns a one-element array rather than Nothing, so callers can always
        ' read index 0.
        Dim sReturn(0) As String
        sReturn(0) = ""
        Return sReturn
    End Function

    Public Shared Function GetFileVersion(ByVal sFileName As String) As String
        Try
            ' The first attempt uses the file's version resource. A null FileVersion, or any
            ' listed exception, falls through to the byte scan below.
            Dim sVersion As String = System.Diagnostics.FileVersionInfo.GetVersionInfo(sFileName).FileVersion
            If sVersion IsNot Nothing Then Return sVersion
        Catch errArgumentNull As ArgumentNullException
        Catch errArgument As ArgumentException
        Catch errFileNotFound As IO.FileNotFoundException
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
        Catch errPathTooLong As IO.PathTooLongException
        Catch errIO As IO.IOException
        Catch errNotSupported As NotSupportedException
        Catch errAuthorisation As UnauthorizedAccessException
        Catch errSecurity As Security.SecurityException
        End Try
        Try
            ' The whole file is read into memory for the scan.
            Dim bytes As Byte() = System.IO.File.ReadAllBytes(sFileName)
            Dim index As Integer = 0
            For Each b As Byte In bytes
                ' Each byte outside 0x20 to 0x7F becomes a space. UTF-16 text inside the file then
                ' reads as letters separated by spaces, which is why the search label is spelled
                ' with spaces.
                If b < &H20 Or b > &H7F Then
                    bytes(index) = &H20
                End If
                index += 1
            Next
            Dim text As String = System.Text.Encoding.ASCII.GetString(bytes)
            ' The last occurrence of the label is used. A match at position 0 is treated the same
            ' as no match.
            index = text.LastIndexOf("P r o d u c t V e r s i o n")
            If index > 0 Then
                text.Substring(index)
                Return text.Substring(index, text.IndexOf("H"c, index) - index).Replace("P r o d u c t V e r s i o n", "").Replace(" ", "")
            Else
                Return ""
            End If
        Catch errArgumentNull As ArgumentNullException
        Catch errArgument As ArgumentException
        Catch errFileNotFound As IO.FileNotFoundException
        Catch errDirectoryNotFound As IO.DirectoryNotFoundException
        Catch errPathTooLong As IO.PathTooLongException
        Catch errIO As IO.IOException
        Catch errNotSupported As NotSupportedException
        Catch errAuthorisation As UnauthorizedAccessException
        Catch errSecurity As Security.SecurityException
        End Try
        Return ""
    End Function

    Public Shared Function LogFilePath() As String
        ' A new FileLogTraceListener with default settings is created only to read
        ' FullLogFileName, the path its log file would have.
        Dim FLI As New Logging.FileLogTraceListener
        Return FLI.FullLogFileName
    End Function

    Public Shared Function CheckFilename(ByVal sFilename As String) As Boolean
        ' sFilename must not be Nothing, because Contains would then throw. Any character from
        ' GetInvalidFileNameChars rejects the name, so path separators also fail here.
        For Each cI As Char In System.IO.Path.GetInvalidFileNameChars
            If sFilename.Contains(cI) Then
                Return False
            End If
        Next
        Return True
    End Function

    Public Shared Function CheckFilenameAndPath(ByVal sFilename As String) As Boolean
        ' Splits the input into its name and its folder and checks each with its own rules. The
        ' name uses CheckFilename and the folder uses Directorys.CheckPath. Both must pass.
        If CheckFilename(GetFileNameWithExtension(sFilename)) Then
            If Directorys.CheckPath(GetFileDirectory(sFilename)) Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' When sChar is given, each invalid file-name character is replaced by it.
    ''' </summary>
    Public Shared Function FilenameRemoveWrongChar(ByVal sFilename As String, Optional ByVal sChar As String = "") As String
        Dim sValue As String = sChar
        If String.IsNullOrEmpty(sValue) Then
            For Each cI As Char In System.IO.Path.GetInvalidFileNameChars
                If sValue.Contains(sValue) Then
                    sValue = sValue.Replace(cI, sValue)
                End If
            Next
        End If
        ' For example, sFilename "a:b?.txt" with sChar "_" becomes "a_b_.txt". A multi-character
        ' sChar is inserted in full for each hit.
        For Each cI As Char In System.IO.Path.GetInvalidFileNameChars
            If sFilename.Contains(cI) Then
                sFilename = sFilename.Replace(cI, sValue)
            End If
        Next
        Return sFilename
    End Function

End Class
