' Designer-managed part of a Windows Forms user control that declares its child controls and a
' component container it releases on dispose, plus private fields for a database connection,
' logging, a case string and a consultation date.
Imports System.Runtime.InteropServices
Imports System.ComponentModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadDocumentation
   Inherits System.Windows.Forms.UserControl

   'UserControl overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
   Protected Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
         ' Components are released only on an explicit dispose; finalizer calls skip them.
         If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
         End If
      Finally
         ' Kept in Finally so the base control is disposed even if releasing components throws.
         MyBase.Dispose(disposing)
      End Try
   End Sub

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   Friend WithEvents dfDiag2Other As Controls1.DataField
   Friend WithEvents lbLoc42 As Controls1.Label
   Friend WithEvents lbDiag2Other As Controls1.Label
   Friend WithEvents coLoc22Text As Controls1.ComboBox
   Friend WithEvents coLoc22 As Controls1.ComboBox
   Friend WithEvents lbLoc22 As Controls1.Label

   Private tConnection As DB_Connection
   Private oLogging As WadLogging

   Private sCase As String
   Private dtConsultation As Date

End Class
