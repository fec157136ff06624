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
    ''' <summary>
    ''' The language switch runs right after InitializeComponent, so every designer-created control
    ''' already exists when its text is changed. nVersion and sLicense are assigned only after that
    ''' call, so during it they still hold their earlier values. Unlike the parameterless
    ''' constructor, this one leaves the database frames and MinimizeBox as the designer set them.
    ''' </summary>
    Public Sub New(ByVal nVersion As Integer, Optional ByVal sLicenseString As String = "", Optional ByVal nStyle As Integer = 0)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Style is assigned before FormChangeLanguage runs, so it is already set during that call.
        oLanguage.Style = nStyle 'Standard Systemstyle
        oLanguage.FormChangeLanguage(Me, "")
        Me.nVersion = nVersion
        ' sLicense is read only by mnuAbout_Click, and only when no about form is set. It then
        ' appears on its own line under the product name and version.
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
        ' With these two frames hidden, the database tab shows only frDatabase, at the fixed
        ' height set just above.
        frActualDatabase.Visible = False
        frDatabaseUser.Visible = False
        nVersion = 0
        ' Only this constructor sets MinimizeBox. The versioned constructor keeps whatever the
        ' designer chose.
        Me.MinimizeBox = True
    End Sub
    ''' <summary>
    ''' Hidden keeps the designer from writing this property into InitializeComponent.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ExtendedCommandLine() As String
    ''' <summary>
    ''' Load gathers no data itself. It hides four unused process fields and arms dtTimerStart, and
    ''' that timer's single tick fills the form.
    ''' </summary>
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

        ' Setting Enabled and calling Start both start a forms timer. Doing both leaves it running
        ' whatever the designer set.
        dtTimerStart.Enabled = True
        dtTimerStart.Start()

    End Sub

    ''' <summary>
    ''' Fills the form in one pass. It builds the title from the product version and a date derived
    ''' from it, and fills and selects the printer list. It reads modules, threads and windows on
    ''' the UI thread, then starts six background workers. Their results come back in their
    ''' RunWorkerCompleted handlers, on the UI thread.
    ''' </summary>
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
            ' For example, a title "Systeminfo" with product "Tool" and version 1.0.5000.21600
            ' becomes "Systeminfo Tool 1.0.5000.21600 (short date)". The date format follows the
            ' current culture.
            Me.Text = Me.Text & " " & Application.ProductName & " " & Application.ProductVersion & " (" & dtDate.ToShortDateString & ")"
        Else
            Me.Text = Me.Text & " " & Application.ProductVersion & " (" & dtDate.ToShortDateString & ")"
        End If

        ' The three frame captions are saved before any printer name is added.
        ' bgwPrinter_RunWorkerCompleted rebuilds each caption from these saved texts plus the
        ' current printer, so the name is replaced on every printer change rather than appended
        ' again.
        sStoreText = frPrinterStat.Text
        sStoreText2 = frPrintOptions.Text
        sStoreText3 = frPrinterPaperSetting.Text
        Dim x As Integer
        Dim i As Object
        Try
            x = 0
            ' Adding the items does not select one, so no printer query starts yet. If
            ' GetPrinterList or GetDefaultPrinter throws, the Catch also skips the selection
            ' below, and the list stays unselected.
            coPrinter.Items.AddRange(PrintFunctions.GetPrinterList.ToArray)
            dfDefaultPrinter.Text = PrintFunctions.GetDefaultPrinter
            ' x counts in step with the items, so it holds the index of the matching entry.
            For Each i In coPrinter.Items
                ' The match is an exact string comparison with the name GetDefaultPrinter
                ' returned, so a difference in case or spacing counts as not found.
                If CStr(i) = dfDefaultPrinter.Text Then
                    ' Selecting an entry raises coPrinter_SelectedIndexChanged, which starts
                    ' bgwPrinter for that printer. That handler checks IsBusy, so setting the
                    ' index again after the loop starts no second query while the first runs.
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

        ' These three fill combo boxes directly, so they run here on the UI thread and not in a
        ' worker. InitHandles enumerates the threads of the process itself, independently of
        ' InitThreads.
        InitModules()
        InitThreads()
        InitHandles()
        ' Each worker is started exactly once here. They run in parallel, in no fixed order.
        bgwGenerally.RunWorkerAsync()
        bgwHardware.RunWorkerAsync()
        bgwCulture.RunWorkerAsync()
        bgwGrapic.RunWorkerAsync()
        ' The network worker's completion handler starts bgwIp. The IPv4 and IPv6 fields are
        ' therefore filled only after the adapter lists.
        bgwNetwork.RunWorkerAsync()
        ' The connection object reaches the worker as DoWorkEventArgs.Argument.
        bgwDatabase.RunWorkerAsync(tConnection)

    End Sub
    ''' <summary>
    ''' Reads the module list of the current process again on demand.
    ''' </summary>
    Private Sub pbModules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbModules.Click
        InitModules()
    End Sub

    Private Sub pbThreads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbThreads.Click
        InitThreads()
    End Sub

    ''' <summary>
    ''' Refreshes the thread list as well, so both lists show the same moment. InitHandles does not
    ''' use coThreads; it reads the threads of the process on its own.
    ''' </summary>
    Private Sub pbHandle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbHandle.Click
        InitThreads()
        InitHandles()
    End Sub

    ''' <summary>
    ''' Each tick does two jobs. Free memory, power state and an optional drive rescan go to
    ''' bgwUpdate. The garbage collector and process figures are read right here on the UI thread,
    ''' and only for the page at that index.
    ''' </summary>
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
            ' These counts overwrite the values InitModules and InitThreads wrote. On this tab the
            ' counts follow the live process, while the combo lists keep the state of their last
            ' refresh.
            dfModules.Text = Process.GetCurrentProcess.Modules.Count.ToString
            ' This is the operating system's handle count for the process. It is not the number of
            ' window entries in coHandle.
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
            ' The working set limits exist only on Windows; elsewhere both fields stay empty.
            Try
                dfWorkingSetMin.Text = Functions.DiskSizeI(CInt(Process.GetCurrentProcess.MinWorkingSet))
                dfMaxWorkingSet.Text = Functions.DiskSizeI(CInt(Process.GetCurrentProcess.MaxWorkingSet))
            Catch
            End Try
        End If
    End Sub

    Private Sub dtTimer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dtTimer2.Tick
        ' The clock speed is only polled while tab 1 is selected.
        If tbMain.SelectedIndex = 1 Then
            Try
                Dim oResults As New List(Of Object)
                Dim oProcessorParameter As Functions.tProcessorParam

                ' The index of coCurrentClockSpeed picks the entry, so the list is expected to
                ' hold one value per processor, in the same order as the combo's items.
                oResults = Functions.GetCurrentClockSpeed()
                Try
                    ' With no selection SelectedIndex is -1, so the lookup fails and the shown
                    ' speed stays as it was.
                    oProcessorParameter = oResults(coCurrentClockSpeed.SelectedIndex)
                    ' The text is only written when it changed, which avoids a Refresh on every
                    ' tick. A value of 2400 gives "2400 MHz".
                    If coCurrentClockSpeed.Text <> oProcessorParameter.ToString + " MHz" Then
                        coCurrentClockSpeed.Text = oProcessorParameter.ToString + " MHz"
                        ' Refresh repaints the box at once instead of waiting for the next paint
                        ' message.
                        coCurrentClockSpeed.Refresh()
                    End If
                Catch
                End Try
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keeps the six processor combo boxes in step. The index chosen here is applied to the other
    ''' five by setting each box's Text to its item at that index.
    ''' </summary>
    Private Sub coProcessorName_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorName.SelectedIndexChanged
        ' bChange is also False while ApplyValues fills these boxes. Loading a worker result
        ' therefore does not cascade through the processor handlers.
        If bChange Then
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
                ' dtTimer2 later rewrites this box's text with the live speed polled for its own
                ' SelectedIndex, so the value shown here can change on the next tick.
                coCurrentClockSpeed.Text = coCurrentClockSpeed.Items(coProcessorName.SelectedIndex).ToString
            Catch
            End Try
            ' The flag is set back even after a failed lookup, because the empty Catch swallows
            ' the error before this line is reached.
            bChange = True
        End If
    End Sub

    ''' <summary>
    ''' Same synchronisation as the name box, driven by the index chosen in the id box.
    ''' </summary>
    Private Sub coProcessorId_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorId.SelectedIndexChanged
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

    ''' <summary>
    ''' Same synchronisation, driven by the description box.
    ''' </summary>
    Private Sub coProcessorDescription_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorDescription.SelectedIndexChanged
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

    ''' <summary>
    ''' Same synchronisation, driven by the manufacturer box.
    ''' </summary>
    Private Sub coProcessorManufacturer_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coProcessorManufacturer.SelectedIndexChanged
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

    ''' <summary>
    ''' Same synchronisation, driven by the socket box.
    ''' </summary>
    Private Sub coSocketDesignation_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coSocketDesignation.SelectedIndexChanged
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

    ''' <summary>
    ''' Same synchronisation, driven by the maximum clock speed box.
    ''' </summary>
    Private Sub coMaxClockSpeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coMaxClockSpeed.SelectedIndexChanged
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

    ''' <summary>
    ''' Same synchronisation, driven by the current clock speed box. A selection here also moves the
    ''' entry that dtTimer2 reads.
    ''' </summary>
    Private Sub coCurrentClockSpeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coCurrentClockSpeed.SelectedIndexChanged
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
                ' Only the adapter type box drives the others by setting Text. The other four
                ' adapter boxes share coNA_SelectedIndexChanged, which sets SelectedIndex instead.
                coNAIPAddress.Text = coNAIPAddress.Items(coNAAdapterType.SelectedIndex).ToString
                coNAMACAddress.Text = coNAMACAddress.Items(coNAAdapterType.SelectedIndex).ToString
                coNAManufacturer.Text = coNAManufacturer.Items(coNAAdapterType.SelectedIndex).ToString
                coNAProductName.Text = coNAProductName.Items(coNAAdapterType.SelectedIndex).ToString
            Catch
            End Try
            bChange = True
        End If
    End Sub


#Region "Worker: gemeinsame Ausgabe"

    ''' <summary>
    ''' Writes worker results onto the form: key = control name, value = text (DataField), a string
    ''' list (ComboBox, first entry selected) or a Boolean (CheckBox, RadioButton).
    ''' </summary>
    Private Sub ApplyValues(ByVal dicValues As Dictionary(Of String, Object))
        ' A Nothing dictionary is ignored and leaves every control unchanged.
        If dicValues Is Nothing Then Exit Sub
        ' The flag is cleared for the whole run. Selecting the first entry of each filled combo
        ' box then does not trigger the cross-synchronising handlers. Without this, filling
        ' coProcessorName would overwrite the other processor boxes with entries from lists that
        ' have not been refilled yet.
        bChange = False
        For Each pair As KeyValuePair(Of String, Object) In dicValues
            ' Find with True searches every nested container for a control of that exact Name, and
            ' the first match is used. A key with no matching control is skipped silently, so a
            ' misspelled key only loses that one value.
            Dim aoFound() As Control = Me.Controls.Find(pair.Key, True)
            If aoFound.Length = 0 Then Continue For
            Dim oControl As Control = aoFound(0)
            Try
                ' The branches are checked in order. A string list fills a ComboBox, and a Boolean
                ' sets a CheckBox or RadioButton. Anything else goes to Text via ToString, so a
                ' Boolean sent to a DataField shows "True" or "False", and a list sent to a
                ' non-ComboBox shows the list's type name.
                If TypeOf oControl Is System.Windows.Forms.ComboBox AndAlso TypeOf pair.Value Is IEnumerable(Of String) Then
                    Dim oCombo As System.Windows.Forms.ComboBox = CType(oControl, System.Windows.Forms.ComboBox)
                    oCombo.Items.Clear()
                    ' AddRange takes an Object array, so the strings are cast before ToArray.
                    oCombo.Items.AddRange(CType(pair.Value, IEnumerable(Of String)).Cast(Of Object).ToArray)
                    ' An empty list leaves the box with no selection. A non-empty one shows its
                    ' first entry, which in turn sets the tooltip handlers and
                    ' coName_SelectedIndexChanged going.
                    If oCombo.Items.Count > 0 Then oCombo.SelectedIndex = 0
                ElseIf TypeOf pair.Value Is Boolean AndAlso TypeOf oControl Is System.Windows.Forms.CheckBox Then
                    CType(oControl, System.Windows.Forms.CheckBox).Checked = CBool(pair.Value)
                ElseIf TypeOf pair.Value Is Boolean AndAlso TypeOf oControl Is System.Windows.Forms.RadioButton Then
                    ' Checking a RadioButton unchecks its automatic siblings in the same
                    ' container. The printer worker sends both the Yes and the No key of each
                    ' pair, so the pair ends consistent in either order.
                    CType(oControl, System.Windows.Forms.RadioButton).Checked = CBool(pair.Value)
                Else
                    oControl.Text = If(pair.Value Is Nothing, "", pair.Value.ToString)
                End If
            Catch
            End Try
        Next
        ' Set back only after every pair is applied. Any exception is swallowed per control, so
        ' this line is always reached.
        bChange = True
    End Sub

    ''' <summary>
    ''' Values of a WMI class, one list per property (empty lists where WMI is missing, as under Mono).
    ''' </summary>
    Private Shared Function WmiValues(ByVal sClass As String, ByVal ParamArray asProperties() As String) As List(Of String)()
        ' One list is created for every requested property before the query runs. Callers can
        ' index every slot even when WMI is unavailable. For example, five BIOS properties always
        ' give five lists, and on failure all five are empty, so FirstOf yields "".
        Dim alst(asProperties.Length - 1) As List(Of String)
        For i As Integer = 0 To asProperties.Length - 1
            alst(i) = New List(Of String)
        Next
        Try
            ' The query is just "SELECT * FROM " plus sClass, so sClass may carry a WHERE clause,
            ' as bgwPrinter_DoWork passes one.
            Using oSearcher As New System.Management.ManagementObjectSearcher("SELECT * FROM " & sClass)
                For Each oObject As System.Management.ManagementObject In oSearcher.Get()
                    For i As Integer = 0 To asProperties.Length - 1
                        ' A missing property value is stored as "". Every list then gains exactly
                        ' one entry per WMI object, and entry k of each list belongs to the same
                        ' object.
                        Dim oValue As Object = oObject(asProperties(i))
                        alst(i).Add(If(oValue Is Nothing, "", oValue.ToString.Trim))
                    Next
                Next
            End Using
        Catch
        End Try
        Return alst
    End Function

    ''' <summary>
    ''' Gives the first WMI object's value, or "" for a Nothing or empty list, so a missing class
    ''' shows as a blank field.
    ''' </summary>
    Private Shared Function FirstOf(ByVal lst As List(Of String)) As String
        If lst Is Nothing OrElse lst.Count = 0 Then Return ""
        Return lst(0)
    End Function

    ''' <summary>
    ''' Processor name of /proc/cpuinfo where WMI gives none.
    ''' </summary>
    Private Shared Function CpuInfoNames() As List(Of String)
        ' Collects the text after the colon of each "model name" line. The file has one such line
        ' per logical processor, which is why the caller applies Distinct. For example, "model
        ' name : Example CPU" yields "Example CPU".
        Dim lst As New List(Of String)
        Try
            If IO.File.Exists("/proc/cpuinfo") Then
                For Each sLine As String In IO.File.ReadAllLines("/proc/cpuinfo")
                    If sLine.StartsWith("model name") AndAlso sLine.Contains(":") Then lst.Add(sLine.Substring(sLine.IndexOf(":"c) + 1).Trim)
                Next
            End If
        Catch
        End Try
        ' The environment variable is used only when no cpuinfo names were found, and it adds a
        ' single entry.
        If lst.Count = 0 AndAlso Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")) Then lst.Add(Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER"))
        Return lst
    End Function

#End Region

#Region "Worker: Hardware"

    ''' <summary>
    ''' Runs on a worker thread and touches no controls. Everything goes into a dictionary keyed by
    ''' control name, which the completion handler applies through ApplyValues.
    ''' </summary>
    Private Sub bgwHardware_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwHardware.DoWork
        Dim dic As New Dictionary(Of String, Object)
        Try
            ' ComputerInfo is wrapped in Try, so a failure there leaves the four memory fields out
            ' of the result without stopping the rest.
            Dim oInfo As New Microsoft.VisualBasic.Devices.ComputerInfo
            dic("dfRam") = Functions.DiskSizeI(oInfo.TotalPhysicalMemory)
            dic("dfFreeRam") = Functions.DiskSizeI(oInfo.AvailablePhysicalMemory)
            dic("dfVirtualRam") = Functions.DiskSizeI(oInfo.TotalVirtualMemory)
            dic("dfFreeVirtualRam") = Functions.DiskSizeI(oInfo.AvailableVirtualMemory)
        Catch
        End Try
        dic("dfCPUCount") = Environment.ProcessorCount.ToString
        ' The indexes used below follow this property order: 0 Name, 1 ProcessorId, 2 Description,
        ' 3 Manufacturer, 4 SocketDesignation, 5 MaxClockSpeed, 6 CurrentClockSpeed, 7
        ' NumberOfCores, 8 NumberOfLogicalProcessors.
        Dim aCpu() As List(Of String) = WmiValues("Win32_Processor", "Name", "ProcessorId", "Description", "Manufacturer", "SocketDesignation", "MaxClockSpeed", "CurrentClockSpeed", "NumberOfCores", "NumberOfLogicalProcessors")
        ' A WMI processor without a Name still adds an empty entry. The fallback therefore runs
        ' only when the query returned no processor at all, and then the other eight lists are
        ' empty too.
        If aCpu(0).Count = 0 Then aCpu(0) = CpuInfoNames().Distinct.ToList
        dic("coProcessorName") = aCpu(0)
        dic("coProcessorId") = aCpu(1)
        dic("coProcessorDescription") = aCpu(2)
        dic("coProcessorManufacturer") = aCpu(3)
        dic("coSocketDesignation") = aCpu(4)
        ' Each raw value gets a unit suffix, so "3000" becomes "3000 MHz". An empty value becomes
        ' " MHz".
        dic("coMaxClockSpeed") = aCpu(5).Select(Function(s) s & " MHz").ToList
        dic("coCurrentClockSpeed") = aCpu(6).Select(Function(s) s & " MHz").ToList
        ' Per-socket core counts are summed with Val, which reads "" as 0. Two sockets reporting
        ' "4" and "4" give "8". With no WMI data the field is left out and keeps its designer
        ' text.
        If aCpu(7).Count > 0 Then dic("dfCPUCoreCount") = aCpu(7).Sum(Function(s) Val(s)).ToString
        If aCpu(8).Count > 0 Then dic("dfHTCpu") = aCpu(8).Sum(Function(s) Val(s)).ToString
        ' Counts processor entries, with a minimum of 1. Without WMI, a cpuinfo listing the same
        ' model on eight logical processors reduces to one distinct name and gives "1".
        dic("dfRealCPU") = Math.Max(aCpu(0).Count, 1).ToString
        Dim aBios() As List(Of String) = WmiValues("Win32_BIOS", "Name", "Manufacturer", "Version", "ReleaseDate", "SerialNumber")
        dic("dfBiosName") = FirstOf(aBios(0))
        dic("dfBiosManufacturer") = FirstOf(aBios(1))
        dic("dfBiosVersion") = FirstOf(aBios(2))
        dic("dfBiosReleaseDate") = FirstOf(aBios(3))
        dic("dfBiosID") = FirstOf(aBios(4))
        Dim aSystem() As List(Of String) = WmiValues("Win32_ComputerSystem", "Manufacturer", "Model")
        dic("dfPCManufacturer") = FirstOf(aSystem(0))
        dic("dfPCModel") = FirstOf(aSystem(1))
        ' The baseboard manufacturer goes to dfManufacturer. The computer system manufacturer goes
        ' to dfPCManufacturer.
        dic("dfManufacturer") = FirstOf(WmiValues("Win32_BaseBoard", "Manufacturer")(0))
        Dim aPage() As List(Of String) = WmiValues("Win32_PageFileUsage", "AllocatedBaseSize", "CurrentUsage")
        If aPage(0).Count > 0 Then
            dic("dfPageFile") = aPage(0).Sum(Function(s) Val(s)).ToString & " MB"
            ' Free space is the allocated size minus current usage, each summed over all page
            ' files. 4096 and 512 give "3584 MB".
            dic("dfFreePageFile") = (aPage(0).Sum(Function(s) Val(s)) - aPage(1).Sum(Function(s) Val(s))).ToString & " MB"
        End If
        Dim lstDrives As New List(Of String)
        Dim lstOptical As New List(Of String)
        ' CD-ROM drives are listed by name only, without checking IsReady. Other drives appear
        ' only when ready, as "name (type, format, free / total)".
        For Each oDrive As IO.DriveInfo In IO.DriveInfo.GetDrives()
            ' An exception from one drive skips only that drive.
            Try
                If oDrive.DriveType = IO.DriveType.CDRom Then
                    lstOptical.Add(oDrive.Name)
                ElseIf oDrive.IsReady Then
                    lstDrives.Add(oDrive.Name & " (" & oDrive.DriveType.ToString & ", " & oDrive.DriveFormat & ", " & Functions.DiskSizeI(CULng(oDrive.TotalFreeSpace)) & " / " & Functions.DiskSizeI(CULng(oDrive.TotalSize)) & ")")
                End If
            Catch
            End Try
        Next
        dic("coDrives") = lstDrives
        dic("coOpticalDrives") = lstOptical
        dic("coSerialPorts") = System.IO.Ports.SerialPort.GetPortNames.ToList
        dic("coParallelPorts") = WmiValues("Win32_ParallelPort", "Name")(0)
        dic("cbIsMouseWeel") = SystemInformation.MouseWheelPresent
        e.Result = dic
    End Sub

    ''' <summary>
    ''' Results are applied only when DoWork finished without an exception. Otherwise every hardware
    ''' control keeps its previous text.
    ''' </summary>
    Private Sub bgwHardware_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwHardware.RunWorkerCompleted
        If e.Error Is Nothing Then ApplyValues(CType(e.Result, Dictionary(Of String, Object)))
    End Sub

#End Region

#Region "Worker: Kultur"

    Private Sub bgwCulture_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwCulture.DoWork
        Dim dic As New Dictionary(Of String, Object)
        Dim oCulture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture
        dic("dfCName") = oCulture.NativeName
        dic("dfCEnglishName") = oCulture.EnglishName
        dic("dfCCultureShortName") = oCulture.Name
        dic("dfCCultureID") = oCulture.LCID.ToString
        dic("dfCCurrency") = oCulture.NumberFormat.CurrencySymbol
        Try
            ' RegionInfo needs a specific culture name such as "de-DE". For a neutral or invariant
            ' culture it throws, and then both the currency name and the metric flag are left out.
            dic("dfCCurrencyName") = New Globalization.RegionInfo(oCulture.Name).CurrencyEnglishName
            dic("cbMetric") = New Globalization.RegionInfo(oCulture.Name).IsMetric
        Catch
        End Try
        dic("dfCDecimalSeparator") = oCulture.NumberFormat.NumberDecimalSeparator
        dic("dfCSeparator") = oCulture.TextInfo.ListSeparator
        dic("dfCodePage") = oCulture.TextInfo.ANSICodePage.ToString
        dic("cbRightToLeft") = oCulture.TextInfo.IsRightToLeft
        dic("dfTimeZone") = TimeZoneInfo.Local.DisplayName
        ' Every specific culture as "name native name", sorted by that text, for example "de-DE
        ' Deutsch (Deutschland)".
        dic("coCInstalled") = Globalization.CultureInfo.GetCultures(Globalization.CultureTypes.SpecificCultures).Select(Function(c) c.Name & " " & c.NativeName).OrderBy(Function(s) s).ToList
        Dim oCalendar As Globalization.Calendar = oCulture.Calendar
        Dim dtNow As Date = Date.Now
        ' The calendar's class name is shown, such as "GregorianCalendar".
        dic("dfCCalendarName") = oCalendar.GetType.Name
        dic("dfCCalendarType") = oCulture.DateTimeFormat.Calendar.AlgorithmType.ToString
        dic("dfCDate") = dtNow.ToLongDateString
        dic("dfCTime") = dtNow.ToLongTimeString
        dic("dfCActualDate") = dtNow.ToShortDateString
        dic("dfCMonth") = oCulture.DateTimeFormat.GetMonthName(dtNow.Month)
        ' The week number follows the culture's own week rule and first weekday, so the same day
        ' can get different numbers in different cultures.
        dic("dfCWeek") = oCalendar.GetWeekOfYear(dtNow, oCulture.DateTimeFormat.CalendarWeekRule, oCulture.DateTimeFormat.FirstDayOfWeek).ToString
        dic("dfCFirstWeekday") = oCulture.DateTimeFormat.GetDayName(oCulture.DateTimeFormat.FirstDayOfWeek)
        dic("dfCEra") = oCalendar.GetEra(dtNow).ToString
        If oCulture.OptionalCalendars.Length > 1 Then
            Dim oAlternate As Globalization.Calendar = oCulture.OptionalCalendars.First(Function(c) c.GetType IsNot oCalendar.GetType)
            dic("dfCACalendar") = oAlternate.GetType.Name
            dic("dfCACalendarType") = oAlternate.AlgorithmType.ToString
            ' The alternate calendar's year, month and day are joined with hyphens, without zero
            ' padding.
            dic("dfCAActualDate") = oAlternate.GetYear(dtNow).ToString & "-" & oAlternate.GetMonth(dtNow).ToString & "-" & oAlternate.GetDayOfMonth(dtNow).ToString
        End If
        e.Result = dic
    End Sub

    Private Sub bgwCulture_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwCulture.RunWorkerCompleted
        If e.Error Is Nothing Then ApplyValues(CType(e.Result, Dictionary(Of String, Object)))
        ' Set whether or not the worker failed, so it records that the culture worker has
        ' finished, not that it succeeded.
        bCulture = True
    End Sub

#End Region

#Region "Worker: Grafik"

    Private Sub bgwGrapic_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwGrapic.DoWork
        Dim dic As New Dictionary(Of String, Object)
        dic("dfMonitorCount") = Screen.AllScreens.Length.ToString
        dic("dfVirtual") = SystemInformation.VirtualScreen.Width.ToString & " x " & SystemInformation.VirtualScreen.Height.ToString
        dic("dfVideoMode") = Screen.PrimaryScreen.Bounds.Width.ToString & " x " & Screen.PrimaryScreen.Bounds.Height.ToString & " x " & Screen.PrimaryScreen.BitsPerPixel.ToString & " Bit"
        Try
            dic("dfDisplayFormat") = Functions.GetDisplayFormat()
        Catch
        End Try
        ' One entry per screen as "device width x height". The primary screen is marked with " *".
        dic("coDesktop") = Screen.AllScreens.Select(Function(s) s.DeviceName & " " & s.Bounds.Width.ToString & " x " & s.Bounds.Height.ToString & If(s.Primary, " *", "")).ToList
        dic("cbHighContrast") = SystemInformation.HighContrast
        dic("cbFont") = SystemInformation.IsFontSmoothingEnabled
        dic("cbEffects") = SystemInformation.UIEffectsEnabled
        ' Wider than 16:10 counts as wide. 1920 x 1080 gives 19200 > 17280, which is True. 1920 x
        ' 1200 gives 19200 > 19200, which is False.
        dic("cbWidthscreen") = Screen.PrimaryScreen.Bounds.Width * 10 > Screen.PrimaryScreen.Bounds.Height * 16
        Dim lstFonts As List(Of String) = System.Drawing.FontFamily.Families.Select(Function(f) f.Name).ToList
        dic("coFonts") = lstFonts
        dic("dfFontCount") = lstFonts.Count.ToString
        Dim aMonitor() As List(Of String) = WmiValues("Win32_DesktopMonitor", "Description", "MonitorManufacturer", "MonitorType", "PixelsPerXLogicalInch", "PixelsPerYLogicalInch")
        dic("dfMonitorDescription") = FirstOf(aMonitor(0))
        dic("dfMonitorManufacturer") = FirstOf(aMonitor(1))
        dic("dfMonitorType") = FirstOf(aMonitor(2))
        dic("dfPixelPerXLogicalInch") = FirstOf(aMonitor(3))
        dic("dfPixelPerYLogicalInch") = FirstOf(aMonitor(4))
        ' Index 0 holds the adapter names for coName. Indexes 1 to 12 hold the detail values, and
        ' asKeys below lines up with them at position i + 1.
        Dim aVideo() As List(Of String) = WmiValues("Win32_VideoController", "Name", "VideoProcessor", "VideoArchitecture", "VideoModeDescription", "VideoMemoryType", "AdapterRAM", "DriverDate", "DriverVersion", "AdapterCompatibility", "AdapterDACType", "MaxRefreshRate", "MinRefreshRate", "CurrentRefreshRate")
        dic("coName") = aVideo(0)
        Dim asKeys() As String = {"dfVideoProcessor1", "dfVideoArchitecture1", "dfVideoModeDescription1", "dfVideoMemoryType1", "dfAdapterRAM1", "dfDriverDate1", "dfDriverVersion1", "dfAdapterCompatibility1", "dfAdapterDACType1", "dfMaxRefresh", "dfMinRefresh", "dfCurrentRefresh"}
        For i As Integer = 0 To asKeys.Length - 1
            ' The fields start with the first adapter's values. coName_SelectedIndexChanged later
            ' replaces them per selected adapter.
            dic(asKeys(i)) = FirstOf(aVideo(i + 1))
        Next
        ' Besides the dictionary, the raw per-adapter lists are returned so that switching
        ' adapters later needs no new WMI query.
        e.Result = New Object() {dic, aVideo}
    End Sub

    ''' <summary>
    ''' Nothing until the graphics worker has completed. coName_SelectedIndexChanged exits while it
    ''' is Nothing.
    ''' </summary>
    Private aVideoValues() As List(Of String)

    Private Sub bgwGrapic_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwGrapic.RunWorkerCompleted
        If e.Error IsNot Nothing Then Exit Sub
        Dim aoResult() As Object = CType(e.Result, Object())
        ' Stored before ApplyValues. When ApplyValues fills coName and selects index 0, the
        ' selection handler already finds the per-adapter lists.
        aVideoValues = CType(aoResult(1), List(Of String)())
        ApplyValues(CType(aoResult(0), Dictionary(Of String, Object)))
        ' BootMode and the zoom are read here on the UI thread, not in the worker.
        dfMode.Text = SystemInformation.BootMode.ToString
        dfZoom.Text = Functions.DesktopDpiZoom().ToString & " %"
    End Sub

    ''' <summary>
    ''' Shows the values of the chosen graphics adapter.
    ''' </summary>
    Private Sub coName_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coName.SelectedIndexChanged
        If aVideoValues Is Nothing OrElse coName.SelectedIndex < 0 Then Exit Sub
        ' This order must match asKeys in bgwGrapic_DoWork, because field i takes list i + 1.
        Dim aoFields() As Controls1.DataField = {dfVideoProcessor1, dfVideoArchitecture1, dfVideoModeDescription1, dfVideoMemoryType1, dfAdapterRAM1, dfDriverDate1, dfDriverVersion1, dfAdapterCompatibility1, dfAdapterDACType1, dfMaxRefresh, dfMinRefresh, dfCurrentRefresh}
        For i As Integer = 0 To aoFields.Length - 1
            ' An adapter whose list is shorter than the selected index leaves that field with its
            ' previous text.
            If coName.SelectedIndex < aVideoValues(i + 1).Count Then aoFields(i).Text = aVideoValues(i + 1)(coName.SelectedIndex)
        Next
    End Sub

    ''' <summary>
    ''' Each font entry is drawn in its own font.
    ''' </summary>
    Private Sub coFonts_DrawItem(ByVal sender As Object, ByVal e As DrawItemEventArgs) Handles coFonts.DrawItem
        ' The background is drawn even for index -1, so an empty owner-drawn area is still
        ' cleared.
        e.DrawBackground()
        If e.Index < 0 Then Exit Sub
        Dim sName As String = coFonts.Items(e.Index).ToString
        Try
            ' A font is created and disposed for every drawn item. If that family cannot be built
            ' at this size and style, the constructor throws and the Catch draws the name in the
            ' box's own font.
            Using oFont As New Font(sName, coFonts.Font.Size)
                TextRenderer.DrawText(e.Graphics, sName, oFont, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            End Using
        Catch
            TextRenderer.DrawText(e.Graphics, sName, coFonts.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
        End Try
        e.DrawFocusRectangle()
    End Sub

    Private Sub coFonts_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coFonts.SelectedIndexChanged
        ' The tooltip repeats the selected name, which helps when the box is too narrow to show
        ' it.
        If coFonts.SelectedIndex >= 0 Then coFonts.ToolTipText = coFonts.Text
    End Sub

#End Region

#Region "Worker: Netzwerk, IP"

    Private Sub bgwNetwork_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwNetwork.DoWork
        Dim dic As New Dictionary(Of String, Object)
        ' Five parallel lists, one entry per interface in enumeration order. The coNA handlers
        ' rely on the same index meaning the same adapter in every box.
        Dim lstType, lstIp, lstMac, lstName, lstDescription As New List(Of String)
        For Each oAdapter As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            lstType.Add(oAdapter.NetworkInterfaceType.ToString)
            ' All unicast addresses of an adapter go into one entry, joined with ", ".
            lstIp.Add(String.Join(", ", oAdapter.GetIPProperties.UnicastAddresses.Select(Function(a) a.Address.ToString)))
            ' The MAC bytes are written as two hex digits joined by "-". Bytes 0, 17 and 34 give
            ' "00-11-22". An interface without a hardware address gives "".
            lstMac.Add(String.Join("-", oAdapter.GetPhysicalAddress.GetAddressBytes.Select(Function(b) b.ToString("X2"))))
            lstName.Add(oAdapter.Name)
            lstDescription.Add(oAdapter.Description)
        Next
        dic("coNAAdapterType") = lstType
        dic("coNAIPAddress") = lstIp
        dic("coNAMACAddress") = lstMac
        dic("coNAManufacturer") = lstDescription
        ' The interface Name goes both to the product box and to coNetworkAdapter. dtTimer3 finds
        ' the adapter by this Name, so coNetworkAdapter must hold names, not descriptions.
        dic("coNAProductName") = lstName
        dic("coNetworkAdapter") = lstName
        dic("cbActiveNetwork") = Net.NetworkInformation.NetworkInterface.GetIsNetworkAvailable
        e.Result = dic
    End Sub

    Private Sub bgwNetwork_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwNetwork.RunWorkerCompleted
        If e.Error Is Nothing Then ApplyValues(CType(e.Result, Dictionary(Of String, Object)))
        bNetworkTab = True
        ' Starting bgwIp here makes the address query follow the adapter lists. IsBusy guards
        ' against starting it twice.
        If Not bgwIp.IsBusy Then bgwIp.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' The addresses of this computer (IPv4 and IPv6) and whether one leads beyond the own machine.
    ''' </summary>
    Private Sub bgwIp_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwIp.DoWork
        ' Only interfaces that are Up and not loopback contribute addresses.
        Dim dic As New Dictionary(Of String, Object)
        Dim lstAddresses As New List(Of Net.IPAddress)
        For Each oAdapter As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            If oAdapter.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up AndAlso oAdapter.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback Then
                lstAddresses.AddRange(oAdapter.GetIPProperties.UnicastAddresses.Select(Function(a) a.Address))
            End If
        Next
        dic("dfIp4") = String.Join(", ", lstAddresses.Where(Function(a) a.AddressFamily = Net.Sockets.AddressFamily.InterNetwork).Select(Function(a) a.ToString))
        dic("dfIp6") = String.Join(", ", lstAddresses.Where(Function(a) a.AddressFamily = Net.Sockets.AddressFamily.InterNetworkV6).Select(Function(a) a.ToString))
        ' Any address on such an interface sets the box. No connection beyond the machine is
        ' actually tested.
        dic("cbInternet") = lstAddresses.Count > 0
        ' The distinct interface types of the same Up, non-loopback set are joined, for example
        ' "Ethernet, Wireless80211".
        dic("dfInternetConnectionType") = String.Join(", ", Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up AndAlso n.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback).Select(Function(n) n.NetworkInterfaceType.ToString).Distinct)
        e.Result = dic
    End Sub

    Private Sub bgwIp_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwIp.RunWorkerCompleted
        If e.Error Is Nothing Then ApplyValues(CType(e.Result, Dictionary(Of String, Object)))
    End Sub

    ''' <summary>
    ''' Shared by four adapter boxes. It sets SelectedIndex on all other adapter boxes, including
    ''' the type box, and bChange keeps their own handlers from running in turn.
    ''' </summary>
    Private Sub coNA_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNAIPAddress.SelectedIndexChanged, coNAMACAddress.SelectedIndexChanged, coNAManufacturer.SelectedIndexChanged, coNAProductName.SelectedIndexChanged
        If Not bChange Then Exit Sub
        bChange = False
        Dim nIndex As Integer = CType(sender, System.Windows.Forms.ComboBox).SelectedIndex
        For Each oCombo As System.Windows.Forms.ComboBox In {coNAAdapterType, coNAIPAddress, coNAMACAddress, coNAManufacturer, coNAProductName}
            ' The sender is skipped, and an index outside a box's item range leaves that box
            ' unchanged.
            If oCombo IsNot sender AndAlso nIndex >= 0 AndAlso nIndex < oCombo.Items.Count Then oCombo.SelectedIndex = nIndex
        Next
        bChange = True
    End Sub

    ''' <summary>
    ''' Counters of the chosen adapter are read again from now on.
    ''' </summary>
    Private Sub coNetworkAdapter_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coNetworkAdapter.SelectedIndexChanged
        ' Zeroing the stored totals makes the next dtTimer3 tick record only a baseline. Rates and
        ' maxima then start fresh for the new adapter.
        dfNetworkAdapter.Text = coNetworkAdapter.Text
        nDataSentMax = 0
        nDataRecivedMax = 0
        nDataSentStore = 0
        nDataRecivedStore = 0
    End Sub

    ''' <summary>
    ''' Once per tick: bytes sent and received by the chosen adapter since the last tick, the maxima
    ''' and the totals.
    ''' </summary>
    Private Sub dtTimer3_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles dtTimer3.Tick
        If tbMain.SelectedTab IsNot tpInternet Then Exit Sub
        Try
            ' The adapter is looked up again by Name on every tick, so an adapter that disappears
            ' just stops the updates.
            Dim oAdapter As Net.NetworkInformation.NetworkInterface = Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces().FirstOrDefault(Function(n) n.Name = coNetworkAdapter.Text)
            If oAdapter Is Nothing Then Exit Sub
            Dim oStat As Net.NetworkInformation.IPInterfaceStatistics = oAdapter.GetIPStatistics()
            ' A stored value of 0 means there is no baseline yet. The first tick after a reset
            ' only stores the counters. For example, 1,000,000 bytes then 1,250,000 bytes gives
            ' 250,000 per tick.
            If nDataSentStore > 0 Then
                Dim nSent As Long = oStat.BytesSent - nDataSentStore
                Dim nReceived As Long = oStat.BytesReceived - nDataRecivedStore
                nDataSentMax = Math.Max(nDataSentMax, nSent)
                nDataRecivedMax = Math.Max(nDataRecivedMax, nReceived)
                ' A negative difference, as after a counter reset, is shown as 0. It can still
                ' lower nothing in the maxima, because Math.Max keeps the larger value.
                dfNetworkAdapterSent.Text = Functions.DiskSizeI(CULng(Math.Max(nSent, 0))) & "/s"
                dfNetworkAdapterReceived.Text = Functions.DiskSizeI(CULng(Math.Max(nReceived, 0))) & "/s"
                dfNetworkAdapterMaxSent.Text = Functions.DiskSizeI(CULng(nDataSentMax)) & "/s"
                dfNetworkAdapterMaxReceived.Text = Functions.DiskSizeI(CULng(nDataRecivedMax)) & "/s"
            End If
            nDataSentStore = oStat.BytesSent
            nDataRecivedStore = oStat.BytesReceived
            dfNetworkAdapterSent2.Text = Functions.DiskSizeI(CULng(oStat.BytesSent))
            dfNetworkAdapterReceived2.Text = Functions.DiskSizeI(CULng(oStat.BytesReceived))
            dfNetworkAdapterSentErrors.Text = oStat.OutgoingPacketsWithErrors.ToString
            dfNetworkAdapterReceivedErrors.Text = oStat.IncomingPacketsWithErrors.ToString
            ' Speed is in bits per second and is divided as an integer. 1,000,000,000 gives "1000
            ' MBit/s".
            dfNetworkAdapterCurrentBandwidth.Text = (oAdapter.Speed \ 1000000).ToString & " MBit/s"
        Catch
        End Try
    End Sub

#End Region

#Region "Worker: Drucker"

    ''' <summary>
    ''' Settings of the chosen printer: paper sizes, sources, resolutions, colour, duplex, margins.
    ''' </summary>
    Private Sub bgwPrinter_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwPrinter.DoWork
        Dim dic As New Dictionary(Of String, Object)
        Dim oSettings As New Printing.PrinterSettings
        ' The printer name comes from RunWorkerAsync's argument. For an unknown name IsValid is
        ' False, and only the WMI status part below is filled.
        oSettings.PrinterName = CStr(e.Argument)
        If oSettings.IsValid Then
            dic("coPrinterPaperSizes") = oSettings.PaperSizes.Cast(Of Printing.PaperSize).Select(Function(p) p.PaperName).ToList
            dic("coPrinterPaperSource") = oSettings.PaperSources.Cast(Of Printing.PaperSource).Select(Function(p) p.SourceName).ToList
            ' Custom resolutions are shown as "X x Y". The predefined ones are shown by their kind
            ' name, such as "High".
            dic("coPrinterResolutions") = oSettings.PrinterResolutions.Cast(Of Printing.PrinterResolution).Select(Function(r) If(r.Kind = Printing.PrinterResolutionKind.Custom, r.X.ToString & " x " & r.Y.ToString, r.Kind.ToString)).ToList
            dic("dfPrinterMaxCopies") = oSettings.MaximumCopies.ToString
            dic("dfPrinterLandscapeAngle") = oSettings.LandscapeAngle.ToString
            ' Each Yes/No radio pair gets complementary values. Whatever order ApplyValues uses,
            ' exactly one of the pair ends checked.
            dic("rbPrinterColorYes") = oSettings.SupportsColor
            dic("rbPrinterColorNo") = Not oSettings.SupportsColor
            dic("rbPrinterDublexYes") = oSettings.CanDuplex
            dic("rbPrinterDublexNo") = Not oSettings.CanDuplex
            Dim oPage As Printing.PageSettings = oSettings.DefaultPageSettings
            dic("dfPrinterSettingsPaperSizes") = oPage.PaperSize.PaperName
            dic("dfPrinterSettingsPaperSource") = oPage.PaperSource.SourceName
            dic("dfPrinterSettingsResolution") = oPage.PrinterResolution.X.ToString & " x " & oPage.PrinterResolution.Y.ToString
            dic("dfPrinterSettingsMarginsTop") = oPage.Margins.Top.ToString
            dic("dfPrinterSettingsMarginsBottom") = oPage.Margins.Bottom.ToString
            dic("dfPrinterSettingsMarginsLeft") = oPage.Margins.Left.ToString
            dic("dfPrinterSettingsMarginsRight") = oPage.Margins.Right.ToString
            dic("rbPrinterSettingsLandscape2") = oPage.Landscape
            dic("rbPrinterSettingsLandscape1") = Not oPage.Landscape
            dic("rbPrinterSettingsColorYes") = oPage.Color
            dic("rbPrinterSettingsColorNo") = Not oPage.Color
            ' Every duplex mode other than Simplex counts as yes, including Default.
            dic("rbPrinterSettingsDublexYes") = oSettings.Duplex <> Printing.Duplex.Simplex
            dic("rbPrinterSettingsDublexNo") = oSettings.Duplex = Printing.Duplex.Simplex
        End If
        ' The name is embedded in a WQL string, so backslashes are doubled and quotes escaped. A
        ' printer name "\\host\p" becomes "\\\\host\\p".
        Dim aStat() As List(Of String) = WmiValues("Win32_Printer WHERE Name = '" & CStr(e.Argument).Replace("\", "\\").Replace("'", "\'") & "'", "PortName", "ExtendedPrinterStatus", "ExtendedDetectedErrorState", "WorkOffline")
        dic("dfPrinterConnection") = FirstOf(aStat(0))
        dic("dfExtendedPrinterStatus") = FirstOf(aStat(1))
        dic("dfExtendedDetectedErrorState") = FirstOf(aStat(2))
        dic("dfPrinterWorkOffline") = FirstOf(aStat(3))
        e.Result = dic
    End Sub

    Private Sub bgwPrinter_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwPrinter.RunWorkerCompleted
        If e.Error Is Nothing Then ApplyValues(CType(e.Result, Dictionary(Of String, Object)))
        ' Captions are rebuilt from the texts saved in DtTimerStart_Tick, even when the worker
        ' failed.
        frPrinterStat.Text = sStoreText & " " & coPrinter.Text
        frPrintOptions.Text = sStoreText2 & " " & coPrinter.Text
        frPrinterPaperSetting.Text = sStoreText3 & " " & coPrinter.Text
        ' Marks that a printer query has completed. tbMain_SelectedIndexChanged then no longer
        ' starts one on entering the printer tab.
        bPrinterTab = True
    End Sub

    Private Sub coPrinter_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles coPrinter.SelectedIndexChanged
        ' A selection change while a query is running starts no new query.
        If Not bgwPrinter.IsBusy AndAlso coPrinter.SelectedIndex >= 0 Then bgwPrinter.RunWorkerAsync(coPrinter.Text)
    End Sub

#End Region

#Region "Worker: Datenbank"

    ''' <summary>
    ''' The connection of the program: type, server, name, user, tables and views, file sizes; the
    ''' installed ODBC data sources and .NET providers.
    ''' </summary>
    Private Sub bgwDatabase_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwDatabase.DoWork
        Dim dic As New Dictionary(Of String, Object)
        ' The argument is the tConnection passed at start-up in DtTimerStart_Tick.
        Dim tDb As DB_Connection = CType(e.Argument, DB_Connection)
        Try
            dic("coDSN") = Functions.GetODBCSimple()
        Catch
        End Try
        Try
            ' The provider list uses the first column of each row in the factory table.
            dic("coDatabase") = System.Data.Common.DbProviderFactories.GetFactoryClasses().Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString).ToList
        Catch
        End Try
        dic("dfDatabaseType") = tDb.nDatabaseTypeIndex.ToString
        dic("dfDataSource") = tDb.sDataSource
        dic("dfDatabaseServer") = tDb.sServer
        dic("dfDatabaseName") = tDb.sDatabase
        dic("dfDatabaseUser") = tDb.sUserId
        dic("cbODBC") = tDb.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC
        ' There is no Try around creating the Database object, GetDBVersion or ConnectionString.
        ' An exception there ends the worker, and the completion handler then applies nothing.
        Using oDb As New Database(tDb, "Data")
            dic("dfDatabase") = oDb.GetDBVersion()
            dic("dfDatabaseConnection") = oDb.ConnectionString()
            Dim asTables() As String = Nothing
            Dim asViews() As String = Nothing
            Try
                oDb.GetTables(asTables, False)
                ' Quotes are stripped from the names. If(…) turns a Nothing array into an empty
                ' one, so the count becomes "0".
                dic("coDatabaseTables") = If(asTables, New String() {}).Select(Function(s) s.Replace("'", "")).ToList
                dic("dfDatabaseTableCount") = If(asTables, New String() {}).Length.ToString
                ' If GetTables throws, GetViews is not called and both view entries are left out.
                oDb.GetViews(asViews, False)
                dic("coDatabaseViews") = If(asViews, New String() {}).Select(Function(s) s.Replace("'", "")).ToList
                dic("dfDatabaseViewsCount") = If(asViews, New String() {}).Length.ToString
            Catch
            End Try
        End Using
        ' Drive and file details exist only when the data source is a path to an existing file.
        If Not String.IsNullOrEmpty(tDb.sDataSource) AndAlso IO.File.Exists(tDb.sDataSource) Then
            Dim oFile As New IO.FileInfo(tDb.sDataSource)
            dic("dfDatabaseSize") = Functions.DiskSizeI(CULng(oFile.Length))
            dic("dfDatabaseCreateDate") = oFile.CreationTime.ToString
            Dim oDrive As New IO.DriveInfo(IO.Path.GetPathRoot(oFile.FullName))
            dic("cbDatabaseLocal") = oDrive.DriveType = IO.DriveType.Fixed
            ' A UNC path counts as a network location even when its drive type is not Network.
            dic("cbDatabaseNetworkDrive") = oDrive.DriveType = IO.DriveType.Network OrElse oFile.FullName.StartsWith("\\")
            dic("cbDatabaseUsb") = oDrive.DriveType = IO.DriveType.Removable
            dic("cbDatabaseRam") = oDrive.DriveType = IO.DriveType.Ram
        End If
        If Not String.IsNullOrEmpty(tDb.sErrorLogPath) Then dic("dfDatabaseLogFile") = tDb.sErrorLogPath
        e.Result = dic
    End Sub

    Private Sub bgwDatabase_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwDatabase.RunWorkerCompleted
        If e.Error Is Nothing Then ApplyValues(CType(e.Result, Dictionary(Of String, Object)))
        ' Runs even after a failed worker. The box then reflects whatever coDatabase already held.
        cbNetProvider.Checked = coDatabase.Items.Count > 0
    End Sub

#End Region

#Region "Worker: Aktualisierung (Timer)"

    ''' <summary>
    ''' Values that change while the window is open: free memory, battery and power line.
    ''' </summary>
    Private Sub bgwUpdate_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles bgwUpdate.DoWork
        Dim dic As New Dictionary(Of String, Object)
        Try
            Dim oInfo As New Microsoft.VisualBasic.Devices.ComputerInfo
            dic("dfFreeRam") = Functions.DiskSizeI(oInfo.AvailablePhysicalMemory)
            dic("dfFreeVirtualRam") = Functions.DiskSizeI(oInfo.AvailableVirtualMemory)
        Catch
        End Try
        Dim oPower As PowerStatus = SystemInformation.PowerStatus
        dic("dfPowerLineStatus") = oPower.PowerLineStatus.ToString
        dic("dfBatteryChargeStatus") = oPower.BatteryChargeStatus.ToString
        ' A negative value means unknown and gives "". 5400 seconds gives "01:30:00".
        dic("dfBatteryLifeRemaining") = If(oPower.BatteryLifeRemaining < 0, "", TimeSpan.FromSeconds(oPower.BatteryLifeRemaining).ToString)
        dic("dfBatteryFullLifetime") = If(oPower.BatteryFullLifetime < 0, "", TimeSpan.FromSeconds(oPower.BatteryFullLifetime).ToString)
        ' The drive list is rebuilt only when a device change was seen. These entries hold drive
        ' names only, without the type and size detail the hardware worker adds.
        If CBool(e.Argument) Then dic("coDrives") = IO.DriveInfo.GetDrives.Where(Function(d) d.IsReady AndAlso d.DriveType <> IO.DriveType.CDRom).Select(Function(d) d.Name).ToList
        e.Result = dic
    End Sub

    Private Sub bgwUpdate_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgwUpdate.RunWorkerCompleted
        If e.Error Is Nothing Then ApplyValues(CType(e.Result, Dictionary(Of String, Object)))
        ' Cleared after each update, so later ticks skip the drive scan until the next
        ' WM_DEVICECHANGE.
        bUpdateUSBVol = False
    End Sub

    ''' <summary>
    ''' A drive added or removed lets the next update read the drive list again.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' Only the flag is set here. The message always goes on to the base window procedure.
        If m.Msg = WM_DEVICECHANGE Then bUpdateUSBVol = True
        MyBase.WndProc(m)
    End Sub

#End Region

#Region "Prozess: Module, Threads, Handles"

    Private Sub InitModules()
        coModules.Items.Clear()
        Try
            ' In VB, concatenating a Nothing FileVersion yields "". An access error stops the loop
            ' but keeps the modules listed so far.
            For Each oModule As ProcessModule In Process.GetCurrentProcess.Modules
                coModules.Items.Add(oModule.ModuleName & " " & oModule.FileVersionInfo.FileVersion)
            Next
        Catch
        End Try
        If coModules.Items.Count > 0 Then coModules.SelectedIndex = 0
        ' The count shown is the number of entries listed, which an interrupted loop can make
        ' smaller than the real module count.
        dfModules.Text = coModules.Items.Count.ToString
    End Sub

    Private Sub InitThreads()
        coThreads.Items.Clear()
        Try
            For Each oThread As ProcessThread In Process.GetCurrentProcess.Threads
                ' Each entry is "thread id, state".
                coThreads.Items.Add(oThread.Id.ToString & " " & oThread.ThreadState.ToString)
            Next
        Catch
        End Try
        If coThreads.Items.Count > 0 Then coThreads.SelectedIndex = 0
        dfThreads.Text = coThreads.Items.Count.ToString
    End Sub

    ''' <summary>
    ''' The top-level windows of the process threads (title, else class name).
    ''' </summary>
    Private Sub InitHandles()
        ' On Windows it lists the top-level windows of every thread of this process. Under Mono it
        ' lists the application's open forms.
        coHandle.Items.Clear()
        If Not Functions.IsMono Then
            Try
                For Each oThread As ProcessThread In Process.GetCurrentProcess.Threads
                    ' AddThreadWindow is called synchronously for each window and adds to coHandle
                    ' on the UI thread. The lParam of 0 is not read.
                    EnumThreadWindows(New IntPtr(oThread.Id), AddressOf AddThreadWindow, 0)
                Next
            Catch
            End Try
        Else
            For Each oForm As Form In Application.OpenForms
                coHandle.Items.Add(oForm.Handle.ToString & " " & oForm.Text)
            Next
        End If
        If coHandle.Items.Count > 0 Then coHandle.SelectedIndex = 0
        ' This is the process's operating system handle count, not the number of window entries
        ' listed above.
        dfHandleCount.Text = Process.GetCurrentProcess.HandleCount.ToString
    End Sub

    Private Function AddThreadWindow(ByVal hWnd As IntPtr, ByVal lParam As Int32) As Boolean
        ' Capacity is the title length plus one, leaving room for the terminating character
        ' GetWindowText writes.
        Dim sb As New System.Text.StringBuilder(GetWindowTextLength(hWnd) + 1)
        GetWindowText(hWnd, sb, sb.Capacity)
        ' A window without a title is listed by its class name, read into a 256-character buffer.
        If sb.Length = 0 Then
            sb = New System.Text.StringBuilder(256)
            GetClassName(hWnd, sb, sb.Capacity)
        End If
        coHandle.Items.Add(hWnd.ToString & " " & sb.ToString)
        ' Returning True lets the enumeration continue to the next window.
        Return True
    End Function

#End Region

#Region "Menü, Register"

    Private Sub mnuClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAbout.Click
        ' When an about form is set it is shown modally. Otherwise a message box shows name,
        ' version and sLicense.
        If oAboutForm IsNot Nothing Then
            oAboutForm.ShowDialog(Me)
        Else
            MessageBox.Show(Application.ProductName & " " & Application.ProductVersion & Environment.NewLine & sLicense, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Saves an image of the window as PNG.
    ''' </summary>
    Private Sub mnuScreenshot_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuScreenshot.Click
        Using oDialog As New SaveFileDialog
            oDialog.Filter = "PNG (*.png)|*.png"
            ' The file name is the window title with unusable characters removed, then "_" and the
            ' ISO date with its hyphens removed.
            oDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(Date.Now).Replace("-", "") & ".png"
            If oDialog.ShowDialog(Me) = DialogResult.OK Then
                Using bmp As New Bitmap(Me.Width, Me.Height)
                    ' The whole window, including its border and title bar, is drawn at its
                    ' current size.
                    Me.DrawToBitmap(bmp, New Rectangle(0, 0, Me.Width, Me.Height))
                    bmp.Save(oDialog.FileName, Drawing.Imaging.ImageFormat.Png)
                End Using
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Writes every tab as text (label and value of each field, the entries of each list).
    ''' </summary>
    Private Sub mnuTextExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTextExport.Click
        Using oDialog As New SaveFileDialog
            oDialog.Filter = oLanguage.CT("Textdatei") & " (*.txt)|*.txt"
            oDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & ".txt"
            If oDialog.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
            Dim sb As New System.Text.StringBuilder
            For Each oPage As TabPage In tbMain.TabPages
                ' Each tab starts with its title in square brackets, followed by its fields and a
                ' blank line.
                sb.AppendLine("[" & oPage.Text & "]")
                AppendControlText(sb, oPage)
                sb.AppendLine()
            Next
            ' Encoding.UTF8 writes a byte order mark at the start of the file.
            IO.File.WriteAllText(oDialog.FileName, sb.ToString, System.Text.Encoding.UTF8)
        End Using
    End Sub

    Private Sub AppendControlText(ByVal sb As System.Text.StringBuilder, ByVal oParent As Control)
        ' Sorting by Top, then Left, writes each container's fields in rough reading order.
        For Each oControl As Control In oParent.Controls.Cast(Of Control).OrderBy(Function(c) c.Top).ThenBy(Function(c) c.Left)
            ' An invisible control is skipped together with everything inside it, including the
            ' four fields hidden in Load.
            If Not oControl.Visible Then Continue For
            If TypeOf oControl Is Controls1.DataField Then
                ' A DataField writes "label, tab, value". A ComboBox writes all its entries joined
                ' by " | ", and a CheckBox writes "True" or "False".
                sb.AppendLine(LabelOf(oControl) & vbTab & oControl.Text)
            ElseIf TypeOf oControl Is System.Windows.Forms.ComboBox Then
                sb.AppendLine(LabelOf(oControl) & vbTab & String.Join(" | ", CType(oControl, System.Windows.Forms.ComboBox).Items.Cast(Of Object).Select(Function(o) o.ToString)))
            ElseIf TypeOf oControl Is System.Windows.Forms.CheckBox Then
                sb.AppendLine(LabelOf(oControl) & vbTab & CType(oControl, System.Windows.Forms.CheckBox).Checked.ToString)
            ElseIf oControl.HasChildren Then
                AppendControlText(sb, oControl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Text of the label beside a field: same name with "lb" instead of the prefix.
    ''' </summary>
    Private Function LabelOf(ByVal oControl As Control) As String
        ' The first two characters of the name are replaced by "lb", so "dfRam" looks for "lbRam".
        ' Without such a label, the control's own name is written.
        Dim aoLabel() As Control = Me.Controls.Find("lb" & oControl.Name.Substring(2), True)
        If aoLabel.Length > 0 Then Return aoLabel(0).Text
        Return oControl.Name
    End Function

    ''' <summary>
    ''' Opening the application tab refreshes modules and threads; the network tab starts the counter
    ''' timer, which runs only while it is shown.
    ''' </summary>
    Private Sub tbMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbMain.SelectedIndexChanged
        ' dtTimer3 runs only while the network tab is showing.
        dtTimer3.Enabled = tbMain.SelectedTab Is tpInternet
        If tbMain.SelectedTab Is tpApplication Then
            InitModules()
            InitThreads()
        ElseIf tbMain.SelectedTab Is tpPrinter AndAlso Not bPrinterTab AndAlso coPrinter.SelectedIndex >= 0 AndAlso Not bgwPrinter.IsBusy Then
            bgwPrinter.RunWorkerAsync(coPrinter.Text)
        End If
    End Sub

    Private Sub co_SelectedIndexChanged_Tooltip(ByVal sender As Object, ByVal e As EventArgs) Handles coDrives.SelectedIndexChanged, coOpticalDrives.SelectedIndexChanged, coCInstalled.SelectedIndexChanged
        Dim oCombo As Controls1.ComboBox = CType(sender, Controls1.ComboBox)
        ' The tooltip repeats the full entry, which may be wider than the box.
        oCombo.ToolTipText = oCombo.Text
    End Sub

    Private Sub Systeminfo_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Every listed performance counter is disposed when the form is disposed, followed by the
        ' language object.
        For Each oCounter As PerformanceCounter In {pcNetworkSent, pcNetworkReceived, pcNetworkRetransmitted, pcNetworkSent6, pcNetworkReceived6, pcNetworkRetransmitted6, pcNetworkSentBytes, pcNetworkReceivedBytes, pcCurrentBandwidth, pcDataSent, pcDataRecived,
                                                    pcNetworkAdapterSent, pcNetworkAdapterReceived, pcNetworkAdapterSentError, pcNetworkAdapterReceivedError, pcNetworkAdapterSentDiscarded, pcNetworkAdapterReceivedDiscarded}
            oCounter.Dispose()
        Next
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Callback signatures for Win32 window enumeration: a window handle and the caller's lParam,
    ''' returning True to continue.
    ''' </summary>
    Private Delegate Function EnumWindowsProcDelegate(ByVal hWnd As IntPtr, ByVal lParam As Int32) As Boolean
    Private Delegate Function EnumThreadWindowsProcDelegate(ByVal hWnd As IntPtr, ByVal lParam As Int32) As Boolean
    Private Delegate Function EnumChildProcDelegate(ByVal hWnd As IntPtr, ByVal lParam As Int32) As Boolean

End Class
