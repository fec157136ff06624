Imports Microsoft.Win32
Imports System.Drawing.Printing

Public Class PrintFunctions

    ''' <summary>
    ''' get default printer of the current user
    ''' </summary>
    ''' <returns>name of default printer</returns>
    Public Shared Function GetDefaultPrinter() As String
        ' The registry value wins; PrinterSettings is asked only when it is empty or whitespace,
        ' and any exception there yields an empty string.
        GetDefaultPrinter = GetDefaultPrinterRegistry()
        If String.IsNullOrWhiteSpace(GetDefaultPrinter) Then
            Try
                GetDefaultPrinter = New Drawing.Printing.PrinterSettings().PrinterName
            Catch
                GetDefaultPrinter = ""
            End Try
        End If
    End Function

    ''' <summary>
    ''' get default printer of current user in Registry
    ''' </summary>
    ''' <returns>name of default printer</returns>
    Public Shared Function GetDefaultPrinterRegistry() As String
        ' Stays empty when the key or the Device value is missing.
        Dim sRet As String = ""
        Dim pKey As Microsoft.Win32.RegistryKey = _
            Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\Windows", False)
        If Not pKey Is Nothing AndAlso Not pKey.GetValue("Device") Is Nothing Then
            sRet = pKey.GetValue("Device").ToString()
            ' Device holds the name followed by comma-separated fields, e.g.
            ' "Office,winspool,Ne01:" gives "Office".
            If sRet.Contains(",") Then
                sRet = sRet.Split(",")(0)
            End If
        End If
        If Not pKey Is Nothing Then pKey.Close()
        Return sRet
    End Function

    ''' <summary>
    ''' get printers of the current user
    ''' </summary>
    ''' <returns>list with names of printers</returns>
    ''' <remarks>if nothing found then use framework-settings </remarks>
    Public Shared Function GetPrinterList() As List(Of String)
        GetPrinterList = GetPrinterListRegistry()
        ' Installed printers are added only when the registry gave no names.
        If GetPrinterList.Count = 0 Then
            For Each sPrinter As String In PrinterSettings.InstalledPrinters
                GetPrinterList.Add(sPrinter)
            Next
        End If
    End Function

    ''' <summary>
    ''' get printers of current user in Registry
    ''' </summary>
    ''' <returns>Enumeration with names of printers</returns>
    Public Shared Function GetPrinterListRegistry() As List(Of String)
        Dim oRet As New List(Of String)
        Dim pKey As Microsoft.Win32.RegistryKey = _
            Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\PrinterPorts", False)
        ' The machine-wide key is read only when the user key is missing, not when it exists
        ' without values.
        If Not pKey Is Nothing Then
            For Each sPrinter As String In pKey.GetValueNames()
                oRet.Add(sPrinter)
            Next
            pKey.Close()
        Else
            pKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Print\Printers", False)
            If Not pKey Is Nothing Then
                For Each sPrinter As String In pKey.GetSubKeyNames()
                    oRet.Add(sPrinter)
                Next
                pKey.Close()
            End If
        End If
        Return oRet
    End Function

    ''' <summary>
    ''' get printer by name
    ''' </summary>
    ''' <param name="sPrinterName"></param>
    ''' <returns>printer-settings if printer found or nothing</returns>
    Public Shared Function GetPrinterSetting(ByVal sPrinterName As String) As PrinterSettings
        Try
            Dim oPrinterSettings As New PrinterSettings
            oPrinterSettings.PrinterName = sPrinterName
            ' An unknown name leaves IsValid false; that case and any exception both return
            ' Nothing.
            If oPrinterSettings.IsValid Then
                Return oPrinterSettings
            End If
        Catch
        End Try
        Return Nothing
    End Function

End Class
