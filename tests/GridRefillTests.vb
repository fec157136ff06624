Imports System.Reflection

' Grids that are filled again while they have a current cell: under Mono the refill must
' still give all columns and the current rows.
Public Class GridRefillTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "gridrefill_" & Guid.NewGuid().ToString("N") & ".db3")
    Private ReadOnly tConnection As DB_Connection = TestDatabase.Create(sFile)
    Private ReadOnly oOptions As New Dictionary(Of String, Object) From {{"language", "2001"}}

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    ' Runs oAction while a timer gives every message box that opens the answer eAnswer.
    Private Shared Sub AnsweringMessageBoxes(ByVal eAnswer As DialogResult, ByVal oAction As Action)
        Using oTimer As New System.Windows.Forms.Timer With {.Interval = 100}
            AddHandler oTimer.Tick, Sub()
                                        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                                            frmOpen.DialogResult = eAnswer
                                        Next
                                    End Sub
            oTimer.Start()
            oAction()
        End Using
    End Sub

    Private Sub SeriesBlocks()
        Run(tConnection, "INSERT INTO tblSubstance (substanceid, substancename) VALUES (900000, 'Nickelsulfat'), (900001, 'Kobaltchlorid')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid, concentration, manufactureid) VALUES (1, 900000, 999, 0), (2, 900001, 999, 0)",
            "INSERT INTO tblBlock (blockid, blocknr, blockname, testartid, contactid, block_from) VALUES (400200101, 400, 'Standardreihe', 'A', 0, '2020-01-01'), (401200101, 401, 'Friseurreihe', 'A', 0, '2020-01-01')",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (400200101, 1, 1), (401200101, 1, 2)")
    End Sub

    ' Testreihenverwaltung: choosing another series in the list and back shows every column and the
    ' substances of the series.
    <Fact>
    Public Sub SeriesChosenBackAndForthKeepsItsColumns()
        SeriesBlocks()
        Using frmHost As New Form, oSeries As New WadTestblockMain2(1.0F, tConnection, oOptions, False, False, False)
            frmHost.Controls.Add(oSeries)
            frmHost.Show()
            oSeries.coBlock.Focus()
            oSeries.coBlock.SelectedIndex = 1
            oSeries.coBlock.SelectedIndex = 0
            Assert.Equal(13, oSeries.tblBlock.ColumnCount)
            Assert.Equal({"Nickelsulfat"}, oSeries.tblBlock.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value.ToString).ToArray)
        End Using
    End Sub

    ' Zusatzfragenverwaltung: after a question is deleted the answer grid has its columns and the
    ' answers of the question now selected.
    <Fact>
    Public Sub AnswerGridAfterDeletingAQuestion()
        Run(tConnection, "INSERT INTO tblAna_text (addonfieldid, addonfieldtext, valid_from) VALUES (100000, 'Beruf gewechselt?', '2020-01-01'), (100001, 'Haustiere?', '2020-01-01')",
            "INSERT INTO tblAna_auspr (addonfieldid, auspr_codeid, auspr_text) VALUES (100000, 0, 'ja'), (100001, 0, 'Hund'), (100001, 1, 'Katze')")
        Using frmEdit As New WadAdditionalQuestionsEdit(tConnection, oOptions, 0)
            frmEdit.Show()
            ' A click on the button gives it the focus first.
            frmEdit.pbDeleteRow.Focus()
            AnsweringMessageBoxes(DialogResult.Yes, Sub() frmEdit.pbDeleteRow.PerformClick())
            Assert.Equal(6, frmEdit.tblData.ColumnCount)
            Assert.Equal({"Hund", "Katze"}, frmEdit.tblData.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(2).Value.ToString).ToArray)
        End Using
    End Sub

    ' Testreihen deaktivieren: a click on a series' button deactivates it, and the list then shows
    ' the other series with its button.
    <Fact>
    Public Sub DeactivationListAfterDeactivating()
        SeriesBlocks()
        Using frmDeactivate As New WadTestblockDeactivate(tConnection, oOptions)
            frmDeactivate.Show()
            Dim oCell As Rectangle = frmDeactivate.tblBlock.GetCellDisplayRectangle(5, 0, False)
            Dim oClick As New MouseEventArgs(MouseButtons.Left, 1, oCell.X + oCell.Width \ 2, oCell.Y + oCell.Height \ 2, 0)
            AnsweringMessageBoxes(DialogResult.OK,
                                  Sub()
                                      For Each sEvent As String In {"OnMouseDown", "OnMouseUp"}
                                          GetType(DataGridView).GetMethod(sEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmDeactivate.tblBlock, {oClick})
                                      Next
                                  End Sub)
            Assert.Equal({"400200101|2020-01-01|" & Date.Today.ToString("yyyy-MM-dd"), "401200101|2020-01-01|"}, Rows(tConnection, "SELECT blockid, block_from, block_to FROM tblBlock ORDER BY blockid"))
            Assert.Equal({"401|Friseurreihe|Deaktivieren"}, frmDeactivate.tblBlock.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString & "|" & r.Cells(1).Value.ToString & "|" & r.Cells(5).Value.ToString).ToArray)
        End Using
    End Sub

End Class
