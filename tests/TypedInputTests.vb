' A number typed into a number field is the number saved, and a new question's first
' answer is stored under the new question.
Public Class TypedInputTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "typedinput_" & Guid.NewGuid().ToString("N") & ".db3")
    Private ReadOnly tConnection As DB_Connection = TestDatabase.Create(sFile, Path.GetTempPath())

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    ' Extras > Optionen: years typed (one change of the field's text box, as a keystroke makes it)
    ' and Speichern, then other years typed and Speichern again: the second number is kept.
    <Fact>
    Public Sub TypedYearsAreSaved()
        Dim oOptions As New Dictionary(Of String, Object)
        Using frm As New WadOptions(tConnection, oOptions, Path.GetDirectoryName(sFile), 0, 0, 0, True)
            frm.Show()
            For Each sYears As String In {"7", "5"}
                frm.nudDisableYears.Controls.OfType(Of TextBox).Single.Text = sYears
                frm.pbSave.PerformClick()
            Next
        End Using
        Assert.Equal("5", oOptions("YearsOld"))
    End Sub

    ' Zusatzfragenverwaltung: a new question and at once an answer: the answer belongs to the new
    ' question, and the question selected before keeps its answer.
    <Fact>
    Public Sub NewQuestionsFirstAnswerIsItsOwn()
        Dim asInput As New Queue(Of String)({"Raucher", "nein, nie", "Haustiere", "Katze"})
        Using frmEdit As New WadAdditionalQuestionsEdit(tConnection, New Dictionary(Of String, Object) From {{"language", "2001"}}, 0)
            frmEdit.Show()
            Dim oTimer As New Timer With {.Interval = 100}
            AddHandler oTimer.Tick, Sub()
                                        For Each frmInput As WadAdditionalQuestionsImput In Application.OpenForms.OfType(Of WadAdditionalQuestionsImput).Where(Function(f) f.Visible).ToList
                                            frmInput.dfText.Text = asInput.Dequeue()
                                            frmInput.pbSave.PerformClick()
                                        Next
                                    End Sub
            oTimer.Start()
            frmEdit.pbAddRow.PerformClick()
            frmEdit.pbAddRow2.PerformClick()
            frmEdit.pbAddRow.PerformClick()
            frmEdit.pbAddRow2.PerformClick()
            oTimer.Dispose()
        End Using
        Assert.Equal({"Raucher|nein, nie", "Haustiere|Katze"}, Rows(tConnection, "SELECT addonfieldtext, auspr_text FROM tblAna_text JOIN tblAna_auspr ON tblAna_auspr.addonfieldid = tblAna_text.addonfieldid ORDER BY tblAna_text.addonfieldid"))
    End Sub

    ' Zusatzfragenverwaltung, tab IVDK/NORVIVEX-Zusatzfragen: the same, on the network questions.
    <Fact>
    Public Sub NewNetworkQuestionsFirstAnswerIsItsOwn()
        Using oDialogs As New DialogTimer, frmEdit As New WadAdditionalQuestionsEdit(tConnection, New Dictionary(Of String, Object) From {{"language", "2001"}}, 0)
            frmEdit.Show()
            frmEdit.tcMain.SelectedTab = frmEdit.tpAdditionalQuestionsIvdk
            For Each oStep In {(frmEdit.pbAdd2Row, "Frage A"), (frmEdit.pbAdd2Row2, "Antwort A1"), (frmEdit.pbAdd2Row, "Frage B"), (frmEdit.pbAdd2Row2, "Antwort B1")}
                oDialogs.DialogAction = Sub(frmInput As WadAdditionalQuestionsImput)
                                            frmInput.dfText.Text = oStep.Item2
                                            frmInput.pbSave.PerformClick()
                                        End Sub
                oStep.Item1.PerformClick()
            Next
        End Using
        Assert.Equal({"Frage A|Antwort A1", "Frage B|Antwort B1"}, Rows(tConnection, "SELECT addonfieldtext, auspr_text FROM tblAna_text JOIN tblAna_auspr ON tblAna_auspr.addonfieldid = tblAna_text.addonfieldid ORDER BY tblAna_text.addonfieldid"))
    End Sub

End Class
