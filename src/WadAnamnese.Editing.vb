' Keeps a user control's combo boxes, editor text box and second-job fields consistent with what
' the user types or picks. Each TextChanged handler hands off to its SelectedIndexChanged handler
' whenever the box has no selected item, so typed text goes through the same path as a pick. The
' editor menu items act directly on dfEditor, and pbEditor opens a WadFreeText dialog and copies
' its edited text back. ValidateJob1 enables the second-job inputs only while coJob1 holds text.
' The Disposed handler releases oLanguage.
Imports System.Net.Mail
Imports System
Imports System.Drawing.Printing
Imports cynedex.InterConnection

Partial Public Class WadAnamnese
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub ChangeDateEventHandler(sender As Object, e As ChangeDateEventArgs)

    ''' <summary>
    ''' Forwards only when SelectedIndex is -1, meaning the text was typed rather than picked; while
    ''' an item is selected, the selection handler is not called from here.
    ''' </summary>
    Private Sub coContact2_TextChanged(sender As Object, e As EventArgs) Handles coContact2.TextChanged
        Try
            If Not coContact2.SelectedIndex = -1 Then
            Else
                coContact2_SelectedIndexChanged(coContact2, e)
            End If
        Catch
            ' If the index check throws, the list is still synced.
            coContact2_SelectedIndexChanged(coContact2, e)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the coContact2 pattern: forwards when nothing is selected, and also forwards if the
    ''' index check throws.
    ''' </summary>
    Private Sub coContact2Text_TextChanged(sender As Object, e As EventArgs) Handles coContact2Text.TextChanged
        Try
            If Not coContact2Text.SelectedIndex = -1 Then
            Else
                coContact2Text_SelectedIndexChanged(coContact2Text, e)
            End If
        Catch
            coContact2Text_SelectedIndexChanged(coContact2Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern for coContact3.
    ''' </summary>
    Private Sub coContact3_TextChanged(sender As Object, e As EventArgs) Handles coContact3.TextChanged
        Try
            If Not coContact3.SelectedIndex = -1 Then
            Else
                coContact3_SelectedIndexChanged(coContact3, e)
            End If
        Catch
            coContact3_SelectedIndexChanged(coContact3, e)
        End Try
    End Sub

    Private Sub coContact3Text_TextChanged(sender As Object, e As EventArgs) Handles coContact3Text.TextChanged
        Try
            If Not coContact3Text.SelectedIndex = -1 Then
            Else
                coContact3Text_SelectedIndexChanged(coContact3Text, e)
            End If
        Catch
            coContact3Text_SelectedIndexChanged(coContact3Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern for coIndication.
    ''' </summary>
    Private Sub coIndication_TextChanged(sender As Object, e As EventArgs) Handles coIndication.TextChanged
        Try
            If Not coIndication.SelectedIndex = -1 Then
            Else
                coIndication_SelectedIndexChanged(coIndication, e)
            End If
        Catch
            coIndication_SelectedIndexChanged(coIndication, e)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern, but passes coIndication rather than coIndicationText as the
    ''' sender.
    ''' </summary>
    Private Sub coIndicationText_TextChanged(sender As Object, e As EventArgs) Handles coIndicationText.TextChanged
        Try
            If Not coIndicationText.SelectedIndex = -1 Then
            Else
                coIndicationText_SelectedIndexChanged(coIndication, e)
            End If
        Catch
            coIndicationText_SelectedIndexChanged(coIndication, e)
        End Try
    End Sub


#Region "Editor"
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCopy.Click
        dfEditor.Copy()
    End Sub

    ''' <summary>
    ''' Any exception from Paste is swallowed, so a paste that fails leaves the text as it was.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuInsert.Click
        Try
            dfEditor.Paste()
        Catch

        End Try
    End Sub

    Private Sub AusschneidenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuCut.Click
        dfEditor.Cut()
    End Sub

    ''' <summary>
    ''' With a selection, deletes it. Otherwise deletes the one character after the caret, as the
    ''' Delete key would.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If Not String.IsNullOrEmpty(dfEditor.SelectedText) Then
            dfEditor.SelectedText = ""
        Else
            Try
                ' Rebuilds Text around the caret. For "abc" with the caret at 1, this gives "a" +
                ' "c" = "ac". At the end of the text, Substring(nPos + 1) throws; the exception is
                ' caught, so nothing changes.
                Dim nPos As Integer = dfEditor.SelectionStart
                dfEditor.Text = dfEditor.Text.Substring(0, nPos) + dfEditor.Text.Substring(nPos + 1)
                ' Assigning Text moves the caret, so it is put back at nPos with an empty
                ' selection.
                dfEditor.Select(nPos, 0)
            Catch

            End Try
        End If
    End Sub

    Private Sub AllesAuswählenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuSelectAll.Click
        dfEditor.SelectAll()
    End Sub

    Private Sub RückgängigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuUndo.Click
        dfEditor.Undo()
    End Sub

    Private Sub WiederholenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuRedo.Click
        dfEditor.Redo()
    End Sub

    Private Sub pbEditor_Click(sender As Object, e As EventArgs) Handles pbEditor.Click
        ' The two branches differ only in the fifth argument, which carries bHistoric's value.
        If bHistoric Then
            Using dlg As New WadFreeText(nStyle, dfEditor.Text, 1, "", True, False, False)
                dlg.ShowDialog()
                ' Copies the dialog's text back however the dialog was closed.
                dfEditor.Text = dlg.dfEditor.Text
            End Using
        Else
            Using dlg As New WadFreeText(nStyle, dfEditor.Text, 1, "", False, False, False)
                dlg.ShowDialog()
                dfEditor.Text = dlg.dfEditor.Text
            End Using
        End If
    End Sub


#End Region

#Region "Validation"

    ''' <summary>
    ''' Works as a gate: the second-job inputs can only be used once coJob1 has non-blank text.
    ''' </summary>
    Private Sub ValidateJob1()
        If String.IsNullOrWhiteSpace(coJob1.Text) Then
            pbJob2.Enabled = False
            coJob2.Enabled = False
            coJob2Text.Enabled = False
            coChangesSkin2.Enabled = False
            dfJob2From.Enabled = False
            dfJob2To.Enabled = False
            ' Clears the second-job values as well as disabling the inputs, so no values are left
            ' behind while job 1 is empty. In this branch pbJobNorvivex is disabled but its
            ' Visible state is left unchanged.
            dfJob2From.Text = ""
            dfJob2To.Text = ""
            coJob2.Text = ""
            coJob2Text.Text = ""
            pbJobNorvivex.Enabled = False
        Else
            pbJob2.Enabled = True
            coJob2.Enabled = True
            coJob2Text.Enabled = True
            dfJob2From.Enabled = True
            dfJob2To.Enabled = True
            ' coChangesSkin2 stays disabled when nType is 1, even when job 1 is filled.
            If nType = 1 Then
                coChangesSkin2.Enabled = False
            Else
                coChangesSkin2.Enabled = True
            End If
            ' A missing WithNorvivexAnamnese option hides the button. A value that CBool cannot
            ' convert throws InvalidCastException.
            If oOptions.ContainsKey("WithNorvivexAnamnese") Then
                If Not CBool(oOptions("WithNorvivexAnamnese")) Then
                    pbJobNorvivex.Enabled = False
                    pbJobNorvivex.Visible = False
                Else
                    pbJobNorvivex.Enabled = True
                    pbJobNorvivex.Visible = True
                End If
            Else
                pbJobNorvivex.Enabled = False
                pbJobNorvivex.Visible = False
            End If

        End If
    End Sub

#End Region

    Private Sub WadAnamnese_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' The null check covers the case where oLanguage was never assigned.
        If oLanguage IsNot Nothing Then
            oLanguage.Dispose()
        End If
    End Sub

End Class
