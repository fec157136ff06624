Imports Controls1

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadAnamnese
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even when disposing the component list throws.
        Try
            ' When disposing is False the call comes from the finalizer, so the managed component
            ' list must not be touched. components stays Nothing if no component on the control
            ' ever needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuInsert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pbEditor As Controls1.PushButton
    Friend WithEvents tlpContact As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dtpConsultation As Controls1.DateTimePicker

    '//////////////////////////////////////////////////////////Datenfelder/////////////////////////////////////////////////////////////////
    '################################################################################################################################################
    ''' <summary>
    ''' Dim at class level makes these fields Private. Until assigned, the strings hold Nothing
    ''' rather than an empty string, the Booleans False and nType and nStyle zero, so any read
    ''' before assignment sees those values.
    ''' </summary>
    Dim tConnection As DB_Connection
    Dim oLogging As WadLogging
    Dim sCase As String
    Dim sPatient As String
    Dim sLanguageId As String
    Dim nType As Integer
    Dim bExtendedGender As Boolean
    ''' <summary>
    ''' RaiseEvent on ChangeDate does nothing when no handler is attached, so raising it needs no
    ''' Nothing check.
    ''' </summary>
    Public Event ChangeDate As ChangeDateEventHandler

End Class
