Imports System.IO

''' <summary>
''' Writing a line in a file
''' </summary>
''' <remarks></remarks>
Public Class ReadWriteLine
    Implements IDisposable

    Private bDisposed As Boolean = False

    Private oStreamReader As StreamReader

    Private oStreamWriter As StreamWriter

    ''' <summary>
    ''' Starts as Closed and selects which stream CloseFile closes, so it must always match the
    ''' stream that was last opened.
    ''' </summary>
    Private tTypeStore As eFileType = eFileType.Closed

    Private sFileNameStore As String

    ''' <summary>
    ''' True while nothing has been written, so the first line gets no leading line break and no
    ''' line ever gets a trailing one.
    ''' </summary>
    Private bEmpty As Boolean

    ''' <summary>
    ''' Encoding.Default is the system ANSI code page on .NET Framework. Set CodePage before
    ''' OpenFile, because a stream that is already open keeps its encoding.
    ''' </summary>
    Private oCodePage As System.Text.Encoding = Text.Encoding.Default

    ''' <summary>
    ''' Codepage (utf-8, ascii ...)
    ''' </summary>
    Public Property CodePage As System.Text.Encoding
        Get
            Return Me.oCodePage
        End Get
        Set(value As System.Text.Encoding)
            Me.oCodePage = value
        End Set
    End Property

    ''' <summary>
    ''' Open a file
    ''' </summary>
    ''' <param name="sFileName">Path and filename to open</param>
    ''' <param name="tType">Typ of file oppenung</param>
    ''' <returns>boolean</returns>
    ''' <remarks></remarks>
    Public Function OpenFile(ByVal sFileName As String, ByVal tType As eFileType) As Boolean
        Dim bReturn As Boolean

        ' Check for valid Filename
        If String.IsNullOrWhiteSpace(sFileName) = True Then
            ' An invalid name returns False before any state changes, so a file that is already
            ' open stays open.
            Return False
        End If
        ' check filename for forbidden characters
        If Files.CheckFilenameAndPath(sFileName) = False Then
            Return False
        End If
        Try
            ' Save filename in store
            Me.sFileNameStore = sFileName

            ' Close a open file
            If Me.tTypeStore <> eFileType.Closed Then
                ' Try to close the file
                Me.CloseFile()
            Else
                ' If a file was open, CloseFile has already reset bEmpty, so both branches start
                ' the new file as empty.
                Me.bEmpty = True
            End If

            ' Save new tType
            Me.tTypeStore = tType

            ' open new file
            Select Case tType

                Case eFileType.Write_New
                    ' Create new directory
                    If Directorys.ExistFolder(Files.GetFileDirectory(sFileName)) = False Then
                        IO.Directory.CreateDirectory(Files.GetFileDirectory(sFileName))
                    End If
                    ' deletefile if exists
                    If Files.ExistFile(sFileName) = True Then
                        Files.DeleteFile(sFileName)
                    End If
                    ' Append mode on a file that was just deleted gives an empty file, so
                    ' Write_New always starts from zero length.
                    Me.oStreamWriter = New StreamWriter(sFileName, True, Me.oCodePage)

                Case eFileType.Write_Append
                    If Files.ExistFile(sFileName) = True Then
                        ' An existing file, even one of zero length, counts as non-empty, so the
                        ' first new line is preceded by a line break.
                        Me.bEmpty = False
                    End If
                    Me.oStreamWriter = New StreamWriter(sFileName, True, Me.oCodePage)

                Case eFileType.Closed
                    ' Nothing is opened, any previously open file has already been closed.
                Case Else
                    ' Every other type opens a reader.
                    Me.oStreamReader = New StreamReader(sFileName, oCodePage)
            End Select

            bReturn = True
        Catch ex As ArgumentOutOfRangeException
            bReturn = False
        Catch ex As ArgumentNullException
            bReturn = False
        Catch ex As ArgumentException
            bReturn = False
        Catch ex As IO.IOException
            bReturn = False
        Catch ex As System.ObjectDisposedException
            bReturn = False
        Catch ex As NotSupportedException
            bReturn = False
        Catch ex As UnauthorizedAccessException
            bReturn = False
        End Try
        Return bReturn
    End Function

    ''' <summary>
    ''' Read only one line from the file
    ''' </summary>
    ''' <returns>Line as string, null if error</returns>
    ''' <remarks>Open a file first!</remarks>
    Public Function ReadLine() As String

        Try
            If Me.oStreamReader IsNot Nothing Then
                ' Returns Nothing at the end of the file, which is the same result as on an error.
                Return Me.oStreamReader.ReadLine()
            End If
        Catch ex As OutOfMemoryException

        Catch ex As IOException

        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Write only one line to the file
    ''' </summary>
    ''' <param name="sLine">Line to write in file</param>
    ''' <returns>boolean</returns>
    ''' <remarks>Open a file first!</remarks>
    Public Function WriteLine(ByVal sLine As String) As Boolean

        Try
            If Me.oStreamWriter IsNot Nothing Then
                If Me.bEmpty = True Then
                    Me.oStreamWriter.Write(sLine)
                    Me.bEmpty = False
                Else
                    ' The separator goes before each line, so WriteLine("a") and then
                    ' WriteLine("b") give "a" & NewLine & "b" with no final line break.
                    Me.oStreamWriter.Write(Environment.NewLine & sLine)
                End If
                ' Flushing after each line puts the text on disk even if the object is never
                ' closed or disposed.
                Me.oStreamWriter.Flush()
                Return True
            End If
        Catch ex As ArgumentOutOfRangeException
            ' ignore
        Catch ex As ArgumentNullException
            ' ignore
        Catch ex As ArgumentException
            ' ignore
        Catch ex As IO.IOException
            ' ignore
        Catch ex As ObjectDisposedException
            ' ignore
        Catch ex As NotSupportedException
            ' ignore
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Delete a file (if forkated)
    ''' </summary>
    ''' <returns>boolean</returns>
    ''' <remarks>The open file will be closed first</remarks>
    Public Function DeleteFile() As Boolean

        Me.CloseFile()
        Return Files.DeleteFile(Me.sFileNameStore)
    End Function

    ''' <summary>
    ''' Find out the count of lines in a file
    ''' </summary>
    ''' <param name="sFileName">Filename to check counts of lines</param>
    ''' <returns>Count of lines, -1 if error</returns>
    ''' <remarks></remarks>
    Public Shared Function CountLines(ByVal sFileName As String) As Integer
        Dim nCount As Integer = 0

        Using oReadWrite As New ReadWrite(sFileName)
            Try
                ' Characters &HB are turned into &HA so both break lines. The count is the number
                ' of separators plus one, so "a" & vbLf & "b" & vbLf gives 3 and an empty file
                ' gives 1.
                Dim saLines As String() = oReadWrite.ReadFileToString.Replace(Convert.ToChar(&HB), Convert.ToChar(&HA)).Split(Convert.ToChar(&HA))
                nCount = saLines.Length
            Catch ex As ArgumentOutOfRangeException
                Return -1
            Catch ex As ArgumentNullException
                Return -1
            Catch ex As ArgumentException
                Return -1
            End Try
        End Using
        Return nCount
    End Function

    ''' <summary>
    ''' Close the open file
    ''' </summary>
    ''' <returns>boolean</returns>
    ''' <remarks>If tType = filetype.closed, no file will be closeing. Close the file two call the function again with tTtype = filetype.closed</remarks>
    Public Function CloseFile() As Boolean

        Try

            ' close filehandle
            Select Case Me.tTypeStore
                Case eFileType.Write_New, eFileType.Write_Append
                    If Me.oStreamWriter IsNot Nothing Then
                        ' Flushing before Close makes sure buffered text is written.
                        Me.oStreamWriter.Flush()
                        Me.oStreamWriter.Close()
                    End If

                Case eFileType.Closed
                    ' Nothing happen
                Case Else
                    If Me.oStreamReader IsNot Nothing Then
                        Me.oStreamReader.Close()
                    End If
            End Select
            ' The state is reset only when the close succeeds. After an exception the type is
            ' unchanged and False is returned.
            Me.tTypeStore = eFileType.Closed
            Me.bEmpty = True
            Return True
        Catch ex As ObjectDisposedException
            ' ignore
        Catch ex As System.Text.EncoderFallbackException
            ' ignore
        Catch ex As IO.IOException
            ' ignore
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Free all resources
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not bDisposed Then
            If bDisposing Then
                ' Closes both streams whatever tTypeStore holds, because a reader and a writer may
                ' both have been created over time.
                If Me.oStreamWriter IsNot Nothing Then Me.oStreamWriter.Close()
                If Me.oStreamReader IsNot Nothing Then Me.oStreamReader.Close()
            End If
        End If
        bDisposed = True
    End Sub

    ''' <summary>
    ''' Free all resources
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(ByVal bDisposing As Boolean) method
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Public Enum eFileType
        Read
        Write_New
        Write_Append
        ''' <summary>
        ''' Marks that no file is open. CloseFile does nothing in this state.
        ''' </summary>
        Closed
    End Enum

End Class
