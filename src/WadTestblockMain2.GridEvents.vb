' Event handlers for the block grid and the contact fields of this control. NewSubstance refills
' each grid row's substance combo from asSubstances and maps values through dicDefSubstance. The
' contact number and contact name boxes are kept in step through the dictionaries dicContactDef
' and dicDefContact. Row enter and leave paint a highlight and then restore the alternating row
' colours, and grid focus turns cell tool tips on and off.
Imports System.Windows.Forms.DataGridView
Imports System
Imports System.Drawing
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports SevenZip
Imports System.IO.File
Imports System.Threading.Thread

Partial Public Class WadTestblockMain2
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub CancelEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub SaveEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Runs only when PopulateSubstances returns True. Each row's combo is reloaded, and a failure
    ''' in one row is swallowed so the other rows still update.
    ''' </summary>
    Private Sub NewSubstance(ByVal sSubstanceID As String)
        If PopulateSubstances() Then
            For iRow = 0 To tblBlock.RowCount - 1
                Try
                    ' The row whose substance cell is selected is rebuilt as a copy with every
                    ' cell value carried over, gets sSubstanceID's default, and replaces the old
                    ' row at the same index, so the row count and iRow stay aligned.
                    If CType(tblBlock.Rows(iRow).Cells(1), DataGridViewComboBoxCell).Selected Then
                        Dim oRow As New DataGridViewRow()
                        oRow.CreateCells(tblBlock)
                        For iCell = 0 To oRow.Cells.Count - 1
                            oRow.Cells(iCell).Value = tblBlock.Rows(iRow).Cells(iCell).Value
                        Next
                        CType(oRow.Cells(1), DataGridViewComboBoxCell).Items.Clear()
                        CType(oRow.Cells(1), DataGridViewComboBoxCell).Items.AddRange(asSubstances)
                        CType(oRow.Cells(1), DataGridViewComboBoxCell).Value = dicDefSubstance(sSubstanceID)
                        tblBlock.Rows.RemoveAt(iRow)
                        tblBlock.Rows.InsertRange(iRow, New DataGridViewRow() {oRow})
                        CType(tblBlock.Rows(iRow).Cells(1), DataGridViewComboBoxCell).Selected = True
                        Continue For
                    End If
                    ' Other rows keep their own substance, looked up from the key stored in column
                    ' 9. A missing key or an empty cell throws and is skipped by the Catch.
                    CType(tblBlock.Rows(iRow).Cells(1), DataGridViewComboBoxCell).Items.Clear()
                    CType(tblBlock.Rows(iRow).Cells(1), DataGridViewComboBoxCell).Items.AddRange(asSubstances)
                    CType(tblBlock.Rows(iRow).Cells(1), DataGridViewComboBoxCell).Value = dicDefSubstance(tblBlock.Item(9, iRow).Value.ToString)
                Catch
                End Try
            Next
            tblBlock.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Handling the event, even with an empty body, stops the grid from showing its default data
    ''' error dialog.
    ''' </summary>
    Private Sub tblBlock_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlock.DataError

    End Sub

    Private Sub coContactNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coContactNumber.SelectedIndexChanged, coContactNumber.SelectedValueChanged
        ' The Focused check limits this to changes the user makes. Setting coContactNumber from
        ' code does not overwrite the contact name.
        If coContactNumber.Focused Then
            Try
                ' An unknown number raises a lookup error, which is swallowed, so coContact keeps
                ' its old text.
                coContact.Text = dicContactDef.Item(coContactNumber.Text)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Resyncs the name when focus leaves, whether or not the box had focus when its value changed.
    ''' </summary>
    Private Sub coContactNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles coContactNumber.LostFocus
        Try
            coContact.Text = dicContactDef.Item(coContactNumber.Text)
        Catch
        End Try
    End Sub

    Private Sub coContact_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coContact.SelectedIndexChanged
        If coContact.Focused Then
            Try
                ' Uses the reverse dictionary, from contact name to number.
                coContactNumber.Text = dicDefContact(Me.coContact.Text)
            Catch
            End Try
        End If
    End Sub

    Private Sub cbDkgCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbDkgCopy.CheckedChanged
        Call PopulateBlockMain("")
    End Sub


    ''' <summary>
    ''' Colours every cell of the entered row, not only the current cell.
    ''' </summary>
    Private Sub tblBlock_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.RowEnter
        For i As Integer = 0 To tblBlock.ColumnCount - 1
            tblBlock(i, e.RowIndex).Style.BackColor = SystemColors.Highlight
            tblBlock(i, e.RowIndex).Style.ForeColor = SystemColors.HighlightText
        Next
    End Sub

    Private Sub tblBlock_RowLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.RowLeave
        For i As Integer = 0 To tblBlock.ColumnCount - 1
            ' Restores the striping by row index. For example, row 4 gets SystemColors.Window and
            ' row 3 gets oAlternatingRowsColor.
            If e.RowIndex Mod 2 = 0 Then
                tblBlock(i, e.RowIndex).Style.BackColor = SystemColors.Window
            Else
                tblBlock(i, e.RowIndex).Style.BackColor = oAlternatingRowsColor
            End If
            tblBlock(i, e.RowIndex).Style.ForeColor = SystemColors.ControlText
        Next
    End Sub

    Private Sub tblBlock_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellEnter
        ' While bLoadData is set, entering a cell does nothing, so loading does not open editors.
        If Not bLoadData Then
            If tblBlock.CurrentCell.ColumnIndex = 3 Then
                ' Column 3 enters edit mode at once. False leaves the cell's text unselected.
                tblBlock.BeginEdit(False)
            End If
        End If
    End Sub

    Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
        tblBlock.ShowCellToolTips = True
    End Sub

    Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
        tblBlock.ShowCellToolTips = False
    End Sub

    Private Sub WadTestblockMain2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' oLanguage may be Nothing, so it is disposed only if it was created.
        If Not oLanguage Is Nothing Then oLanguage.Dispose()
    End Sub
End Class
