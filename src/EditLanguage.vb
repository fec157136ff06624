' Form class that frees its designer components on disposal and declares a sort context menu with
' its items, several Database fields and a row colour for the form's other members.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EditLanguage
    Inherits System.Windows.Forms.Form

    'Komponente überschreibt den Löschvorgang der Komponentenliste.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the components throws.
        Try
            ' Managed components are released only on explicit disposal and only when the
            ' container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuSort As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuSortUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSortAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSortId As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOverrideAutoSize As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private.
    ''' </summary>
    Dim dbLanguage As Database
    Dim dbLanguage1 As Database
    Dim dbLanguage2 As Database
    Dim dbLanguage3 As Database
    Dim dbLanguage4 As Database
    Dim dbLanguageSettings As Database
    Dim oAlternatingRowsColor As Color
End Class
