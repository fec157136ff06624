' Declares the designer half of a Windows Forms dialog: a disposal override, the child controls
' held as WithEvents fields, and private fields for options, a version number, connection settings
' and a second form. Besides five frames, the controls follow one pattern nine times: a label, a
' data field, matching Test and Time data fields and a push button sharing the same name stem. A
' change to one entry therefore usually has counterparts in the other eight. The two forms timers
' and the background worker are the only members that run code later or off the UI thread.
Imports Controls1.Translate
Imports WinAllDat
Imports Microsoft.Win32
Imports System.Threading
Imports System.Security.Cryptography
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadDbTest
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form still releases its handle and controls even if
        ' disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. Components stays Nothing if no container was ever created.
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
    ''' WithEvents lets handlers bind to these controls through Handles clauses, and assigning a new
    ''' instance to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents frOdbc As Controls1.Frame
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents frSqlite As Controls1.Frame
    Friend WithEvents lbRepOdbc As Controls1.Label
    Friend WithEvents lbSqliteRep As Controls1.Label
    Friend WithEvents lbSqliteNet As Controls1.Label
    Friend WithEvents frSqlserver As Controls1.Frame
    Friend WithEvents lbSqlServer As Controls1.Label
    Friend WithEvents dfRepOdbcTest As Controls1.DataField
    Friend WithEvents dfRepOdbc As Controls1.DataField
    Friend WithEvents dfSqliteRepTest As Controls1.DataField
    Friend WithEvents dfSqliteRep As Controls1.DataField
    Friend WithEvents dfSqliteNetTest As Controls1.DataField
    Friend WithEvents dfSqliteNet As Controls1.DataField
    Friend WithEvents dfSqlServerTest As Controls1.DataField
    Friend WithEvents dfSqlServer As Controls1.DataField
    Friend WithEvents frAdo As Controls1.Frame
    Friend WithEvents dfAdoPathTest As Controls1.DataField
    Friend WithEvents dfAdoPath As Controls1.DataField
    Friend WithEvents dfAdoOdbcTest As Controls1.DataField
    Friend WithEvents dfAdoOdbc As Controls1.DataField
    Friend WithEvents lbAdoPath As Controls1.Label
    Friend WithEvents lbAdoOdbc As Controls1.Label
    Friend WithEvents dfSqliteLanguageTest As Controls1.DataField
    Friend WithEvents dfSqliteLanguage As Controls1.DataField
    Friend WithEvents lbSqliteLanguage As Controls1.Label
    Friend WithEvents dfSqlitePathTest As Controls1.DataField
    Friend WithEvents dfSqlitePath As Controls1.DataField
    Friend WithEvents lbSqlitePath As Controls1.Label
    Friend WithEvents frActual As Controls1.Frame
    Friend WithEvents dfActualTest As Controls1.DataField
    Friend WithEvents lbActual As Controls1.Label
    Friend WithEvents dfActual As Controls1.DataField
    Friend WithEvents pbRepOdbc As Controls1.PushButton
    Friend WithEvents pbSqliteLanguage As Controls1.PushButton
    Friend WithEvents pbSqliteRep As Controls1.PushButton
    Friend WithEvents pbSqlitePath As Controls1.PushButton
    Friend WithEvents pbSqliteNet As Controls1.PushButton
    Friend WithEvents pbSqlServer As Controls1.PushButton
    Friend WithEvents pbAdoPath As Controls1.PushButton
    Friend WithEvents pbAdoOdbc As Controls1.PushButton
    Friend WithEvents pbActual As Controls1.PushButton
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers may touch the controls
    ''' directly.
    ''' </summary>
    Friend WithEvents dtTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' DoWork runs on a pool thread, where controls must not be touched. When the worker is started
    ''' from the UI thread, progress and completion events are raised back on it.
    ''' </summary>
    Friend WithEvents bgwSqlServer As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbSysteminfo As Controls1.PushButton
    Friend WithEvents timerTimerStart As System.Windows.Forms.Timer
    Friend WithEvents dfRepOdbcTime As Controls1.DataField
    Friend WithEvents dfSqliteLanguageTime As Controls1.DataField
    Friend WithEvents dfSqliteRepTime As Controls1.DataField
    Friend WithEvents dfSqlitePathTime As Controls1.DataField
    Friend WithEvents dfSqliteNetTime As Controls1.DataField
    Friend WithEvents dfSqlServerTime As Controls1.DataField
    Friend WithEvents dfAdoPathTime As Controls1.DataField
    Friend WithEvents dfAdoOdbcTime As Controls1.DataField
    Friend WithEvents dfActualTime As Controls1.DataField
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider

    ''' <summary>
    ''' Values are stored as Object, so readers must cast them. The indexer throws for a key that is
    ''' absent.
    ''' </summary>
    Private oOptions As Dictionary(Of String, Object)

    Private nVersion As Integer

    Private tConnectionIntern As DB_Connection
    Private sDatabasePath As String
    Private sServerName As String
    Private sUserId As String
    Private sUserPass As String

    Private bNorvivex As Boolean

    Private oAboutForm As Form

End Class
