' Declares the designer-managed half of a Windows Forms user control: the child controls, each
' held in a WithEvents field so that Handles clauses can bind to its events, plus private state,
' the Save and Cancel events the control raises, and its Dispose override. Dispose tears down the
' component container before the base control's own cleanup.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadTestblockMain2
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers can touch the other
    ''' controls directly without marshalling.
    ''' </summary>
    Friend WithEvents dtUpdate As System.Windows.Forms.Timer
    Friend WithEvents coContact As Controls1.ComboBox
    Friend WithEvents coBlock As Controls1.ComboBox
    Friend WithEvents dfBlockdef As Controls1.DataField
    Friend WithEvents dfBlock As Controls1.DataField
    Friend WithEvents pbSaveBlock As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbDeleteRow As Controls1.PushButton
    Friend WithEvents pbCopyRow As Controls1.PushButton
    Friend WithEvents pbAddRow As Controls1.PushButton
    Friend WithEvents pbInsertRow As Controls1.PushButton
    Friend WithEvents lbContact As Controls1.Label
    Friend WithEvents lbBlockDef As Controls1.Label
    Friend WithEvents lbBlock As Controls1.Label
    Friend WithEvents coTestart As Controls1.ComboBox
    Friend WithEvents lbTestart As Controls1.Label
    Friend WithEvents Frame2 As Controls1.Frame
    Friend WithEvents Frame1 As Controls1.Frame
    Friend WithEvents pbBlockExport As Controls1.PushButton
    Friend WithEvents pbBlockCopy As Controls1.PushButton
    Friend WithEvents tblBlock As System.Windows.Forms.DataGridView
    Friend WithEvents pbNewBlock As Controls1.PushButton
    Friend WithEvents frTestSubstances As Controls1.Frame
    Friend WithEvents coContactNumber As Controls1.ComboBox
    Friend WithEvents cbDkgCopy As Controls1.CheckBox
    Friend WithEvents lbDisable As Controls1.Label
    Friend WithEvents pbTestSubstances As Controls1.PushButton
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbDate As Controls1.Label

    Private oAlternatingRowsColor As Drawing.Color
    Private oLogging As WadLogging
    Private sLanguageId As String

    ''' <summary>
    ''' These dynamic arrays stay Nothing until assigned or ReDim'd, so any reader must allow for
    ''' that before indexing or taking their length.
    ''' </summary>
    Private asVehicle() As String
    Private asManufacture() As String
    Private asSubstances() As String

    ' Für das angezeigte BData und Daten vom TestBlock-Main werden die Id's gespeichert
    Private sBlockIdStore As String     ' Speichern Block Nr.

    Private frmSubstanceSelect As WadTestSubstanceNew
    Private frmSelection As WadSelection

    Private bDkg As Boolean

    ''' <summary>
    ''' Listeners need a reference to this control to attach; the delegate types fix the handler
    ''' signatures.
    ''' </summary>
    Public Event Save As SaveEventHandler
    Public Event Cancel As CancelEventHandler

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components can be Nothing, hence the check; it is disposed only on an explicit
            ' Dispose call (disposing True), never during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base control's cleanup still runs if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
