' Holds the designer side of a user control: its component container, its disposal, and the
' private fields and events that the rest of the class shares. Dispose frees the designer
' components before the base class cleans up.
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose, because during finalization
            ' other managed objects may already be gone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base dispose still runs if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

  Private oLanguage As Language
  Private oLogging As WadLogging
  Private dbReaction As Database
  Private sLanguageId As String
  Private oAlternatingRowsColor As Color
  Private nCoCaseLeft As Integer
  Private nCoPatientLeft As Integer

  ''' <summary>
  ''' Values are looked up by string key and stored as Object, so callers must cast them.
  ''' </summary>
  Private oOptions As Dictionary(Of String, Object)
  Private bExtendedGender As Boolean
  Private sPatientCountry As String

  Private oStartTimer As xxlTimer
  ''' <summary>
  ''' Raising any of these events does nothing when no handler is attached.
  ''' </summary>
  Public Event Status As StatusEventHandler
  Public Event HasPatient As HasPatientEventHandler
  Public Event PatientData As PatientDataEventHandler
  Public Event HasAnamneseText As HasAnamneseTextEventHandler
  Public Event RefreshMenue As RefreshMenueEventHandler
  Public Event Historic As HistoricEventHandler
  Public Event LogFile As LogFileEventHandler

End Class
