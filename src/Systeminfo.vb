' Declares the controls and fields of a designer-generated Windows Forms form that lays out
' process statistics, among them memory sizes, working-set limits, handle, thread and module
' counts, processor times, priority settings and garbage-collector heap figures. Each figure gets
' a DataField for its value and a Label naming it. Handles, threads and modules also get a
' ComboBox and a PushButton each. Single fields for sent, received and retransmitted figures come
' in two sets. Native user32 functions for window enumeration, titles and class names are declared
' as Shared members.
Imports System.Data.SqlClient
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Management
Imports System.Xml.Serialization
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Diagnostics
Imports System.Security.Permissions
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Systeminfo
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, these fields let event handlers bind with Handles clauses; df and lb
    ''' prefixes pair each DataField with the Label that names it.
    ''' </summary>
    Friend WithEvents dfNonpagedSystemMemorySize As Controls1.DataField
    Friend WithEvents lbNonpagedSystemMemorySize As Controls1.Label
    Friend WithEvents dfWorkingSet As Controls1.DataField
    Friend WithEvents lbWorkingSet As Controls1.Label
    Friend WithEvents dfVirtualMemorySize As Controls1.DataField
    Friend WithEvents lbVirtualMemorySize As Controls1.Label
    Friend WithEvents Frame2 As Controls1.Frame
    Friend WithEvents DataField11 As Controls1.DataField
    Friend WithEvents lbUserProcessorTime As Controls1.Label
    Friend WithEvents frApplication As Controls1.Frame
    Friend WithEvents dfId As Controls1.DataField
    Friend WithEvents lbSessionId As Controls1.Label
    Friend WithEvents DataField7 As Controls1.DataField
    Friend WithEvents lbId As Controls1.Label
    Friend WithEvents DataField8 As Controls1.DataField
    Friend WithEvents lbPriorityClass As Controls1.Label
    Friend WithEvents dfStartTime As Controls1.DataField
    Friend WithEvents lbStartTime As Controls1.Label
    Friend WithEvents dfTotalProcessorTime As Controls1.DataField
    Friend WithEvents lbTotalProcessorTime As Controls1.Label
    Friend WithEvents dfHandleCount As Controls1.DataField
    Friend WithEvents lbHandleCount As Controls1.Label
    Friend WithEvents dfThreads As Controls1.DataField
    Friend WithEvents lbThreads As Controls1.Label
    Friend WithEvents dfProcessName As Controls1.DataField
    Friend WithEvents lbProcessName As Controls1.Label
    Friend WithEvents dfModules As Controls1.DataField
    Friend WithEvents lbModules As Controls1.Label
    Friend WithEvents dfSessionId As Controls1.DataField
    ''' <summary>
    ''' The priority-boost setting pairs this label with the cbPriorityBoostEnabled CheckBox rather
    ''' than with a DataField.
    ''' </summary>
    Friend WithEvents lbPriorityBoostEnabled As Controls1.Label
    Friend WithEvents dfPriorityClass As Controls1.DataField
    Friend WithEvents cbPriorityBoostEnabled As Controls1.CheckBox
    Friend WithEvents dfUserProcessorTime As Controls1.DataField
    ''' <summary>
    ''' Handles, threads and modules each have a ComboBox here and a matching PushButton below.
    ''' </summary>
    Friend WithEvents coHandle As Controls1.ComboBox
    Friend WithEvents coThreads As Controls1.ComboBox
    Friend WithEvents coModules As Controls1.ComboBox
    Friend WithEvents pbModules As Controls1.PushButton
    Friend WithEvents pbHandle As Controls1.PushButton
    Friend WithEvents pbThreads As Controls1.PushButton
    Friend WithEvents dfWorkingSetMax As Controls1.DataField
    Friend WithEvents lbWorkingSetMax As Controls1.Label
    Friend WithEvents dfWorkingSetMin As Controls1.DataField
    Friend WithEvents lbWorkingSetMin As Controls1.Label
    Friend WithEvents dfPrivateMemorySize As Controls1.DataField
    Friend WithEvents lbPrivateMemorySize As Controls1.Label
    Friend WithEvents dfPagedMemorySizeMax As Controls1.DataField
    Friend WithEvents lbPagedMemorySizeMax As Controls1.Label
    Friend WithEvents dfVirtualMemorySizeMax As Controls1.DataField
    Friend WithEvents lbVirtualMemorySizeMax As Controls1.Label
    Friend WithEvents dfFragmentedBytes As Controls1.DataField
    Friend WithEvents lbFragmentedBytes As Controls1.Label
    Friend WithEvents dfHeapSizeBytes As Controls1.DataField
    Friend WithEvents lbHeapSizeBytes As Controls1.Label
    Friend WithEvents dfPromotedBytes As Controls1.DataField
    Friend WithEvents lbPromotedBytes As Controls1.Label
    Friend WithEvents dfFinalizationPendingCount As Controls1.DataField
    Friend WithEvents lbFinalizationPendingCount As Controls1.Label
    Friend WithEvents dfMaxWorkingSet As Controls1.DataField
    Friend WithEvents lbMaxWorkingSet As Controls1.Label

    Private nVersion As Integer
    Private sLicense As String
#Region "Performance_Counter"

#End Region

    Private nData As Long

    ''' <summary>
    ''' The first set of Single fields; the second set below carries a 6 suffix and is kept apart
    ''' from this one.
    ''' </summary>
    Private nSentMax As Single
    Private nReceivedMax As Single
    Private nRetransmittedMax As Single

    Private nSendMax6 As Single
    Private nReceivedMax6 As Single
    Private nRetransmittedMax6 As Single

    Private oAboutForm As Form
    ''' <summary>
    ''' Windows sends WM_DEVICECHANGE, value &amp;H219, when the device configuration changes; this
    ''' constant lets code compare Message.Msg against it.
    ''' </summary>
    Private Const WM_DEVICECHANGE As Integer = &H219
#Region "Necessary Methods and EnumsStructurs"

#End Region

    ''' <summary>
    ''' nMaxCount counts the terminating null, so the StringBuilder needs the GetWindowTextLength
    ''' result plus one; a 4-character title like "Calc" needs a capacity and nMaxCount of 5, and
    ''' the function returns 4.
    ''' </summary>
    <DllImport("USER32.DLL")> _
    Private Shared Function GetWindowText(ByVal hWnd As IntPtr, ByVal lpString As StringBuilder, ByVal nMaxCount As Int32) As Int32
    End Function
    ''' <summary>
    ''' Returns the title length in characters without the terminator, so a window with no title
    ''' gives 0.
    ''' </summary>
    <DllImport("USER32.DLL")> _
    Private Shared Function GetWindowTextLength(ByVal hWnd As IntPtr) As Int32
    End Function
    <DllImport("user32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function GetDesktopWindow() As IntPtr
    End Function

    ''' <summary>
    ''' Windows calls the delegate once per top-level window with the given lParam; enumeration
    ''' stops early when the callback returns False.
    ''' </summary>
    Private Declare Function EnumWindows Lib "user32" (ByVal lpEnumFunc As EnumWindowsProcDelegate, ByVal lParam As Int32) As Boolean

    ''' <summary>
    ''' Only windows owned by the given thread are passed to the callback, so dwThreadId must belong
    ''' to a thread that has windows.
    ''' </summary>
    Private Declare Function EnumThreadWindows Lib "user32" (ByVal dwThreadId As IntPtr, ByVal lpfn As EnumThreadWindowsProcDelegate, ByVal lParam As Int32) As Int32

    ''' <summary>
    ''' The A alias binds the ANSI entry point, and Declare marshals the StringBuilder as ANSI to
    ''' match; nMaxCount limits the characters copied, terminator included.
    ''' </summary>
    Private Declare Function GetClassName Lib "user32" Alias "GetClassNameA" (ByVal hwnd As IntPtr, ByVal lpClassName As StringBuilder, ByVal nMaxCount As Int32) As IntPtr

    ''' <summary>
    ''' The callback receives every descendant of the parent window, not only its direct children.
    ''' </summary>
    Private Declare Function EnumChildWindows Lib "user32" (ByVal hWndParent As Int32, ByVal lpEnumFunc As EnumChildProcDelegate, ByVal lParam As Int32) As Int32
End Class
