' Collects static helpers for drives, special Windows folders, folder permissions, and creating,
' deleting, listing, moving, copying and renaming folders. All of these sit in a class that cannot
' be instantiated. Most methods catch the expected I/O and argument exceptions and turn them into
' a fallback value such as False, an empty string, DriveType.Unknown or a one-element array, so
' callers check results instead of catching. The overloads that take a ByRef sError repeat the
' plain versions and report failures as text. The helpers build on one another: CreateFolder uses
' SplitDirectoryPath and ExistFolder for its per-level command-line fallback, GetFilesInDirectory
' uses GetDirectoryInDirectory and itself to find empty folders, and MoveFolder and CopyFolder
' call CreateFolder before handing off to Directory or the Visual Basic FileSystem API.
Imports System.Management
Imports System.Security.AccessControl
Imports System.IO
Imports System.Collections.Generic

''' <summary>
''' Klasse zum behandeln von Dateisystem Ordner
''' </summary>
''' <remarks></remarks>
Friend NotInheritable Class Directorys

#Region "Enum"
    ''' <summary>
    ''' Directory base folder type
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum eSystemPath
        ''' <summary>
        ''' path to installed windows x:\windows
        ''' </summary>
        ''' <remarks></remarks>
        Windows
        ''' <summary>
        ''' path to system directory c:\windows\system or c:\windows\system32
        ''' </summary>
        ''' <remarks></remarks>
        System
        ''' <summary>
        ''' path to temp directory windows 2000/XP/2003 c:\documents and settings\user\local settings\temp\
        ''' path to temp directory windows vista/7/2008 c:\users\user\appdata\local\temp\
        ''' </summary>
        ''' <remarks></remarks>
        Temp
    End Enum
    ''' <summary>
    ''' directory file list sort type
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum eFileSort
        ''' <summary>
        ''' no sort
        ''' </summary>
        ''' <remarks></remarks>
        None

        ''' <summary>
        ''' file list sort ascending by name
        ''' </summary>
        ''' <remarks></remarks>
        AscendingName

        ''' <summary>
        ''' file list sort decending by name
        ''' </summary>
        ''' <remarks></remarks>
        DecendingName

        ''' <summary>
        ''' file list sort ascending by length
        ''' </summary>
        ''' <remarks></remarks>
        AscendingLength

        ''' <summary>
        ''' file list sort decending by length
        ''' </summary>
        ''' <remarks></remarks>
        DecendingLength

        ''' <summary>
        ''' file list sort ascending by creationtime
        ''' </summary>
        ''' <remarks></remarks>
        AscendingCreationTime

        ''' <summary>
        ''' file list sort decending by creationtime
        ''' </summary>
        ''' <remarks></remarks>
        DecendingCreationTime

        ''' <summary>
        ''' file list sort ascending by last access time
        ''' </summary>
        ''' <remarks></remarks>
        AscendingLastAccessTime

        ''' <summary>
        ''' file list sort decending by last access time
        ''' </summary>
        ''' <remarks></remarks>
        DecendingLastAccessTime

        ''' <summary>
        ''' file list sort ascending by last write time
        ''' </summary>
        ''' <remarks></remarks>
        AscendingLastWriteTime

        ''' <summary>
        ''' file list sort decending by last write time
        ''' </summary>
        ''' <remarks></remarks>
        DecendingLastWriteTime
    End Enum
#End Region

    ''' <summary>
    ''' Private and empty, so no instance can be created; together with NotInheritable, the class is
    ''' used only through its Shared members.
    ''' </summary>
    Private Sub New()

    End Sub

#Region "Drives"
    ''' <summary>
    ''' listet die verfügbaren Laufwerke
    ''' </summary>
    ''' <returns>Array mit den Laufwerksbuchstaben</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDrives() As String()
        ' Returns the root folder of each drive the system reports, such as "C:\", in
        ' DriveInfo.GetDrives order. If one of the caught exceptions occurs, the result is a
        ' one-element array whose only element is Nothing, not an empty array, so callers that
        ' loop over it see one null entry.
        Try
            ' The array gets one slot per drive from a first GetDrives call, and the loop below
            ' fills the slots by position using iCount.
            Dim sRet(IO.DriveInfo.GetDrives().GetLength(0) - 1) As String
            Dim iCount As Integer = 0
            For Each di As DriveInfo In DriveInfo.GetDrives()
                sRet(iCount) = di.RootDirectory.FullName
                iCount += 1
            Next
            Return sRet
        Catch ex As ArgumentNullException
        Catch ex2 As ArgumentException
        Catch ex3 As UnauthorizedAccessException
        Catch ex4 As IO.IOException
        End Try
        Return New String(0) {}
    End Function

    ''' <summary>
    ''' find the drivetype of drive sDrive
    ''' </summary>
    ''' <param name="sDrive">root drive directory</param>
    ''' <returns>drive type</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDriveType(ByVal sDrive As String) As IO.DriveType
        ' Only the first character of the trimmed sDrive is compared, case-insensitively, with the
        ' first character of each drive root, so "c", "C:" and "c:\temp" all select drive C. Blank
        ' input, no match or a caught exception give DriveType.Unknown.
        If Not String.IsNullOrWhiteSpace(sDrive) Then
            Try
                Dim dInfo As DriveInfo() = DriveInfo.GetDrives()
                For Each diDrive As DriveInfo In dInfo
                    ' The blank check on the root name keeps Substring(0, 1) from running on an
                    ' empty string. The first matching drive decides the result.
                    If Not String.IsNullOrWhiteSpace(diDrive.RootDirectory.FullName) AndAlso diDrive.RootDirectory.FullName.Substring(0, 1).ToLower = sDrive.Trim().Substring(0, 1).ToLower Then
                        Return diDrive.DriveType
                    End If
                Next
            Catch ex As ArgumentNullException
            Catch ex2 As ArgumentException
            Catch ex3 As UnauthorizedAccessException
            Catch ex4 As IO.IOException
            End Try
        End If
        Return IO.DriveType.Unknown
    End Function

    ''' <summary>
    ''' find the driveformat of drive sDrive
    ''' </summary>
    ''' <param name="sDrive">root drive directory</param>
    ''' <returns>drive format</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDriveFormat(ByVal sDrive As String) As String
        ' Matches drives by first letter in the same way as GetDriveType, but returns
        ' DriveInfo.DriveFormat. Reading DriveFormat on a drive that is not ready throws
        ' IOException, which is caught, so such drives yield an empty string, as do blank input
        ' and no match.
        If Not String.IsNullOrWhiteSpace(sDrive) Then
            Try
                Dim dInfo As DriveInfo() = DriveInfo.GetDrives()
                For Each diDrive As DriveInfo In dInfo
                    If Not String.IsNullOrWhiteSpace(diDrive.RootDirectory.FullName) AndAlso diDrive.RootDirectory.FullName.Substring(0, 1).ToLower = sDrive.Trim().Substring(0, 1).ToLower Then
                        Return diDrive.DriveFormat
                    End If
                Next
            Catch ex As ArgumentNullException
            Catch ex2 As ArgumentException
            Catch ex3 As UnauthorizedAccessException
            Catch ex4 As IO.IOException
            End Try
        End If
        Return ""
    End Function
#End Region

    ''' <summary>
    ''' system path
    ''' </summary>
    ''' <param name="tSystemPath">type of systempath</param>
    ''' <param name="bBackflash">add backflash to path</param>
    ''' <returns>windows Directory</returns>
    ''' <remarks></remarks>
    Public Shared Function GetSystemPath(ByVal tSystemPath As eSystemPath, Optional bBackflash As Boolean = True) As String
        ' Starts empty, so a failed lookup returns an empty string.
        Dim sRet As String = ""
        Select Case tSystemPath
            Case eSystemPath.Windows
                Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
                If Not String.IsNullOrWhiteSpace(sPath) Then
                    ' The Substring length simplifies to sPath.LastIndexOf(separator), which cuts
                    ' off the last segment. For example, "C:\Windows\system32" has its last
                    ' separator at index 10 and becomes "C:\Windows", or "C:\Windows\" when
                    ' bBackflash is True.
                    sPath = sPath.Substring(0, sPath.Length - (sPath.Length - sPath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)))
                    If bBackflash Then
                        sRet = sPath & System.IO.Path.DirectorySeparatorChar
                    Else
                        sRet = sPath
                    End If
                Else
                    sRet = ""
                End If

            ' Returns the system folder exactly as reported, with a trailing separator when
            ' bBackflash is True. There is no emptiness check here, unlike the Windows case.
            Case eSystemPath.System
                If bBackflash Then
                    sRet = Environment.GetFolderPath(Environment.SpecialFolder.System) & System.IO.Path.DirectorySeparatorChar
                Else
                    sRet = Environment.GetFolderPath(Environment.SpecialFolder.System)
                End If

            Case eSystemPath.Temp
                If Environment.OSVersion.Version.Major > 5 Then
                    'wie bei windows 7
                    sRet = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Temp")
                    If bBackflash Then sRet &= System.IO.Path.DirectorySeparatorChar
                Else
                    'wie bei XP
                    Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                    If Not String.IsNullOrWhiteSpace(sPath) Then
                        ' Major version 5 or lower takes the parent of LocalApplicationData, the
                        ' same cut as in the Windows case: "...\Local Settings\Application Data"
                        ' becomes "...\Local Settings" and then "...\Local Settings\Temp".
                        sPath = sPath.Substring(0, sPath.Length - (sPath.Length - sPath.LastIndexOf(System.IO.Path.DirectorySeparatorChar)))
                        If bBackflash Then
                            sRet = Path.Combine(sPath, "Temp") & System.IO.Path.DirectorySeparatorChar
                        Else
                            sRet = Path.Combine(sPath, "Temp")
                        End If
                    Else
                        sRet = ""
                    End If
                End If
        End Select
        GetSystemPath = sRet
    End Function

    ''' <summary>
    ''' find basedirectory
    ''' </summary>
    ''' <returns>directory of process</returns>
    ''' <remarks></remarks>
    Public Shared Function GetBaseDirectory() As String
        ' The path is normalized and any trailing separator is removed, so a base folder of
        ' "C:\App\" is returned as "C:\App". Callers must add a separator before appending a file
        ' name.
        Try
            ' Returns the folder of the program (the application domain's base folder; under Mono
            ' the process module is the mono binary). It falls back to
            ' Application.StartupPath only for the two caught exceptions.
            Return Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar)
        Catch ex As ArgumentException
            Return Application.StartupPath
        Catch ex2 As PathTooLongException
            Return Application.StartupPath
        End Try
    End Function

    ''' <summary>
    ''' Verzeichnis auf Existenz prüfen
    ''' </summary>
    ''' <param name="sFolderName">directory path and name</param>
    ''' <returns>boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function ExistFolder(ByVal sFolderName As String) As Boolean
        ' Blank or Nothing input returns False without touching the file system. Otherwise
        ' Directory.Exists decides, and it also returns False for a path that is a file.
        If Not String.IsNullOrWhiteSpace(sFolderName) Then
            Return Directory.Exists(sFolderName)
        End If
        Return False
    End Function

    ''' <summary>
    ''' find the permission of current user for directory sFolderName
    ''' </summary>
    ''' <param name="sFolderName">directory path and name</param>
    ''' <returns>list of string user domain\name permission</returns>
    ''' <remarks></remarks>
    Public Shared Function FolderPermission(ByVal sFolderName As String) As List(Of String)
        ' Builds one entry per run of consecutive access rules that share an identity. Each entry
        ' is the account name, a space, then any of the letters R, W and X, for example
        ' "BUILTIN\Users RX".
        Dim sRet As New List(Of String)
        Try
            ' These flags and this text hold the rights of the identity currently being read. They
            ' are reset each time the identity changes.
            Dim sResult As String = ""
            Dim bRead As Boolean = False
            Dim bWrite As Boolean = False
            Dim bExecute As Boolean = False
            ' FileSystemAccessReule ACL-Regel(Access Control List) für ein Dateisystemobjekt
            ' AccessControl() für Zugriffsberechtigungen
            ' AccessControlType.Allow Zugriffsart:Zulassen(Alternativ Deny->verweigern)

            Dim dSec As DirectorySecurity = (New DirectoryInfo(sFolderName)).GetAccessControl()
            Dim sUser As String = ""
            ' GetAccessRules(True, True, ...) returns explicit and inherited rules with identities
            ' as account names. Rules for one account are merged only while they arrive one after
            ' another, so an account whose rules are split by another account's rule gets more
            ' than one entry.
            For Each fSec As FileSystemAccessRule In dSec.GetAccessRules(True, True, GetType(System.Security.Principal.NTAccount))
                ' A change of identity first writes the previous identity's flags into sRet. The
                ' first rule skips this step because sUser is still empty.
                If sUser <> fSec.IdentityReference.Value.ToString().Trim Then
                    If Not String.IsNullOrWhiteSpace(sUser) Then
                        If bRead Then sResult &= "R"
                        If bWrite Then sResult &= "W"
                        If bExecute Then sResult &= "X"
                        sRet.Add(sUser & " " & sResult)
                        bRead = False
                        bWrite = False
                        bExecute = False
                        sResult = ""
                    End If
                    sUser = fSec.IdentityReference.Value.ToString().Trim
                End If

                ' Select Case compares the whole rights value for equality, so a rule that
                ' combines a named right with other bits does not match these cases and falls
                ' through to the text comparison below. Only Allow rules set flags, and flags are
                ' never cleared within one identity, so a Deny rule removes nothing granted by
                ' another rule.
                Select Case fSec.FileSystemRights
                    Case FileSystemRights.Read
                        If fSec.AccessControlType = AccessControlType.Allow Then
                            bRead = True
                        End If
                    Case FileSystemRights.ReadAndExecute
                        If fSec.AccessControlType = AccessControlType.Allow Then
                            bRead = True
                            bExecute = True
                        End If
                    Case FileSystemRights.Write
                        If fSec.AccessControlType = AccessControlType.Allow Then
                            bWrite = True
                        End If
                    Case FileSystemRights.ExecuteFile
                        If fSec.AccessControlType = AccessControlType.Allow Then
                            bExecute = True
                        End If
                    Case FileSystemRights.FullControl
                        If fSec.AccessControlType = AccessControlType.Allow Then
                            bRead = True
                            bWrite = True
                            bExecute = True
                        End If
                    ' A value with no exact named match is compared by its ToString text.
                    ' Combinations of named flags print as comma-separated names, while values not
                    ' covered by named flags print as decimal numbers. Each listed text turns on a
                    ' fixed set of letters.
                    Case Else
                        Select Case fSec.FileSystemRights.ToString()
                            Case "268435456"
                                If fSec.AccessControlType = AccessControlType.Allow Then
                                    bRead = True
                                    bWrite = True
                                    bExecute = True
                                End If
                            Case "-1610612736"
                                If fSec.AccessControlType = AccessControlType.Allow Then
                                    bRead = True
                                    bExecute = True
                                End If
                            Case "-536805376"
                                If fSec.AccessControlType = AccessControlType.Allow Then
                                    bRead = True
                                    bWrite = True
                                    bExecute = True
                                End If
                            Case "ReadAndExecute, Synchronize"
                                If fSec.AccessControlType = AccessControlType.Allow Then
                                    bRead = True
                                    bExecute = True
                                End If
                            ' Modify with Synchronize sets only R and W, so such an account shows
                            ' "RW" without X.
                            Case "Modify, Synchronize"
                                If fSec.AccessControlType = AccessControlType.Allow Then
                                    bRead = True
                                    bWrite = True
                                End If
                            Case Else
                                Select Case fSec.AccessControlType

                                End Select
                        End Select
                End Select
                ' AccessControlTypes gibt das anwenden der Regel zulassne oder verweigern AccessControlType
                ' AccessMask Berechtigungskonstante als Dezimalzahl
                ' FileSystemRights als Verzeichnisrechte:
                ' :::.ReadData Ordner Anzeigen
                ' :::.WriteData schreiben
                ' :::.AppendData 
                ' :::.ReadExtendeddAttributes
                ' :::.WriteEtendedAttributes 
                ' :::.ExecuteFile
                ' :::.DeleteSubFolderAndFiles
                ' :::.ReadAttributes
                ' :::.WriteAttibuts
                ' :::.Delete
                ' :::.ReadPermissions Berechtigung eines Ordners Anzeigen
                ' :::.ChangePermissions Berechtigung eines Ordners Ändern
                ' :::.TakeOwnership Berechtigungen der eigentümer bei getidentity
                ' :::.Synchronize
                ' :::.FullControll Vollzugriffs
                ' :::.268435456 Vollzugriff
                ' :::.-1610612736 Read And Execute
                ' :::.-536805376 Read, Write, Execute and Delete
            Next
            ' Writes out the last identity, which the loop never writes because it does so only on
            ' a change of identity. An identity whose rules set no flag still gets an entry that
            ' ends in a space.
            If Not String.IsNullOrWhiteSpace(sUser) Then
                If bRead Then sResult &= "R"
                If bWrite Then sResult &= "W"
                If bExecute Then sResult &= "X"
                sRet.Add(sUser & " " & sResult)
            End If
        Catch
            ' Any exception, such as one from reading the ACL, discards partial results and leaves
            ' an empty list.
            sRet = New List(Of String)
        End Try

        'Doppelte Einträge entfernen
        Dim present As New Dictionary(Of String, String)
        Dim result As New List(Of String)
        ' Removes duplicate strings while keeping first-seen order, using the dictionary keys as a
        ' set. Only exact text counts, so "X R" and "X RW" for one account both stay. Empty
        ' strings are dropped.
        For Each w In sRet
            If (Not present.ContainsKey(w)) AndAlso (Not String.IsNullOrEmpty(w)) Then
                present.Add(w, String.Empty)
                result.Add(w)
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Create new Directory
    ''' </summary>
    ''' <param name="sFolder">new directory path</param>
    ''' <returns>boolean succesful/not succesful</returns>
    ''' <remarks></remarks>
    Public Shared Function CreateFolder(ByVal sFolder As String) As Boolean
        ' Returns False for empty input and also for a folder that already exists, whereas the
        ' sError overload returns True in that case. Directory.CreateDirectory creates all missing
        ' levels at once. If it throws one of the caught exceptions, control falls through to the
        ' command-line fallback below.
        If Not String.IsNullOrEmpty(sFolder) AndAlso Not ExistFolder(sFolder) Then
            Try
                Directory.CreateDirectory(sFolder)
                Return True
            Catch ex As ArgumentNullException
            Catch ex2 As ArgumentException
            Catch ex3 As UnauthorizedAccessException
            Catch ex4 As PathTooLongException
            Catch ex5 As DirectoryNotFoundException
            Catch ex6 As NotSupportedException
            Catch ex7 As IO.IOException
            End Try

            'ist windows AppPool version kleiner
            Try
                ' The fallback needs at least four parts, the root plus three levels. "C:\a\b\c"
                ' splits into "C:\", "a", "b", "c" and continues, while "C:\a\b" gives three parts
                ' and returns False, as does a failed split with its single empty element.
                Dim asPath() As String = SplitDirectoryPath(sFolder)
                If asPath.Length - 1 > 2 Then
                    Dim sTemp As String = asPath(0)
                    ' Rebuilds the path one level at a time with Path.Combine and runs a separate
                    ' mkdir for each missing level, so each parent exists before its child.
                    For i As Integer = 1 To asPath.Length - 1
                        sTemp = Path.Combine(sTemp, asPath(i))
                        If Not ExistFolder(sTemp) Then
                            ' The process is started and disposed at End Using without waiting for
                            ' it to exit, so success is detected only by polling for the folder
                            ' below.
                            Using p As New Process
                                p.StartInfo.FileName = "cmd.exe"
                                p.StartInfo.Arguments = "/c mkdir """ & sTemp & """"
                                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                                p.Start()
                            End Using
                            ' Checks up to five times and sleeps one second after each miss, so a
                            ' level that never appears costs about five seconds before the method
                            ' returns False and stops there.
                            For j As Integer = 1 To 5
                                If ExistFolder(sTemp) Then
                                    Exit For
                                End If
                                System.Threading.Thread.Sleep(1000)
                            Next
                            If Not ExistFolder(sTemp) Then
                                Return False
                            End If
                        End If
                    Next
                    Return True
                Else
                    Return False
                End If
            Catch ex8 As ObjectDisposedException
            Catch ex9 As InvalidOperationException
            Catch ex10 As System.ComponentModel.Win32Exception
            Catch ex11 As PlatformNotSupportedException
            End Try
            Return False
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' creates a new directory with errormessage
    ''' </summary>
    ''' <param name="sFolder">new directory path</param>
    ''' <param name="sError">error message string</param>
    ''' <returns>successful</returns>
    ''' <remarks></remarks>
    Public Shared Function CreateFolder(ByVal sFolder As String, ByRef sError As String) As Boolean
        ' An existing folder returns True with an empty sError. Empty or Nothing input is not
        ' filtered here: ExistFolder returns False for it, CreateDirectory throws, and the error
        ' text is set.
        sError = ""
        If Not ExistFolder(sFolder) Then
            Dim sMkdirError As String
            Try
                Directory.CreateDirectory(sFolder)
                Return True
            Catch ex As ArgumentNullException
                ' Each catch stores the default message of a new exception of the caught type, not
                ' the caught exception's own message. So sError names the kind of failure without
                ' the path or system details.
                sError = New ArgumentNullException().Message
            Catch ex2 As ArgumentException
                sError = New ArgumentException().Message
            Catch ex3 As UnauthorizedAccessException
                sError = New UnauthorizedAccessException().Message
            Catch ex4 As PathTooLongException
                sError = New PathTooLongException().Message
            Catch ex5 As DirectoryNotFoundException
                sError = New DirectoryNotFoundException().Message
            Catch ex6 As NotSupportedException
                sError = New NotSupportedException().Message
            Catch ex7 As IO.IOException
                sError = New IO.IOException().Message
            End Try

            'ist windows AppPool version kleiner
            sMkdirError = ""
            Try
                Dim asPath() As String = SplitDirectoryPath(sFolder)
                If asPath.Length - 1 > 2 Then
                    Dim sTemp As String = asPath(0)
                    For i As Integer = 1 To asPath.Length - 1
                        sTemp = Path.Combine(sTemp, asPath(i))
                        If Not ExistFolder(sTemp) Then
                            Using p As New Process
                                p.StartInfo.FileName = "cmd.exe"
                                p.StartInfo.Arguments = "/c mkdir """ & sTemp & """"
                                p.StartInfo.WindowStyle = ProcessWindowStyle.Normal
                                p.Start()
                            End Using
                            For j As Integer = 1 To 5
                                If ExistFolder(sTemp) Then
                                    Exit For
                                End If
                                System.Threading.Thread.Sleep(1000)
                            Next j
                            If Not ExistFolder(sTemp) Then
                                Return False
                            End If
                        End If
                    Next i
                    Return True
                Else
                    Return False
                End If
            Catch ex8 As ObjectDisposedException
                ' This case stores the full text of the caught exception, including its stack
                ' trace, unlike the other catches.
                sMkdirError = ex8.ToString()
            Catch ex9 As InvalidOperationException
                sMkdirError = New InvalidOperationException().Message
            Catch ex10 As System.ComponentModel.Win32Exception
                sMkdirError = New System.ComponentModel.Win32Exception().Message
            Catch ex11 As PlatformNotSupportedException
                sMkdirError = New PlatformNotSupportedException().Message
            End Try
            sError &= " " & sMkdirError
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' löschen eines Ordners
    ''' </summary>
    ''' <param name="sFolder">Verzeichnis zum löschen</param>
    ''' <param name="bSubfolder">Unterordner miteinlöschen?</param>
    ''' <returns>boolean success</returns>
    ''' <remarks></remarks>
    Public Shared Function DeleteFolder(ByVal sFolder As String, Optional ByVal bSubfolder As Boolean = False) As Boolean
        ' With bSubfolder False, Directory.Delete removes only an empty folder. A non-empty or
        ' missing folder raises an exception that is caught, giving False.
        Try
            Directory.Delete(sFolder, bSubfolder)
            Return True
        Catch ex As UnauthorizedAccessException
        Catch ex2 As ArgumentNullException
        Catch ex3 As ArgumentException
        Catch ex4 As PathTooLongException
        Catch ex5 As DirectoryNotFoundException
        Catch ex7 As IO.IOException
        End Try
        Return False
    End Function

    ''' <summary>
    ''' löschen eines Ordners mit Fehlermeldung
    ''' </summary>
    ''' <param name="sFolder">Verzeichnis zum löschen</param>
    ''' <param name="sError">Fehlerstring wenn Fehler auftreten kann</param>
    ''' <param name="bSubfolder">Unterordner miteinlöschen?</param>
    ''' <returns>boolean success</returns>
    ''' <remarks></remarks>
    Public Shared Function DeleteFolder(ByVal sFolder As String, ByRef sError As String, Optional ByVal bSubfolder As Boolean = False) As Boolean
        ' Cleared first, so a successful delete leaves sError empty. A failure sets it to the
        ' default message of the caught exception type.
        sError = ""
        Try
            Directory.Delete(sFolder, bSubfolder)
            Return True
        Catch ex As UnauthorizedAccessException
            sError = New UnauthorizedAccessException().Message
        Catch ex2 As ArgumentNullException
            sError = New ArgumentNullException().Message
        Catch ex3 As ArgumentException
            sError = New ArgumentException().Message
        Catch ex4 As PathTooLongException
            sError = New PathTooLongException().Message
        Catch ex5 As DirectoryNotFoundException
            sError = New DirectoryNotFoundException().Message
        Catch ex7 As IO.IOException
            sError = New IO.IOException().Message
        End Try
        Return False
    End Function

    ''' <summary>
    ''' splittet den Verzeichnispfad in den einzelen Verzeichnissen auf
    ''' </summary>
    ''' <param name="sFolder">Ordnerstruktur</param>
    ''' <returns>einzelne Verzeichnisse</returns>
    ''' <remarks></remarks>
    Public Shared Function SplitDirectoryPath(ByVal sFolder As String) As String()
        ' Blank input returns a one-element array holding an empty string, the same shape as the
        ' failure result at the end.
        If String.IsNullOrWhiteSpace(sFolder) Then
            Dim sLevel(0) As String
            sLevel(0) = ""
            Return sLevel
        End If

        Try
            sFolder = sFolder.Trim()
            ' A dummy last segment "Empty" is appended so that the loop, which steps to the parent
            ' first, collects the real last folder. An existing trailing separator is reused
            ' rather than doubled, so "C:\a\b" and "C:\a\b\" both become "C:\a\b\Empty".
            If sFolder.Substring(sFolder.Length - 1, 1) <> System.IO.Path.DirectorySeparatorChar Then sFolder = System.IO.Path.Combine(sFolder, "Empty") Else sFolder &= "Empty"
            Dim sLevel() As String = Nothing
            ' DirectoryInfo resolves relative input against the current directory, so a relative
            ' path still splits into a full chain from the drive root.
            Dim oObj As New DirectoryInfo(sFolder)
            Dim idxLevel As Integer = 0
            ' Walks up the parent chain, storing each Name, and stops after storing the root,
            ' whose Parent is Nothing. For "C:\a\b\Empty" it stores "b", "a", "C:\" in that order
            ' and leaves idxLevel at 3.
            Do
                ReDim Preserve sLevel(idxLevel)
                oObj = oObj.Parent
                sLevel(idxLevel) = oObj.Name
                idxLevel += 1
            Loop While Not oObj.Parent Is Nothing
            ' lLevels is the last index, and the swaps reverse the array in place from both ends:
            ' {"b", "a", "C:\"} becomes {"C:\", "a", "b"}. Two elements are swapped directly, and
            ' a bare root needs no swap.
            Dim lLevels As Integer = idxLevel - 1
            Dim idxLevelI As Integer = 0
            If lLevels > 1 Then
                Do While idxLevelI < lLevels
                    Dim sTemp As String = sLevel(idxLevelI)
                    sLevel(idxLevelI) = sLevel(lLevels)
                    sLevel(lLevels) = sTemp
                    idxLevelI += 1
                    lLevels -= 1
                Loop
            ElseIf lLevels = 1 Then
                Dim sTemp As String = sLevel(0)
                sLevel(0) = sLevel(1)
                sLevel(1) = sTemp
            End If
            Return sLevel
        Catch ex As ArgumentOutOfRangeException
        Catch ex1 As ArgumentNullException
        Catch ex2 As ArgumentException
        Catch ex3 As UnauthorizedAccessException
        Catch ex4 As Security.SecurityException
        Catch ex5 As PathTooLongException
        Catch ex6 As NullReferenceException
        End Try
        ' Reached only after a caught exception, and returns the same one-element empty result as
        ' blank input.
        Dim sLevels(0) As String
        sLevels(0) = ""
        Return sLevels
    End Function

    ''' <summary>
    ''' kontrolliert ob sPath nochr richtige Zeichen enthält
    ''' </summary>
    ''' <param name="sPath">Ordnerstruktur zum kontrollieren</param>
    ''' <returns>boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function CheckPath(ByVal sPath As String) As Boolean
        ' Returns False as soon as sPath contains any character from Path.GetInvalidPathChars, and
        ' True otherwise. sPath must not be Nothing. Characters that are invalid only in file
        ' names are not checked.
        For Each c As Char In System.IO.Path.GetInvalidPathChars()
            If sPath.Contains(CStr(c)) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' entfernt falsche Zeichen falsche Zeichen aus einem Verzeichnisnamen
    ''' </summary>
    ''' <param name="sPath">Verzeichnisbezeichnung</param>
    ''' <param name="sChar">Ersetzungszeichen</param>
    ''' <returns>verbesserte verzeichnisbezeichung</returns>
    ''' <remarks></remarks>
    Public Shared Function PathRemoveWrongChar(ByVal sPath As String, Optional ByVal sChar As String = "") As String
        Dim sReplace As String = sChar
        If String.IsNullOrEmpty(sReplace) Then
            For Each c As Char In System.IO.Path.GetInvalidPathChars()
                If sReplace.Contains(sReplace) Then
                    sReplace = sReplace.Replace(CStr(c), sReplace)
                End If
            Next
        End If
        ' Each invalid path character found is replaced by sReplace. With the default empty sChar
        ' it is removed, so "a" & ChrW(0) & "b" gives "ab", or "a_b" when sChar is "_".
        For Each c As Char In System.IO.Path.GetInvalidPathChars()
            If sPath.Contains(CStr(c)) Then
                sPath = sPath.Replace(CStr(c), sReplace)
            End If
        Next
        Return sPath
    End Function

    ''' <summary>
    ''' liest alle Dateinamen eines Ordners
    ''' </summary>
    ''' <param name="sFolder">Ordnerstruktur</param>
    ''' <param name="bSubfolder">unterordner einlesen?</param>
    ''' <param name="bEmptyDirectorys">leere Unterordner hinzufügen</param>
    ''' <returns>Array von Dateinamen</returns>
    ''' <remarks></remarks>
    Public Shared Function GetFilesInDirectory(ByVal sFolder As String, Optional ByVal bSubfolder As Boolean = False, Optional bEmptyDirectorys As Boolean = False, Optional ByVal sSearchPattern As String = "", Optional tSort As eFileSort = eFileSort.None) As String()

        ' A single list collects files and any empty-folder entries. A caught exception stops
        ' collecting but keeps what was already added, so a failure returns the partial list,
        ' possibly empty.
        Dim list As New List(Of String)

        ' With bSubfolder, the whole tree is searched through SearchOption.AllDirectories, and a
        ' blank pattern becomes "*", which matches every file.
        If bSubfolder Then
            Try
                If String.IsNullOrWhiteSpace(sSearchPattern) Then
                    Select Case tSort
                        Case Else
                            list.AddRange(Directory.GetFiles(sFolder, "*", System.IO.SearchOption.AllDirectories))
                    End Select
                Else
                    Select Case tSort
                        Case Else
                            list.AddRange(Directory.GetFiles(sFolder, sSearchPattern, System.IO.SearchOption.AllDirectories))
                    End Select
                End If

                ' Only the direct subfolders of sFolder are checked, even when bSubfolder is True.
                ' A subfolder counts as empty when a non-recursive listing with the same pattern
                ' returns nothing: no matching files of its own and no direct subfolder that is
                ' itself judged empty. So a folder holding only .txt files is listed when
                ' sSearchPattern is "*.dll". Entries get a trailing separator so they can be told
                ' apart from files.
                If bEmptyDirectorys Then
                    For Each sDir As String In GetDirectoryInDirectory(sFolder)
                        ' Errors while checking one subfolder are caught here, so the remaining
                        ' subfolders are still checked.
                        Try
                            If GetFilesInDirectory(sDir, False, bEmptyDirectorys, sSearchPattern).Length = 0 Then
                                list.Add(sDir & System.IO.Path.DirectorySeparatorChar)
                            End If
                        Catch ex As ArgumentNullException
                        Catch ex2 As ArgumentException
                        Catch ex14 As PathTooLongException
                        Catch ex4 As DirectoryNotFoundException
                        Catch ex5 As IO.IOException
                        Catch ex6 As UnauthorizedAccessException
                        Catch ex7 As RankException
                        Catch ex8 As ArrayTypeMismatchException
                        Catch ex9 As InvalidCastException
                        End Try
                    Next
                End If
            Catch ex1 As ArgumentNullException
            Catch ex2 As ArgumentException
            Catch ex14 As PathTooLongException
            Catch ex4 As DirectoryNotFoundException
            Catch ex5 As IO.IOException
            Catch ex6 As UnauthorizedAccessException
            Catch ex7 As RankException
            Catch ex8 As ArrayTypeMismatchException
            Catch ex9 As InvalidCastException
            End Try

        Else
            Try
                ' Without bSubfolder only the top folder is read, and a blank pattern uses the
                ' GetFiles overload that returns all files.
                If String.IsNullOrWhiteSpace(sSearchPattern) Then
                    Select Case tSort
                        Case Else
                            list.AddRange(Directory.GetFiles(sFolder))
                    End Select
                Else
                    Select Case tSort
                        Case Else
                            list.AddRange(Directory.GetFiles(sFolder, sSearchPattern, System.IO.SearchOption.TopDirectoryOnly))
                    End Select
                End If


                ' The same empty-folder check as in the recursive branch, again limited to direct
                ' subfolders and marked with a trailing separator.
                If bEmptyDirectorys Then
                    For Each sDir As String In GetDirectoryInDirectory(sFolder)
                        Try
                            If GetFilesInDirectory(sDir, False, bEmptyDirectorys, sSearchPattern).Length = 0 Then
                                list.Add(sDir & System.IO.Path.DirectorySeparatorChar)
                            End If
                        Catch ex As ArgumentNullException
                        Catch ex2 As ArgumentException
                        Catch ex14 As PathTooLongException
                        Catch ex4 As DirectoryNotFoundException
                        Catch ex5 As IO.IOException
                        Catch ex6 As UnauthorizedAccessException
                        Catch ex7 As RankException
                        Catch ex8 As ArrayTypeMismatchException
                        Catch ex9 As InvalidCastException
                        End Try
                    Next
                End If
            Catch ex1 As ArgumentNullException
            Catch ex2 As ArgumentException
            Catch ex14 As PathTooLongException
            Catch ex4 As DirectoryNotFoundException
            Catch ex5 As IO.IOException
            Catch ex6 As UnauthorizedAccessException
            End Try
        End If

        Return list.ToArray()

    End Function

    ''' <summary>
    ''' liest alle Dateinamen eines ordners mit Dateierweiterung
    ''' </summary>
    ''' <param name="sFolder">Ordnerstruktur</param>
    ''' <param name="sFileExtention">Dateierweiterung(.xxx.yyy) keine Dateierweiterung wird mit NULL angegeben</param>
    ''' <param name="bSubfolder">unterordner einlesen?</param>
    ''' <param name="bEmptyDirectorys">leere Unterordner hinzufügen</param>
    ''' <returns>Array von Dateinamen</returns>
    ''' <remarks></remarks>
    Public Shared Function GetFilesInDirectory(ByVal sFolder As String, ByVal sFileExtention As String, Optional ByVal bSubfolder As Boolean = False, Optional bEmptyDirectorys As Boolean = False, Optional tSort As eFileSort = eFileSort.None) As String()
        ' Turns one extension into a search pattern and passes it to the pattern-based overload. A
        ' blank or Nothing extension lists all files.
        Dim list As New List(Of String)
        If String.IsNullOrWhiteSpace(sFileExtention) Then
            list.AddRange(GetFilesInDirectory(sFolder, bSubfolder, bEmptyDirectorys, "", tSort))
            Return list.ToArray()
        End If

        ' " TXT " becomes "txt", then ".txt", then "*.txt", and ".tar.gz" becomes "*.tar.gz". An
        ' input that already starts with "*", such as "*.txt", gets a dot first and ends as
        ' "*.*.txt".
        sFileExtention = sFileExtention.ToLower().Trim()

        If Not sFileExtention.StartsWith(".") Then
            sFileExtention = "." & sFileExtention
        End If

        If Not sFileExtention.StartsWith("*") Then
            sFileExtention = "*" & sFileExtention
        End If

        list.AddRange(GetFilesInDirectory(sFolder, bSubfolder, bEmptyDirectorys, sFileExtention, tSort))

        Return list.ToArray()
    End Function

    ''' <summary>
    ''' liest alle Dateinamen eines ordners mit Dateierweiterung
    ''' </summary>
    ''' <param name="sFolder">Ordnerstruktur</param>
    ''' <param name="asFileExtention">Dateierweiterung(.xxx.yyy) keine Dateierweiterung wird entweder ("") oder mit NULL angegeben</param>
    ''' <param name="bSubfolder">unterordner einlesen?</param>
    ''' <param name="bEmptyDirectorys">leere Unterordner hinzufügen</param>
    ''' <returns>Array von Dateinamen</returns>
    ''' <remarks></remarks>
    Public Shared Function GetFilesInDirectory(ByVal sFolder As String, ByVal asFileExtention() As String, Optional ByVal bSubfolder As Boolean = False, Optional bEmptyDirectorys As Boolean = False, Optional tSort As eFileSort = eFileSort.None) As String()
        ' Only the first element decides the all-files case, and when it is empty the other
        ' extensions are ignored. The array must have at least one element and no Nothing entries.
        Dim list As New List(Of String)
        Dim asReturn(asFileExtention.Length - 1) As String
        If asFileExtention(0).Length = 0 Then
            list.AddRange(GetFilesInDirectory(sFolder, bSubfolder, bEmptyDirectorys, "", tSort))
            Return list.ToArray()
        End If
        ' The work is done on a copy, so the caller's array stays unchanged. Each entry is
        ' normalized the same way as in the single-extension overload.
        asFileExtention.CopyTo(asReturn, 0)
        For idx As Integer = 0 To asReturn.Length - 1
            asReturn(idx) = asReturn(idx).ToLower().Trim()
        Next
        For idx As Integer = 0 To asReturn.Length - 1
            If Not asReturn(idx).StartsWith(".") Then
                asReturn(idx) = "." & asReturn(idx)
            End If
        Next
        For idx As Integer = 0 To asReturn.Length - 1
            If Not asReturn(idx).StartsWith("*") Then
                asReturn(idx) = "*" & asReturn(idx)
            End If
        Next
        ' Each pattern runs as a separate search, and results are concatenated in filter order. A
        ' file matching two patterns appears twice, and empty-folder entries repeat once per
        ' pattern.
        For Each sFilter As String In asReturn
            list.AddRange(GetFilesInDirectory(sFolder, bSubfolder, bEmptyDirectorys, sFilter, tSort))
        Next
        Return list.ToArray()

    End Function

    ''' <summary>
    ''' kontrolliert die Existenz von Unterverzeichnissen eines Verzeichnisses
    ''' </summary>
    ''' <param name="sFolder">Verzeichnis</param>
    ''' <returns>boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function DirectoryHasSubs(ByVal sFolder As String, Optional ByVal bFiles As Boolean = True) As Boolean
        ' Returns True at the first subfolder found and, when bFiles is True, at the first file;
        ' the For Each loops serve as "has any element" tests. An empty folder, a missing folder
        ' or a caught exception gives False. sFolder must not be Nothing because it is trimmed.
        Try
            Dim diSubfolders() As DirectoryInfo = New DirectoryInfo(sFolder.Trim()).GetDirectories()
            For Each diSubfolder As DirectoryInfo In diSubfolders
                Return True
            Next
            If bFiles Then
                Dim fiFiles() As FileInfo = New DirectoryInfo(sFolder.Trim()).GetFiles()
                For Each fiFile As FileInfo In fiFiles
                    Return True
                Next
            End If
        Catch ex As ArgumentNullException
        Catch ex2 As ArgumentException
        Catch ex3 As UnauthorizedAccessException
        Catch ex4 As Security.SecurityException
        Catch ex5 As PathTooLongException
        Catch ex6 As IO.IOException
        End Try
        Return False
    End Function

    ''' <summary>
    ''' kontrolliert die Existenz von Unterverzeichnissen eines Verzeichnisses mit Fehlermeldung
    ''' </summary>
    ''' <param name="sFolder">Verzeichnis</param>
    ''' <param name="sError">Fehlerrückgabe</param>
    ''' <param name="bFiles">wenn false werden nur die Ordner geprüft nicht die Dateien</param>
    ''' <returns>boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function DirectoryHasSubs(ByVal sFolder As String, ByRef sError As String, Optional ByVal bFiles As Boolean = True) As Boolean
        ' Checks files first, then subfolders, or only subfolders when bFiles is False. An empty
        ' folder gives False with an empty sError, while a caught failure gives False with text.
        sError = ""
        Try
            If bFiles Then
                Dim fiFiles() As FileInfo = New DirectoryInfo(sFolder.Trim()).GetFiles()
                For Each fiFile As FileInfo In fiFiles
                    Return True
                Next
                Dim diSubfolders() As DirectoryInfo = New DirectoryInfo(sFolder.Trim()).GetDirectories()
                For Each diSubfolder As DirectoryInfo In diSubfolders
                    Return True
                Next
            Else
                Dim diSubfolders() As DirectoryInfo = New DirectoryInfo(sFolder.Trim()).GetDirectories()
                For Each diSubfolder As DirectoryInfo In diSubfolders
                    Return True
                Next
            End If

        Catch ex As ArgumentNullException
            ' As in the other sError overloads, the text is the default message of the exception
            ' type, not the caught exception's own message.
            sError = New ArgumentNullException().Message
        Catch ex2 As ArgumentException
            sError = New ArgumentException().Message
        Catch ex3 As UnauthorizedAccessException
            sError = New UnauthorizedAccessException().Message
        Catch ex4 As Security.SecurityException
            sError = New Security.SecurityException().Message
        Catch ex5 As PathTooLongException
            sError = New PathTooLongException().Message
        Catch ex6 As IO.IOException
            sError = New IO.IOException().Message
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Ermitteln aller Unterordnernamen
    ''' </summary>
    ''' <param name="sFolder">Ordnerstruktur</param>
    ''' <param name="bSubfolder">Unterordner einlesen?</param>
    ''' <returns>Array mit Unterordnernamen</returns>
    ''' <remarks></remarks>
    Public Shared Function GetDirectoryInDirectory(ByVal sFolder As String, Optional ByVal bSubfolder As Boolean = False) As String()

        ' Starts with sFolder itself, so the recursive result includes the starting folder. The
        ' non-recursive branch replaces this with the direct children only.
        Dim sReturn() As String = New String() {sFolder}
        If bSubfolder Then
            ' The recursive listing is depth-first and lists each folder before its contents: each
            ' child is followed by its whole subtree, because the recursive call returns the child
            ' first. For R with children A and B, where A holds A1, the result is R, A, A1, B. The
            ' empty placeholder from a failed listing is skipped, so an unreadable child keeps its
            ' own entry but adds no descendants.
            For Each sTemp As String In GetDirectoryInDirectory(sFolder)
                If String.IsNullOrEmpty(sTemp) Then Continue For
                Dim sSubDirs() As String = GetDirectoryInDirectory(sTemp, True)
                Dim idx As Integer = sReturn.Length - 1
                If (sSubDirs.Length - 1 >= 0) Then
                    ' Grows the array by exactly sSubDirs.Length and copies the subtree into the
                    ' new tail, starting right after the old last index idx.
                    ReDim Preserve sReturn(sReturn.Length - 1 + sSubDirs.Length - 1 + 1)
                    Array.ConstrainedCopy(sSubDirs, 0, sReturn, idx + 1, sSubDirs.Length - 1 + 1)
                End If
            Next
            Return sReturn
        Else
            Try
                ' Returns the full paths of the direct children only, or an empty array when there
                ' are none.
                sReturn = Directory.GetDirectories(sFolder)
                Return sReturn
            Catch ex As UnauthorizedAccessException
            Catch ex1 As ArgumentNullException
            Catch ex12 As ArgumentOutOfRangeException
            Catch ex13 As ArgumentException
            Catch ex14 As PathTooLongException
            Catch ex4 As DirectoryNotFoundException
            Catch ex5 As IO.IOException
            End Try
        End If
        ' Reached only when the non-recursive listing throws a caught exception. The one-element
        ' empty array is the failure marker that the recursive branch skips.
        ReDim sReturn(0)
        sReturn(0) = ""
        GetDirectoryInDirectory = sReturn
    End Function

    ''' <summary>
    ''' find the parent directory
    ''' </summary>
    ''' <param name="sFolder">directory</param>
    ''' <returns>parent directory</returns>
    ''' <remarks></remarks>
    Public Shared Function GetParentDirectory(ByVal sFolder As String) As String
        ' Returns the parent's full path, for example "C:\a" for "C:\a\b". On a caught exception,
        ' sFolder is returned unchanged.
        Try
            Return Directory.GetParent(sFolder).FullName
        Catch ex As UnauthorizedAccessException
        Catch ex2 As ArgumentNullException
        Catch ex3 As ArgumentException
        Catch ex4 As PathTooLongException
        Catch ex5 As DirectoryNotFoundException
        Catch ex6 As NotSupportedException
        Catch ex7 As IO.IOException
        Catch ex8 As Security.SecurityException
        End Try
        Return sFolder
    End Function

    ''' <summary>
    ''' verschieben eines Ordners
    ''' </summary>
    ''' <param name="sSource">Quellverzeichnis</param>
    ''' <param name="sDestination">Zielverzeichnis</param>
    ''' <param name="bOverwrite">überschreiben?</param>
    ''' <returns>boolean success</returns>
    ''' <remarks></remarks>
    Public Shared Function MoveFolder(ByVal sSource As String, ByVal sDestination As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        ' Without overwrite, a source and destination that differ only in letter case or
        ' surrounding spaces count as the same folder and return True without moving anything.
        If Not bOverwrite Then
            Try
                If sSource.ToLower().Trim = sDestination.ToLower().Trim Then Return True
                ' Directory.Move needs the destination itself to be absent and its parent to
                ' exist, so only the parent is created here, and the CreateFolder result is not
                ' checked. An existing destination makes Directory.Move throw IOException, which
                ' gives False.
                If Not ExistFolder(sDestination) Then
                    CreateFolder(GetParentDirectory(sDestination))
                End If
                Directory.Move(sSource, sDestination)
                Return True
            Catch ex As UnauthorizedAccessException
            Catch ex2 As ArgumentNullException
            Catch ex3 As ArgumentException
            Catch ex4 As PathTooLongException
            Catch ex5 As DirectoryNotFoundException
            Catch ex6 As IO.IOException
            Catch ex7 As Security.SecurityException
            End Try
            Return False
        Else
            'Kopieren und löschen
            Try

                ' With overwrite, the destination is created first, and FileSystem.MoveDirectory
                ' merges the source into it, replacing files of the same name. This branch has no
                ' same-path shortcut.
                If Not Directory.Exists(sDestination) Then
                    CreateFolder(sDestination)
                End If
                FileIO.FileSystem.MoveDirectory(sSource, sDestination, bOverwrite)
                Return True
            Catch ex As UnauthorizedAccessException
            Catch ex2 As ArgumentNullException
            Catch ex3 As ArgumentException
            Catch ex4 As PathTooLongException
            Catch ex5 As DirectoryNotFoundException
            Catch ex6 As InvalidOperationException
            Catch ex7 As NotSupportedException
            Catch ex8 As IO.IOException
            Catch ex9 As Security.SecurityException
            End Try
            Return False
        End If
    End Function

    ''' <summary>
    ''' kopieren eines Ordners
    ''' </summary>
    ''' <param name="sSource">Quellverzeichnis</param>
    ''' <param name="sDestination">Zielverzeichnis</param>
    ''' <param name="bOverwrite">überschreiben?</param>
    ''' <returns>boolean success</returns>
    ''' <remarks></remarks>
    Public Shared Function CopyFolder(ByVal sSource As String, ByVal sDestination As String, Optional ByVal bOverwrite As Boolean = False) As Boolean
        Try

            ' Uses the same same-path shortcut as MoveFolder. The destination is created if
            ' missing, then FileSystem.CopyDirectory copies the tree. With bOverwrite False, an
            ' existing file at the destination makes it throw IOException, which gives False.
            If sSource.ToLower().Trim = sDestination.ToLower().Trim Then Return True
            If Not Directory.Exists(sDestination) Then
                CreateFolder(sDestination)
            End If
            FileIO.FileSystem.CopyDirectory(sSource, sDestination, bOverwrite)
            Return True
        Catch ex As UnauthorizedAccessException
        Catch ex2 As ArgumentNullException
        Catch ex3 As ArgumentException
        Catch ex4 As PathTooLongException
        Catch ex5 As DirectoryNotFoundException
        Catch ex6 As InvalidOperationException
        Catch ex7 As NotSupportedException
        Catch ex8 As IO.IOException
        Catch ex9 As Security.SecurityException
        End Try
        Return False
    End Function

    ''' <summary>
    ''' rename vom ordner
    ''' </summary>
    ''' <param name="sFolder">zu ändernder Ordner</param>
    ''' <param name="sNewName">neuer Ordnername</param>
    ''' <returns>boolean success</returns>
    ''' <remarks></remarks>
    Public Shared Function RenameFolder(ByVal sFolder As String, ByVal sNewName As String) As Boolean
        Try
            ' Only an existing folder is renamed; otherwise the result is False. The new path is
            ' sNewName inside the same parent, so "C:\a\old" with "new" becomes "C:\a\new".
            ' sNewName must be a bare name, because Path.Combine returns a rooted second argument
            ' unchanged.
            If ExistFolder(sFolder) Then
                Dim diFolder As New DirectoryInfo(sFolder)
                diFolder.MoveTo(Path.Combine(diFolder.Parent.FullName, sNewName))
                Return True
            End If
        Catch ex As ArgumentNullException
        Catch ex2 As ArgumentException
        Catch ex3 As DirectoryNotFoundException
        Catch ex4 As IO.IOException
        Catch ex5 As Security.SecurityException
        End Try
        Return False
    End Function

End Class
