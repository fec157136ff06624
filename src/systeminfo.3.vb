Imports System.Runtime.InteropServices
Imports System.Management
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Security.AccessControl
Imports System.IO.Ports
Imports Controls1
Imports System.Diagnostics

Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form
    Private tConnection As DB_Connection = New DB_Connection()
    Private oLanguage As Language = New Language
    Public Sub New(ByVal nVersion As Integer, Optional ByVal sLicenseString As String = "", Optional ByVal nStyle As Integer = 0)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Style is assigned before FormChangeLanguage runs, so it is already set during that call.
        oLanguage.Style = nStyle 'Standard Systemstyle
        oLanguage.FormChangeLanguage(Me, "")
        Me.nVersion = nVersion
        sLicense = sLicenseString
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    ''' <summary>
    ''' Without a version, the database details are limited: the current database and user frames
    ''' stay hidden, and nVersion is 0.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.FormChangeLanguage(Me, "")
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        frDatabase.Height = 435
        frActualDatabase.Visible = False
        frDatabaseUser.Visible = False
        nVersion = 0
        Me.MinimizeBox = True
    End Sub
    ''' <summary>
    ''' Hidden keeps the designer from writing this property into InitializeComponent.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ExtendedCommandLine() As String
    Private Sub Systeminfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' dtTimer never writes these fields, so they are hidden together with their labels.
        dfFragmentedBytes.Visible = False
        dfHeapSizeBytes.Visible = False
        dfPromotedBytes.Visible = False
        dfFinalizationPendingCount.Visible = False

        lbFragmentedBytes.Visible = False
        lbHeapSizeBytes.Visible = False
        lbPromotedBytes.Visible = False
        lbFinalizationPendingCount.Visible = False

        dtTimerStart.Enabled = True
        dtTimerStart.Start()

    End Sub

    Private Sub DtTimerStart_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtTimerStart.Tick
        ' Stop first so the tick runs only once. Each worker below throws on RunWorkerAsync if it
        ' is still busy from an earlier start. Because this is a forms timer, the tick only runs
        ' after Load has returned.
        dtTimerStart.Stop()
        dtTimerStart.Enabled = False
        Try
            ' The build part of the version is added as days and the revision part as seconds
            ' times two. For example, 1.0.5000.21600 adds 5000 days and 43200 seconds, which is 12
            ' hours. With fewer than four parts, the index fails and dtDate keeps its earlier
            ' value.
            dtDate = dtDate.AddDays(CDbl(Application.ProductVersion.Split("."c)(2)))
            dtDate = dtDate.AddSeconds(CDbl(Application.ProductVersion.Split("."c)(3)) * 2)
        Catch
        End Try
        ' The name is compared trimmed and in lower case. For "systeminformation" the title shows
        ' only the version and date.
        If Not Application.ProductName.Trim.ToLower = "systeminformation" Then
            Me.Text = Me.Text & " " & Application.ProductName & " " & Application.ProductVersion.ToString & " (" & dtDate.ToShortDateString & ")"
        Else
            Me.Text = Me.Text & " " & Application.ProductVersion.ToString & " (" & dtDate.ToShortDateString & ")"
        End If

        sStoreText = frPrinterStat.Text
        sStoreText2 = frPrintOptions.Text
        sStoreText3 = frPrinterPaperSetting.Text
        Dim x As Integer
        Dim i As Object
        Try
            x = 0
            coPrinter.Items.AddRange(PrintFunctions.GetPrinterList.ToArray)
            dfDefaultPrinter.Text = PrintFunctions.GetDefaultPrinter
            ' x counts in step with the items, so it holds the index of the matching entry.
            For Each i In coPrinter.Items
                If CStr(i) = dfDefaultPrinter.Text Then
                    coPrinter.SelectedIndex = x
                    Exit For
                End If
                x += 1
            Next i
            ' When the default printer was found, x already holds its index. When it was not
            ' found, x equals the item count, and the assignment throws into the empty Catch.
            coPrinter.SelectedIndex = x
        Catch
        End Try

        InitModules()
        InitThreads()
        InitHandles()
        ' Each worker is started exactly once here. They run in parallel, in no fixed order.
        bgwGenerally.RunWorkerAsync()
        bgwHardware.RunWorkerAsync()
        bgwCulture.RunWorkerAsync()
        bgwGrapic.RunWorkerAsync()
        bgwNetwork.RunWorkerAsync()
        ' The connection object reaches the worker as DoWorkEventArgs.Argument.
        bgwDatabase.RunWorkerAsync(tConnection)

    End Sub
    Private Sub pbModules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbModules.Click
        InitModules()
    End Sub

    Private Sub pbThreads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbThreads.Click
        InitThreads()
    End Sub

    Private Sub pbHandle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbHandle.Click
        InitThreads()
        InitHandles()
    End Sub

    Private Sub dtTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dtTimer.Tick
        ' dtTimer can fire again while the last update is still running. Starting a busy
        ' BackgroundWorker throws, so that tick is skipped.
        If Not bgwUpdate.IsBusy Then
            ' bUpdateUSBVol is a Boolean, so the worker gets the value it had at this moment.
            ' Later changes do not reach a running update.
            bgwUpdate.RunWorkerAsync(bUpdateUSBVol)
        End If
        ' Hard-coded tab index. The process figures are only queried while that tab is showing.
        ' Reordering the tabs changes which page this is.
        If tbMain.SelectedIndex = 7 Then

            dfMaxGeneration.Text = System.GC.MaxGeneration.ToString
            ' False means no collection is forced, so the timer does not itself start a garbage
            ' collection.
            dfTotalMemory.Text = Functions.DiskSizeI(System.GC.GetTotalMemory(False))
            dfCountGen0.Text = System.GC.CollectionCount(0).ToString
            ' CollectionCount is only asked for generations up to MaxGeneration. With fewer
            ' generations, those fields keep their old text.
            If System.GC.MaxGeneration > 0 Then
                dfCountGen1.Text = System.GC.CollectionCount(1).ToString
            End If
            If System.GC.MaxGeneration > 1 Then
                dfCountGen2.Text = System.GC.CollectionCount(2).ToString
            End If
            ' Each GetCurrentProcess call returns a fresh Process object, so every field reads
            ' current values.
            dfProcessName.Text = Process.GetCurrentProcess.ProcessName
            dfId.Text = Process.GetCurrentProcess.Id.ToString
            dfSessionId.Text = Process.GetCurrentProcess.SessionId.ToString
            dfStartTime.Text = Process.GetCurrentProcess.StartTime.ToString
            dfTotalProcessorTime.Text = Process.GetCurrentProcess.TotalProcessorTime.ToString
            dfModules.Text = Process.GetCurrentProcess.Modules.Count.ToString
            dfHandleCount.Text = Process.GetCurrentProcess.HandleCount.ToString
            dfThreads.Text = Process.GetCurrentProcess.Threads.Count.ToString
            dfPriorityClass.Text = Process.GetCurrentProcess.PriorityClass.ToString
            cbPriorityBoostEnabled.Checked = Process.GetCurrentProcess.PriorityBoostEnabled
            dfUserProcessorTime.Text = Process.GetCurrentProcess.UserProcessorTime.ToString
            dfWorkingSet.Text = Functions.DiskSizeI(Process.GetCurrentProcess.WorkingSet64)
            dfWorkingSetMax.Text = Functions.DiskSizeI(Process.GetCurrentProcess.PeakWorkingSet64)
            dfVirtualMemorySize.Text = Functions.DiskSizeI(Process.GetCurrentProcess.VirtualMemorySize64)
            dfVirtualMemorySizeMax.Text = Functions.DiskSizeI(Process.GetCurrentProcess.PeakVirtualMemorySize64)
            dfPrivateMemorySize.Text = Functions.DiskSizeI(Process.GetCurrentProcess.PrivateMemorySize64)
            dfPagedMemorySize.Text = Functions.DiskSizeI(Process.GetCurrentProcess.PagedMemorySize64)
            dfPagedMemorySizeMax.Text = Functions.DiskSizeI(Process.GetCurrentProcess.PeakPagedMemorySize64)
            dfNonpagedSystemMemorySize.Text = Functions.DiskSizeI(Process.GetCurrentProcess.NonpagedSystemMemorySize64)
            dfPagedSystemMemorySize.Text = Functions.DiskSizeI(Process.GetCurrentProcess.PagedSystemMemorySize64)
            dfWorkingSetMin.Text = Functions.DiskSizeI(CInt(Process.GetCurrentProcess.MinWorkingSet))
            dfMaxWorkingSet.Text = Functions.DiskSizeI(CInt(Process.GetCurrentProcess.MaxWorkingSet))
        End If
    End Sub

    Private Sub dtTimer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dtTimer2.Tick
        ' The clock speed is only polled while tab 1 is selected.
        If tbMain.SelectedIndex = 1 Then
            Try
                Dim oResults As New List(Of Object)
                Dim oProcessorParameter As Functions.tProcessorParam

                oResults = Functions.GetCurrentClockSpeed()
                Try
                    ' With no selection SelectedIndex is -1, so the lookup fails and the shown
                    ' speed stays as it was.
                    oProcessorParameter = oResults(coCurrentClockSpeed.SelectedIndex)
                    ' The text is only written when it changed, which avoids a Refresh on every
                    ' tick. A value of 2400 gives "2400 MHz".
                    If coCurrentClockSpeed.Text <> oProcessorParameter.ToString + " MHz" Then
                        coCurrentClockSpeed.Text = oProcessorParameter.ToString + " MHz"
                        coCurrentClockSpeed.Refresh()
                    End If
                Catch
                End Try
            Catch
            End Try
        End If
    End Sub

    Private Sub coProcessorName_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If Not bChange Then
            bChange = False
            Try
                ' The processor combo boxes are parallel lists. The same index in each one refers
                ' to the same processor. If any list is shorter, the assignments stop at the
                ' failing line.
                coProcessorId.Text = coProcessorId.Items(coProcessorName.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coProcessorName.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coProcessorName.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorName.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorName.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorName.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub

    Private Sub coProcessorId_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bChange Then
            ' Setting Text on the other combo boxes can raise their SelectedIndexChanged. With
            ' bChange False, those handlers do nothing until the flag is set back below.
            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coProcessorId.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coProcessorId.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coProcessorId.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorId.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorId.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorId.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub

    Private Sub coProcessorDescription_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bChange Then
            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coProcessorDescription.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coProcessorDescription.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coProcessorDescription.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorDescription.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorDescription.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorDescription.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub

    Private Sub coProcessorManufacturer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bChange Then
            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coProcessorManufacturer.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coProcessorManufacturer.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coProcessorManufacturer.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coProcessorManufacturer.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coProcessorManufacturer.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorManufacturer.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub

    Private Sub coSocketDesignation_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bChange Then
            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coSocketDesignation.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coSocketDesignation.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coSocketDesignation.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coSocketDesignation.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coSocketDesignation.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coSocketDesignation.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub

    Private Sub coMaxClockSpeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bChange Then
            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coMaxClockSpeed.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coMaxClockSpeed.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coMaxClockSpeed.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coMaxClockSpeed.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coMaxClockSpeed.SelectedIndex).ToString
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coMaxClockSpeed.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub

    Private Sub coCurrentClockSpeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If bChange Then
            bChange = False
            Try
                coProcessorName.Text = coProcessorName.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coProcessorId.Text = coProcessorId.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coProcessorDescription.Text = coProcessorDescription.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coProcessorManufacturer.Text = coProcessorManufacturer.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coSocketDesignation.Text = coSocketDesignation.Items(coCurrentClockSpeed.SelectedIndex).ToString
                coMaxClockSpeed.Text = coMaxClockSpeed.Items(coCurrentClockSpeed.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub

    Private Sub coNAAdapterType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNAAdapterType.SelectedIndexChanged
        If bChange Then
            ' Same guard as for the processor lists. The adapter combo boxes share one index per
            ' adapter.
            bChange = False
            Try
                coNAIPAddress.Text = coNAIPAddress.Items(coNAAdapterType.SelectedIndex).ToString
                coNAMACAddress.Text = coNAMACAddress.Items(coNAAdapterType.SelectedIndex).ToString
                coNAManufacturer.Text = coNAManufacturer.Items(coNAAdapterType.SelectedIndex).ToString
                coNAProductName.Text = coNAProductName.Items(coNAAdapterType.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub


End Class
