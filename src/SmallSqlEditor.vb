' Designer-side part of a Windows Forms editor form: it releases designer-created components when
' the form is disposed and declares the form's menu controls and its connection, timer and
' database fields.
Imports System.ComponentModel
Imports Controls1
Imports cynedex.Config
Imports System.Data.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SmallSqlEditor
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call, not when the finalizer
            ' runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally ensures the base form is still disposed if releasing
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents mnuNewLineReplacementMain As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewLineReplacement As System.Windows.Forms.ToolStripComboBox

    Private tConnection As DB_Connection 'Der aktuelle Connection
    Private dicConnection As Dictionary(Of String, DB_Connection)
    Private oGlobalTimer As xxlTimer
    Private dbData As Database

    '@15.4.2015
End Class
