' Holds the designer-side half of a Windows Forms dialog. It declares the dialog's controls:
' twelve time combo boxes, two data grids with their add, remove and delete buttons, type and
' print radio buttons, check boxes, save, cancel and test buttons, a save-file dialog and a help
' provider. It also releases the component container when the form is disposed. Next to the
' controls it keeps private per-form state: a database connection, an alternating grid row colour,
' a language id, a timeline string and an extended-gender flag.
Imports System.Drawing.Printing
Imports cynedex.Enums

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WadTestProtocol
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form still disposes its handle and child controls
        ' even if disposing the component container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not during
            ' finalization, when managed objects may already be gone. The Nothing check covers a
            ' form where no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The disposing flag is passed on unchanged, so the base class makes the same
            ' explicit-versus-finalizer distinction.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses. Assigning a new
    ''' control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents frTestProtocol As Controls1.Frame
    Friend WithEvents tlpTyp As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents frType4 As Controls1.Frame
    Friend WithEvents coTime12 As Controls1.ComboBox
    Friend WithEvents coTime11 As Controls1.ComboBox
    Friend WithEvents coTime10 As Controls1.ComboBox
    Friend WithEvents coTime9 As Controls1.ComboBox
    Friend WithEvents coTime8 As Controls1.ComboBox
    Friend WithEvents coTime7 As Controls1.ComboBox
    Friend WithEvents frType1 As Controls1.Frame
    Friend WithEvents coTime6 As Controls1.ComboBox
    Friend WithEvents coTime5 As Controls1.ComboBox
    Friend WithEvents coTime4 As Controls1.ComboBox
    Friend WithEvents coTime3 As Controls1.ComboBox
    Friend WithEvents coTime2 As Controls1.ComboBox
    Friend WithEvents coTime1 As Controls1.ComboBox
    Friend WithEvents tblPrintBlock As System.Windows.Forms.DataGridView
    Friend WithEvents lbPrintBlock As Controls1.Label
    Friend WithEvents pbCancel As Controls1.PushButton
    Friend WithEvents pbSave As Controls1.PushButton
    Friend WithEvents dfPrintPages As Controls1.DataField
    Friend WithEvents lnPrintPages As Controls1.Label
    Friend WithEvents pbPrintTest As Controls1.PushButton
    Friend WithEvents rbPrintText As Controls1.RadioButton
    Friend WithEvents rbPrintPrint As Controls1.RadioButton
    Friend WithEvents pbPrintBlockDelete As Controls1.PushButton
    Friend WithEvents panTyp As System.Windows.Forms.Panel
    Friend WithEvents rbTyp1 As Controls1.RadioButton
    Friend WithEvents rbTyp4 As Controls1.RadioButton
    Friend WithEvents scMain As System.Windows.Forms.SplitContainer
    Friend WithEvents tblBlock As System.Windows.Forms.DataGridView
    Friend WithEvents lbBlock As Controls1.Label
    Friend WithEvents tlpButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents tlpPrintBlock As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents panBlock As System.Windows.Forms.Panel
    Friend WithEvents pbBlockRemove As Controls1.PushButton
    Friend WithEvents pbBlockAdd As Controls1.PushButton
    Friend WithEvents panPrintBlock As System.Windows.Forms.Panel
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
    Friend WithEvents ofdSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents frPrint As Controls1.Frame
    Friend WithEvents pbEmptyType1 As Controls1.PushButton
    Friend WithEvents pbEmptyType4 As Controls1.PushButton
    Friend WithEvents cbExtendedHight As Controls1.CheckBox
    Friend WithEvents cbPatientHeader As Controls1.CheckBox
    Friend WithEvents pbDefaultTime As Controls1.PushButton

    ''' <summary>global database object</summary>
    Private tConnection As DB_Connection
    ''' <summary>global datagrid color</summary>
    Private oAlternatingRowsColor As System.Drawing.Color
    ''' <summary>global language id</summary>
    Private sLanguageId As String
    ''' <summary>global Timeline</summary>
    Private sTimeLine As String
    ''' <summary>global extended gender</summary>
    Private bExtendedGender As Boolean

End Class
