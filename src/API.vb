' Wraps native Windows calls in shared functions that report failure as a plain result instead of
' an error code. The private NativeMethods class holds the P/Invoke declarations, and the public
' members forward to them. GetElevationType opens the process token, reads one integer and closes
' the handle in every case. CompressFile opens the file exclusively and sends the set-compression
' control code with a two-byte format value. The members keep no shared state, so they can be
' called in any order.
Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Calls into the Windows API: window capture protection, UAC elevation type and NTFS file
''' compression. Outside Windows the calls throw (no user32/advapi32/kernel32) and the callers
''' catch it.
''' </summary>
Friend NotInheritable Class API

    ''' <summary>
    ''' Passed through unchanged as the affinity argument; WDA_NONE lifts any protection set
    ''' earlier.
    ''' </summary>
    Public Enum DW_AFFINITY As UInteger
        WDA_NONE = &H0
        WDA_MONITOR = &H1
        WDA_EXCLUDEFROMCAPTURE = &H11
    End Enum

    Private Const TOKEN_QUERY As Integer = &H8
    ''' <summary>
    ''' Token information class for the elevation type; the result is one Integer.
    ''' </summary>
    Private Const TOKEN_ELEVATION_TYPE_CLASS As Integer = 18

    Private NotInheritable Class NativeMethods
        <DllImport("user32.dll", SetLastError:=True)>
        Friend Shared Function SetWindowDisplayAffinity(ByVal hWnd As IntPtr, ByVal dwAffinity As DW_AFFINITY) As Boolean
        End Function

        <DllImport("advapi32.dll", SetLastError:=True)>
        Friend Shared Function OpenProcessToken(ByVal hProcess As IntPtr, ByVal nDesiredAccess As Integer, ByRef hToken As IntPtr) As Boolean
        End Function

        ''' <summary>
        ''' nTokenInformation is ByRef, so the single Integer result is written straight into the
        ''' caller's variable; the length passed must be 4 to match it.
        ''' </summary>
        <DllImport("advapi32.dll", SetLastError:=True)>
        Friend Shared Function GetTokenInformation(ByVal hToken As IntPtr, ByVal nTokenInformationClass As Integer, ByRef nTokenInformation As Integer, ByVal nTokenInformationLength As Integer, ByRef nReturnLength As Integer) As Boolean
        End Function

        <DllImport("kernel32.dll", SetLastError:=True)>
        Friend Shared Function CloseHandle(ByVal hObject As IntPtr) As Boolean
        End Function

        <DllImport("kernel32.dll", SetLastError:=True)>
        Friend Shared Function DeviceIoControl(ByVal hDevice As Microsoft.Win32.SafeHandles.SafeFileHandle, ByVal nIoControlCode As Integer, ByRef nInBuffer As Short, ByVal nInBufferSize As Integer, ByVal pOutBuffer As IntPtr, ByVal nOutBufferSize As Integer, ByRef nBytesReturned As Integer, ByVal pOverlapped As IntPtr) As Boolean
        End Function
    End Class

    Public Shared Function SetWindowDisplayAffinity(ByVal hWnd As IntPtr, ByVal dwAffinity As DW_AFFINITY) As Boolean
        Return NativeMethods.SetWindowDisplayAffinity(hWnd, dwAffinity)
    End Function

    ''' <summary>
    ''' TOKEN_ELEVATION_TYPE of the own process: 1 default (UAC off or standard user), 2 full
    ''' (elevated), 3 limited; 0 when the token cannot be read.
    ''' </summary>
    Public Shared Function GetElevationType() As Integer
        Dim hToken As IntPtr = IntPtr.Zero
        Dim nElevationType As Integer = 0
        Dim nLength As Integer = 0
        ' When the token cannot be opened there is no handle to close, so the function returns at
        ' once.
        If Not NativeMethods.OpenProcessToken(Process.GetCurrentProcess().Handle, TOKEN_QUERY, hToken) Then
            Return 0
        End If
        Try
            If Not NativeMethods.GetTokenInformation(hToken, TOKEN_ELEVATION_TYPE_CLASS, nElevationType, 4, nLength) Then
                Return 0
            End If
        Finally
            ' The Finally closes the token even when GetTokenInformation fails and the Return 0
            ' inside the Try runs.
            NativeMethods.CloseHandle(hToken)
        End Try
        Return nElevationType
    End Function

    Public Shared Function CompressFile(ByVal sFilename As String, ByVal bCompressFile As Boolean) As Boolean
        Dim bResult As Boolean
        Dim nBytesReturned As Integer = 0
        Dim nFsctlSetCompression As Integer = &H9C040
        ' Format values are passed ByRef as Short with a size of 2, matching the two-byte input
        ' the control code takes.
        Dim nCompressionFormatDefault As Short = 1
        Dim nCompressionFormatNone As Short = 0
        Dim nInvalidHandle As Integer = -1
        Try
            ' FileShare.None makes the open throw when another process holds the file; the Catch
            ' turns that into False.
            Using oFileStream As FileStream = File.Open(sFilename, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                If oFileStream.SafeFileHandle.DangerousGetHandle() = New IntPtr(nInvalidHandle) Then
                    Return False
                End If
                If bCompressFile Then
                    bResult = NativeMethods.DeviceIoControl(oFileStream.SafeFileHandle, nFsctlSetCompression, nCompressionFormatDefault, 2, IntPtr.Zero, 0, nBytesReturned, IntPtr.Zero)
                Else
                    bResult = NativeMethods.DeviceIoControl(oFileStream.SafeFileHandle, nFsctlSetCompression, nCompressionFormatNone, 2, IntPtr.Zero, 0, nBytesReturned, IntPtr.Zero)
                End If
            End Using
        Catch ex As Exception
            Return False
        End Try
        ' True only when DeviceIoControl accepted the request.
        Return bResult
    End Function

End Class
