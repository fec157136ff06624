' A dialog lists the report's export columns as rows of a one-column grid and lets the user select
' some of them. Rows named by keys already in the passed dictionary start selected. On OK, that
' same dictionary is cleared and refilled with the selected names, each with an empty value, so
' the caller reads the result from the object it passed in.
Imports System.Windows.Forms

Public Class ReportExportColumnList

    Private oReport As Report
    Private dicColumns As Dictionary(Of String, String)
    Private oLanguage As New Language

    Public Sub New(ByVal oReport As Report, ByVal dicColumns As Dictionary(Of String, String), ByVal oStyle As Language.ControlStyle)

        InitializeComponent()
        tblData.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")

        Me.oReport = oReport
        Me.dicColumns = dicColumns

        ' A Nothing argument is replaced by an empty dictionary, so the dialog still works but the
        ' caller gets no selection back.
        If Me.dicColumns Is Nothing Then
            Me.dicColumns = New Dictionary(Of String, String)
        End If

        lbStatus.Text = ""
        lbCount.Text = ""

    End Sub

    Private Sub ReportExportColumnList_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim column As New DataGridViewTextBoxColumn
        column.Name = "ColumnList"
        column.HeaderText = Me.Text
        tblData.Columns.Add(column)

        For Each oColumn As String In oReport.GetColumnOrder(True, True)
            Dim row As New DataGridViewRow
            row.CreateCells(tblData)
            row.Cells(0).Value = oColumn
            tblData.Rows.Add(row)
        Next
        tblData.Refresh()
        ' Any selection is cleared first, so the only selected rows are the dictionary matches
        ' below.
        tblData.ClearSelection()

        If dicColumns.Count > 0 Then
            ' Keys that match no row are ignored here, and they are lost once OK refills the
            ' dictionary.
            For i As Integer = 0 To tblData.Rows.Count - 1
                If dicColumns.ContainsKey(tblData.Rows(i).Cells(0).Value.ToString) Then
                    tblData.Rows(i).Selected = True
                End If
            Next
        End If

        lbStatus.Text = oLanguage.CT("Anzahl Spalten:") & " " & tblData.Rows.Count.ToString
        ' This counts the rows actually selected, as the selection change handler does.
        lbCount.Text = oLanguage.CT("Ausgewählte Spalten:") & " " & tblData.SelectedRows.Count.ToString

    End Sub

    Private Sub pbClear_Click(sender As Object, e As EventArgs) Handles pbClear.Click
        tblData.ClearSelection()
    End Sub

    Private Sub pbOk_Click(sender As Object, e As EventArgs) Handles pbOk.Click

        ' Columns that are no longer selected drop out because the dictionary is cleared first.
        ' The ContainsKey check skips repeated column names, which would make Add throw. Closing
        ' without OK leaves the dictionary unchanged.
        dicColumns.Clear()
        For Each row As DataGridViewRow In tblData.SelectedRows
            Dim key As String = row.Cells(0).Value.ToString
            If dicColumns.ContainsKey(key) = False Then
                dicColumns.Add(key, "")
            End If
        Next

        Me.Close()

    End Sub

    Private Sub tblData_SelectionChanged(sender As Object, e As EventArgs) Handles tblData.SelectionChanged

        lbCount.Text = oLanguage.CT("Ausgewählte Spalten:") & " " & tblData.SelectedRows.Count.ToString

    End Sub

End Class
