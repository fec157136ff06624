Imports System.IO

''' <summary>
''' Self handled logging, allows different loglevels
''' </summary>
''' <remarks></remarks>
Public Class Log
    Implements IDisposable

    ''' <summary>
    ''' Log levels passed as nLogLevel.
    ''' </summary>
    Public Enum eLogtypes
        as_Error = 1
    End Enum

    Private bDisposed As Boolean = False

    Private sFileNameStore As String

    ''' <summary>
    ''' A message is logged only when its level is less than or equal to this value, so a higher
    ''' setting logs more. The default is 1.
    ''' </summary>
    Private nLogLevelStore As Integer

    ''' <summary>
    ''' True writes timestamped blocks through oWriteLog. False writes plain lines through
    ''' oWriteLogLine, which is kept open.
    ''' </summary>
    Private bMultiLogStore As Boolean

    Private oWriteLogLine As ReadWriteLine

    Private oWriteLog As ReadWrite

    'Konstruktor
    ''' <summary>
    ''' Class is automatically initialized (using log file filename.log)
    ''' </summary>
    ''' <remarks>Logfile will be written in the same folder as the executable file</remarks>
    Public Sub New()

        ' The parameterless constructor always uses single-line mode, while the other constructor
        ' defaults to multi-log.
        Me.sFileNameStore = Path.Combine(Directorys.GetBaseDirectory(), Application.ProductName & ".log")
        Me.nLogLevelStore = 1
        Me.bMultiLogStore = False
        Me.oWriteLogLine = New ReadWriteLine
        ' The result of OpenFile is ignored. If opening fails, WriteLine simply returns False.
        Me.oWriteLogLine.OpenFile(Me.sFileNameStore, ReadWriteLine.eFileType.Write_Append)
    End Sub

    'Konstruktor
    ''' <summary>
    ''' Initializing the class
    ''' </summary>
    ''' <param name="sFileName">Full or relative path and filename where the logfile shall be written</param>
    ''' <param name="nLogLevel">Only messages with a lower or equal loglevel will be logged</param>
    ''' <param name="bMultilog">Write a single line or all together in the file</param>
    ''' <remarks>If the filename = null or the folder in the path does not exists, the programm will try to save the 
    ''' logfile in the same folder as the execution file. If this also fails, the logfile will not be written.</remarks>
    Public Sub New(ByVal sFileName As String, _
                   Optional ByVal nLogLevel As Integer = 1, _
                   Optional ByVal bMultilog As Boolean = True)

        If String.IsNullOrWhiteSpace(sFileName) = True Then
            sFileName = Path.Combine(Directorys.GetBaseDirectory(), Application.ProductName & ".log")
        End If

        If Directorys.CreateFolder(Files.GetFileDirectory(sFileName)) = False Then
            ' If the folder cannot be created, the log file keeps its name but moves to the base
            ' directory.
            sFileName = Path.Combine(Directorys.GetBaseDirectory(), Files.GetFileName(sFileName) & Files.GetFileExtension(sFileName))
        End If

        Me.sFileNameStore = sFileName
        Me.nLogLevelStore = nLogLevel
        Me.bMultiLogStore = bMultilog
        ' Only the writer for the chosen mode is created; WriteLog picks it by bMultiLogStore.
        If bMultilog = True Then
            Me.oWriteLog = New ReadWrite(sFileName)
        Else
            Me.oWriteLogLine = New ReadWriteLine
            Me.oWriteLogLine.OpenFile(Me.sFileNameStore, ReadWriteLine.eFileType.Write_Append)
        End If
    End Sub

    'Set Loglevel
    ''' <summary>
    ''' Set the new loglevel (at runtime)
    ''' </summary>
    ''' <param name="nLogLevel">New loglevel to set</param>
    ''' <remarks></remarks>
    Public Sub SetLogLevel(ByVal nLogLevel As Integer)
        Me.nLogLevelStore = nLogLevel
    End Sub

    'Write a Line to a logfile
    ''' <summary>
    ''' Write line into logfile
    ''' </summary>
    ''' <param name="sText">Text to write into the logfile</param>
    ''' <param name="nLogLevel">Loglevel for this text to log</param>
    ''' <returns>Boolean value</returns>
    ''' <remarks></remarks>
    Public Function WriteLog(ByVal sText As String, Optional ByVal nLogLevel As Integer = 1) As Boolean
        Dim bReturn As Boolean

        If nLogLevel <= Me.nLogLevelStore Then
            If Me.oWriteLog IsNot Nothing OrElse Me.oWriteLogLine IsNot Nothing Then
                If Me.bMultiLogStore = True Then
                    ' Each block is the timestamp on its own line, then the text, then a line
                    ' break, for example "<time>" & NewLine & "Disk full" & NewLine.
                    bReturn = Me.oWriteLog.AppendStringToFile(Me.sFileNameStore, DateTime.Now.ToString() & Environment.NewLine & sText & Environment.NewLine)
                Else
                    ' Single-line mode adds no timestamp.
                    bReturn = Me.oWriteLogLine.WriteLine(sText)
                End If
            Else
                bReturn = False
            End If
        Else
            ' A message filtered out by its level counts as success.
            bReturn = True
        End If
        Return bReturn
    End Function

    'Delete a Logfile
    ''' <summary>
    ''' Delete the log file
    ''' </summary>
    ''' <returns>Boolean value</returns>
    ''' <remarks></remarks>
    Public Function DeleteLog() As Boolean

        If Files.DeleteFile(Me.sFileNameStore) = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Free all resources.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not bDisposed Then
            If bDisposing Then
                ' Disposing closes the file that single-line mode held open.
                If Me.oWriteLogLine IsNot Nothing Then Me.oWriteLogLine.Dispose()
                If Me.oWriteLog IsNot Nothing Then Me.oWriteLog.Dispose()
            End If
        End If
        bDisposed = True
    End Sub

    ''' <summary>
    ''' Free all resources.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in Dispose(ByVal bDisposing As Boolean) method
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
