' Groups related values into private structures nested in the form, such as a file path with type
' and password, a flag with path and error text, and source and destination DB_Connection objects
' with options. They hold fields only, with no methods or checks.
Option Strict Off
Option Explicit On

Imports SevenZip.Sdk.Compression.Lzma
Imports System.ComponentModel

Partial Public Class WinAlldat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' As a Structure, each assignment or ByVal argument copies every field, so changes made to a
    ''' copy leave the original unchanged.
    ''' </summary>
    Private Structure BGW_BACKUP
        Dim sFilePath As String
        Dim sType As String
        Dim sPassword As String
        Dim bClose As Boolean
        Dim bNorvivex As Boolean
    End Structure

    Private Structure BGW_RESULT
        Dim bResult As Boolean
        Dim sPath As String
        Dim bClose As Boolean
        Dim sError As String
    End Structure

    Private Structure GBW_PSEUDDONYM
        Dim oConnectionSource As DB_Connection
        Dim oConnectionDestination As DB_Connection
        Dim bCreateAndCopy As Boolean
        Dim bFullPseudonymization As Boolean
        Dim bRefresh As Boolean
        Dim sZip As String
        Dim sZipPwd As String
    End Structure

    Private Structure OLD_VERSION
        Dim sResult As String
        Dim nDays As Integer
    End Structure

    Private Structure TRUECRYPT
        Dim sEnviroment As String
        Dim sVolume As String
        Dim sDriveLetter As String
        Dim sPassword As String
        Dim sKey As String
        Dim bClose As Boolean
    End Structure
#Region "Control member variables"
#End Region

End Class
