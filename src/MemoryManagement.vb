''' <summary>
''' This class is just a friendly class to handle the GC and
''' memory operations for you.
''' </summary>
Friend NotInheritable Class MemoryManagement

#Region "Constructor(s)"

  ''' <summary>
  ''' Private constructor so the class is never instantiated; only its shared methods are used.
  ''' </summary>
  Private Sub New()
    MyBase.New()
  End Sub

#End Region

#Region "Method(s)"

  ''' <summary>
  ''' Flush the memory
  ''' </summary>
  Public Shared Sub FlushMemory()
    ' Are we using 4 byte addresses (32bit machine)?
    If IntPtr.Size = 4 Then
      ' Let's clean up
      GC.Collect()
      ' Waiting for finalizers lets the memory they release be freed before the working set is
      ' trimmed.
      GC.WaitForPendingFinalizers()
      If Environment.OSVersion.Platform <> PlatformID.Unix Then
        ' So far as we know at the moment, mono doesn't implement this method.
        ' We are using it under Win32 machines only
        Using p As Process = Process.GetCurrentProcess()
          ' Setting the maximum working set down to the minimum makes Windows trim the pages held
          ' by this process.
          p.MaxWorkingSet = p.MinWorkingSet
        End Using
      End If
    ElseIf GC.MaxGeneration > 1 Then
      ' We'll consider it to be 64bit or superior...
      ' Let's clean up
      GC.Collect(1)
      ' Only generations 0 and 1 are collected on this branch.
      GC.WaitForPendingFinalizers()
      If Environment.OSVersion.Platform <> PlatformID.Unix Then
        ' So far as we know at the moment, mono doesn't implement this method.
        ' We are able to use it under Win32 machines only
        Using p As Process = Process.GetCurrentProcess()
          p.MaxWorkingSet = p.MinWorkingSet
        End Using
      End If
    End If
  End Sub ' End Sub Flush
  ''' <summary>
  ''' Make the cache clean in all area processes
  ''' </summary>
  Public Shared Sub FlushMemoryAll()
    ' Let's clean up
    GC.Collect()
    GC.WaitForPendingFinalizers()
    If Environment.OSVersion.Platform = PlatformID.Win32NT Then
      ' Processes that deny access or exit during the loop throw, and the empty Catch skips them.
      For Each prs As Process In Process.GetProcesses()
        Try
          If Environment.OSVersion.Platform <> PlatformID.Unix Then
            prs.MaxWorkingSet = prs.MinWorkingSet
          End If
        Catch
        Finally
          prs.Dispose()
        End Try
      Next
    End If
  End Sub ' End Sub FlushMemoryAll

#End Region

End Class ' End Class MemoryManagement
