' Defines the designer-maintained part of the ReportIni form: disposal of its component container,
' five event-bound custom controls, and two private fields that the rest of the class uses.
Option Explicit On 
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports cynedex.SharedClass
Imports cynedex.SharedGlobalVar
Imports Controls1
Imports System.Threading.Thread
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ReportIni
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components is Nothing when the designer added no components, so the check avoids a
            ' null call; with disposing False, managed components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base Form cleanup still runs if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pbKeyfileSearch As Controls1.PushButton
    Friend WithEvents pbKeyfileDelete As Controls1.PushButton
    Friend WithEvents dfKeyfile As Controls1.DataField
    Friend WithEvents lbReducedLogging As Controls1.Label
    Friend WithEvents cbReducedLogging As Controls1.ToggleSwitch

#Region "Members"
    Private bTrustedConnectionStore As Boolean
    Private dbData As Database
#End Region

End Class
