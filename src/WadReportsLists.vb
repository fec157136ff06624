' Designer-generated half of a Windows Forms report list window: it disposes the designer's
' component container when the form is disposed, declares the menu items, progress bar and
' background worker as WithEvents fields, and holds private state for language, options,
' connection, detail parameters and lookup dictionaries.
Imports ICSharpCode.SharpZipLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadReportsLists
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization, and the Nothing check covers a form with no designer components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportOptionsSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReportOptionsDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents prbStat As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' With WithEvents, handlers using Handles clauses attach to the worker's events whenever this
    ''' field is assigned.
    ''' </summary>
    Friend WithEvents bgwData As System.ComponentModel.BackgroundWorker

#Region "Declaration"

    Private oLanguage As Language

    Private oAlternatingRowsColor As System.Drawing.Color
    Private oOptions As Dictionary(Of String, Object)
    Private tConnection As DB_Connection

    Private sLanguageId As String
    Private dbDataStore As Database

    Private sHeaderText As String

    Private bDetail As Boolean
    Private nDetailList As Integer
    Private sParam1 As String
    Private sParam2 As String
    Private sParam3 As String
    Private sParam4 As String
    Private sColumn As String

    Private oTimer As xxlTimer

    Private dicNoSearch As Dictionary(Of String, String)
    Private dicListNames As Dictionary(Of Integer, String)
    Private dicGender As Dictionary(Of Integer, String)
    Private oHandler As List(Of Object)
    Private bIndexChange As Boolean

    Private nStyle As Integer

    Private bExtendedGender As Boolean
    Private bExtendedGenderStore As Boolean
    Private bLocalReport As Boolean

    Private bNorvivex As Boolean
    Private bStart As Boolean

#End Region

End Class
