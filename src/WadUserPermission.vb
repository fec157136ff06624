' Windows Forms dialog with designer-declared fields for three KIS path rows, numbered 4 down to
' 2, plus private form state: a database connection, an options dictionary keyed by string and
' three Boolean flags. The Dispose override tears down designer components before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadUserPermission
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on explicit disposal, not during finalization, and only
            ' if the designer created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still disposes even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each row has four controls, a label, a data field and two push buttons, and WithEvents lets
    ''' handlers attach through Handles clauses.
    ''' </summary>
    Friend WithEvents pbKisPathInfo4 As Controls1.PushButton
    Friend WithEvents pbKisPath4 As Controls1.PushButton
    Friend WithEvents dfKisPath4 As Controls1.DataField
    Friend WithEvents lbKisPath4 As Controls1.Label
    Friend WithEvents pbKisPathInfo3 As Controls1.PushButton
    Friend WithEvents pbKisPath3 As Controls1.PushButton
    Friend WithEvents dfKisPath3 As Controls1.DataField
    Friend WithEvents lbKisPath3 As Controls1.Label
    Friend WithEvents pbKisPathInfo2 As Controls1.PushButton
    Friend WithEvents pbKisPath2 As Controls1.PushButton
    Friend WithEvents dfKisPath2 As Controls1.DataField
    Friend WithEvents lbKisPath2 As Controls1.Label

    Private tConnection As DB_Connection
    Private oOptions As Dictionary(Of String, Object)
    Private bNorvivex As Boolean
    Private bFW4Update As Boolean
    Private bReadOnlyInstall As Boolean
End Class
