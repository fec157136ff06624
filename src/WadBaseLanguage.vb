' Designer half of a Windows Forms window: it holds the form's control references and releases the
' designer component container on disposal before the base form cleans up, while the two private
' fields keep per-form state for code elsewhere in the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadBaseLanguage
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose still runs if disposing the component
        ' container throws.
        Try
            ' Managed components are released only on an explicit Dispose call, not from
            ' finalization, and components stays Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a new control to a field
    ''' moves those handlers onto it automatically.
    ''' </summary>
    Friend WithEvents PushButton43 As Controls1.PushButton
    Friend WithEvents PushButton44 As Controls1.PushButton
    Friend WithEvents PushButton45 As Controls1.PushButton
    Friend WithEvents PushButton46 As Controls1.PushButton
    Friend WithEvents PushButton47 As Controls1.PushButton
    Friend WithEvents PushButton48 As Controls1.PushButton
    Friend WithEvents PushButton49 As Controls1.PushButton
    Friend WithEvents PushButton50 As Controls1.PushButton

    Friend WithEvents PushButton51 As Controls1.PushButton
    Friend WithEvents PushButton52 As Controls1.PushButton
    Friend WithEvents PushButton53 As Controls1.PushButton
    Friend WithEvents PushButton54 As Controls1.PushButton
    Friend WithEvents PushButton55 As Controls1.PushButton
    Friend WithEvents PushButton56 As Controls1.PushButton
    Friend WithEvents PushButton57 As Controls1.PushButton
    Friend WithEvents pbAll As Controls1.PushButton
    Friend WithEvents PushButton59 As Controls1.PushButton
    Friend WithEvents PushButton60 As Controls1.PushButton
    Friend WithEvents frLanguage As Controls1.Frame
    Friend WithEvents PushButton58 As Controls1.PushButton
    Friend WithEvents rbTextPosition As Controls1.RadioButton
    Friend WithEvents rbText As Controls1.RadioButton
    Friend WithEvents rbDefault As Controls1.RadioButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lbLanguage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbZoom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbWindowsZoom As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents PushButton61 As Controls1.PushButton
    Friend WithEvents PushButton62 As Controls1.PushButton
    Friend WithEvents PushButton63 As Controls1.PushButton
    Friend WithEvents PushButton64 As Controls1.PushButton

    Private tConnection As DB_Connection
    ''' <summary>
    ''' Values are typed as Object, so each read needs a cast, and a missing key throws on indexer
    ''' access.
    ''' </summary>
    Private oOptions As Dictionary(Of String, Object)
End Class
