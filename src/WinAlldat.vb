' Declares form-typed fields WithEvents, so this partial form class can handle their events.
Imports System.Drawing.Drawing2D
Imports System.Net.Mail
Imports SevenZip
Imports System.Management
Imports System.Environment
Imports Microsoft.Win32

Partial Public Class WinAlldat
  Inherits Form

#Region "Menüaufrufe"
  ''' <summary>
  ''' Stays Nothing until assigned, and its events reach handlers only after assignment.
  ''' </summary>
  Private WithEvents frmWadCase As WadCase

  Private WithEvents frmOptions As WadOptions
  Private WithEvents frmExport As WadExport
#End Region

End Class
