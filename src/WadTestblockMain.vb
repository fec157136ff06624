' Declares the designer-side part of a Windows Forms user control. It holds the child controls the
' control hosts, the private state its logic keeps, and two events, Save and Cancel, that a host
' can subscribe to. Every child control is declared WithEvents, so handlers can attach to their
' events through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadTestblockMain
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose; when disposing is False, as
            ' from a finalizer, managed objects are left untouched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base UserControl is disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents coContact As Controls1.ComboBox
    Friend WithEvents coBlock As Controls1.ComboBox
    Friend WithEvents dfBlockdef As Controls1.DataField
    Friend WithEvents dfBlock As Controls1.DataField
    Friend WithEvents lbContact As Controls1.Label
    Friend WithEvents lbBlockDef As Controls1.Label
    Friend WithEvents lbBlock As Controls1.Label
    Friend WithEvents pbTestSubstances As Controls1.PushButton
    Friend WithEvents coTestart As Controls1.ComboBox
    Friend WithEvents lbTestart As Controls1.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbDate As Controls1.Label
    Friend WithEvents pbDeleteBlock As Controls1.PushButton
    Friend WithEvents Frame2 As Controls1.Frame
    Friend WithEvents pbDeleteRow As Controls1.PushButton
    Friend WithEvents pbCopyRow As Controls1.PushButton
    Friend WithEvents pbAddRow As Controls1.PushButton
    Friend WithEvents pbInsertRow As Controls1.PushButton
    Friend WithEvents Frame1 As Controls1.Frame
    Friend WithEvents pbSaveBlock As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbBlockExport As Controls1.PushButton
    Friend WithEvents pbBlockCopy As Controls1.PushButton
    Friend WithEvents tblBlock As System.Windows.Forms.DataGridView
    Friend WithEvents pbNewBlock As Controls1.PushButton
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can use these
    ''' controls directly without invoking.
    ''' </summary>
    Friend WithEvents dtUpdate As System.Windows.Forms.Timer
    Friend WithEvents coContactNumber As Controls1.ComboBox
    Friend WithEvents lbDisable As Controls1.Label

#Region "init"
    Private oAlternatingRowsColor As Color
    Private oLogging As WadLogging
    Private sLanguageId As String
    Private sCase As String

    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until something assigns it, and indexing it
    ''' before then throws.
    ''' </summary>
    Private asVehicle() As String

#End Region

#Region "var"

    Private frmSubstanceSelect As WadTestSubstanceSelect

    Private frmSelection As WadSelection

    Private sOldValues As String

#End Region

    ''' <summary>
    ''' Both events pass only sender and an EventArgs, so subscribers get no data from the event
    ''' itself and must read it from the control.
    ''' </summary>
    Public Event Save As SaveEventHandler
    Public Event Cancel As CancelEventHandler
    ''' <summary>
    ''' These delegate types are nested in this class, so code outside it names them as
    ''' WadTestblockMain.SaveEventHandler and WadTestblockMain.CancelEventHandler.
    ''' </summary>
    Public Delegate Sub SaveEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub CancelEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

End Class
