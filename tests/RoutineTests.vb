' The daily routine of a case on a fresh SQLite database made from the program's own create script,
' with only the catalogues that the script seeds: a new case from the case panel, anamnesis, a patient
' test block, readings at two times, relevance and documentation through the forms' own saves, read
' back by new instances as after reopening the case.
<Collection("LanguageDatabase")>
Public Class RoutineTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "routine_" & Guid.NewGuid().ToString("N") & ".db3")
    Private ReadOnly tConnection As DB_Connection = TestDatabase.Create(sFile)
    Private ReadOnly oOptions As New Dictionary(Of String, Object) From {{"language", "2001"}}

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    Private Function CasePanel() As WadCase
        Dim sLog As String = ""
        Return New WadCase(tConnection, 1.0F, oOptions, New Language, False, 2, "DE", False, False, New xxlTimer, sLog)
    End Function

    ' Saves the patient Anna Muster through the patient form and returns the form's patient text.
    Private Function NewPatient() As String
        Using frmPatient As New WadPatient(tConnection, oOptions, False, "DE", False)
            frmPatient.dfName.Text = "Muster"
            frmPatient.dfFirstName.Text = "Anna"
            frmPatient.coSex.SelectedIndex = 1
            Assert.Equal("", frmPatient.SavePatient())
            Return frmPatient.GetPatient()
        End Using
    End Function

    <Fact>
    Public Sub CaseRoutineIsShownAgainAfterReopening()
        Dim sPatient As String = NewPatient()
        Using oCase As WadCase = CasePanel()
            oCase.coPatient.SelectedIndex = 0
            Assert.True(oCase.NewCase())
        End Using
        Const sCase As String = "1"

        Using oAnamnese As New WadAnamnese(1.0F, tConnection, sCase, sPatient, oOptions, 4, Date.Now, Date.Now.AddYears(-2), Date.Now.AddDays(90), False)
            oAnamnese.LoadWadAnamnese()
            oAnamnese.coAtopDermatitis.Text = "ja"
            oAnamnese.coIndicationText.Text = "Verdacht auf Kontaktallergie"
            oAnamnese.coIndication.Text = "1"
            oAnamnese.coJob1Text.Text = "Friseurin/Friseur"
            oAnamnese.coJob1.Text = "2"
            Assert.True(oAnamnese.SaveAnamnese())
        End Using

        ' A patient block (number 900 offered for a new one) with two substances in Vaseline.
        Using frmHost As New Form, oBlock As New WadTestblockMain(1.0F, False, tConnection, oOptions, sCase, "")
            frmHost.Controls.Add(oBlock)
            frmHost.Show()
            Assert.Equal("900", oBlock.dfBlock.Text)
            oBlock.dfBlockdef.Text = "Eigene Reihe"
            oBlock.coTestart.Text = "Epikutantest"
            oBlock.tblBlock.Rows.Add("1", "Nickelsulfat", "5", "", "", "Vas.", "", "")
            oBlock.tblBlock.Rows.Add("2", "Kobaltchlorid", "1", "", "", "Vas.", "", "")
            Assert.True(oBlock.SaveData())
        End Using

        Using frmReaction As New WadReaction(tConnection, sCase, Date.Now, oOptions, "")
            Assert.Equal(2, frmReaction.tblData.RowCount)
            frmReaction.tblData.Rows(0).Cells("time_m").Value = "++"
            frmReaction.tblData.Rows(0).Cells("time_o").Value = "+++"
            frmReaction.tblData.Rows(1).Cells("time_m").Value = "-"
            frmReaction.tblData.Rows(1).Cells("time_o").Value = "+"
            Assert.Equal("", frmReaction.SaveData())
        End Using

        Using oRelevance As New WadRelevance(1.0F, tConnection, sCase, oOptions, False, Date.Now)
            oRelevance.LoadWadRelevance()
            For Each oRow As DataGridViewRow In oRelevance.tblReaction.Rows
                oRow.Cells("relevance_def").Value = "aktuell relevant"
                oRow.Cells("cattext").Value = "Metalle"
            Next
            Assert.True(oRelevance.SaveRelevance())
        End Using

        Using frmHost As New Form, oDocumentation As New WadDocumentation(1.0F, tConnection, sCase, oOptions, 4, Date.Now)
            frmHost.Controls.Add(oDocumentation)
            frmHost.Show()
            oDocumentation.LoadWadDocumentation()
            oDocumentation.coDiag1Text.Text = "allergisches Kontaktekzem"
            oDocumentation.coDiag1.Text = "1"
            oDocumentation.coOccupCaused.Text = "ja"
            oDocumentation.dfDoctor.Text = "Dr. Beispiel"
            Assert.True(oDocumentation.SaveDocumentation())
        End Using

        ' Reopened: every screen shows what was entered.
        Using oCase As WadCase = CasePanel()
            oCase.coPatient.SelectedIndex = 0
            Assert.Equal(1, oCase.tblBlock.RowCount)
            Assert.Equal("Eigene Reihe", oCase.tblBlock.Rows(0).Cells(1).Value)
        End Using
        Using oAnamnese As New WadAnamnese(1.0F, tConnection, sCase, sPatient, oOptions, 4, Date.Now, Date.Now.AddYears(-2), Date.Now.AddDays(90), False)
            oAnamnese.LoadWadAnamnese()
            Assert.Equal({"ja", "Verdacht auf Kontaktallergie", "Friseurin/Friseur"},
                         {oAnamnese.coAtopDermatitis.Text, oAnamnese.coIndicationText.Text, oAnamnese.coJob1Text.Text})
        End Using
        Using frmReaction As New WadReaction(tConnection, sCase, Date.Now, oOptions, "")
            Assert.Equal({"Nickelsulfat", "++", "+++"}, {frmReaction.tblData.Rows(0).Cells("substance").Value, frmReaction.tblData.Rows(0).Cells("time_m").Value, frmReaction.tblData.Rows(0).Cells("time_o").Value})
            Assert.Equal({"Kobaltchlorid", "-", "+"}, {frmReaction.tblData.Rows(1).Cells("substance").Value, frmReaction.tblData.Rows(1).Cells("time_m").Value, frmReaction.tblData.Rows(1).Cells("time_o").Value})
        End Using
        Using oRelevance As New WadRelevance(1.0F, tConnection, sCase, oOptions, False, Date.Now)
            oRelevance.LoadWadRelevance()
            Assert.Equal(2, oRelevance.tblReaction.RowCount)
            For Each oRow As DataGridViewRow In oRelevance.tblReaction.Rows
                Assert.Equal({"aktuell relevant", "Metalle"}, {oRow.Cells("relevance_def").Value, oRow.Cells("cattext").Value})
            Next
        End Using
        Using oDocumentation As New WadDocumentation(1.0F, tConnection, sCase, oOptions, 4, Date.Now)
            oDocumentation.LoadWadDocumentation()
            Assert.Equal({"allergisches Kontaktekzem", "ja", "Dr. Beispiel"},
                         {oDocumentation.coDiag1Text.Text, oDocumentation.coOccupCaused.Text, oDocumentation.dfDoctor.Text})
        End Using
    End Sub

    ' The case panel loads its case again after that case's row was deleted elsewhere.
    <Fact>
    Public Sub CaseReloadedAfterItsRowWasDeleted()
        NewPatient()
        Using oCase As WadCase = CasePanel()
            oCase.coPatient.SelectedIndex = 0
            Assert.True(oCase.NewCase())
            Run(tConnection, "DELETE FROM tblCaseALDATRA")
            oCase.RefreshActualPatient()
            Assert.Equal(0, oCase.tblBlock.RowCount)
        End Using
    End Sub

    ' A new case of a new patient, made on the case panel, and its block screen in frmHost, with the
    ' name and test type of a new patient block filled in.
    Private Function NewCaseBlockScreen(ByVal frmHost As Form) As WadTestblockMain
        NewPatient()
        Using oCase As WadCase = CasePanel()
            oCase.coPatient.SelectedIndex = 0
            Assert.True(oCase.NewCase())
        End Using
        Dim oBlock As New WadTestblockMain(1.0F, False, tConnection, oOptions, "1", "")
        frmHost.Controls.Add(oBlock)
        frmHost.Show()
        oBlock.dfBlockdef.Text = "Eigene Reihe"
        oBlock.coTestart.Text = "Epikutantest"
        Return oBlock
    End Function

    ' Zeile löschen F8 on a row of a block saved in this screen and read since: after confirming,
    ' the row's readings are deleted with it.
    <Fact>
    Public Sub ReadingsOfADeletedBlockRowAreDeleted()
        Using frmHost As New Form
            Dim oBlock As WadTestblockMain = NewCaseBlockScreen(frmHost)
            oBlock.tblBlock.Rows.Add("1", "Nickelsulfat", "5", "", "", "Vas.", "", "")
            oBlock.tblBlock.Rows.Add("2", "Kobaltchlorid", "1", "", "", "Vas.", "", "")
            Assert.True(oBlock.SaveData())
            Using frmReaction As New WadReaction(tConnection, "1", Date.Now, oOptions, "")
                frmReaction.tblData.Rows(0).Cells("time_m").Value = "++"
                Assert.Equal("", frmReaction.SaveData())
            End Using
            oBlock.tblBlock.CurrentCell = oBlock.tblBlock.Item(1, 0)
            Using oDialogs As New DialogTimer With {.Answer = DialogResult.OK}
                oBlock.pbDeleteRow.PerformClick()
            End Using
            Assert.Equal(1, oBlock.tblBlock.RowCount)
        End Using
        Assert.Empty(Rows(tConnection, "SELECT position FROM tblReaction"))
    End Sub

    ' A patient block numbered below 100 is offered and loaded when the block screen opens.
    <Fact>
    Public Sub BlockNumberOneIsLoaded()
        Using frmHost As New Form
            Dim oBlock As WadTestblockMain = NewCaseBlockScreen(frmHost)
            oBlock.dfBlock.Text = "1"
            oBlock.tblBlock.Rows.Add("1", "Nickelsulfat", "5", "", "", "Vas.", "", "")
            Assert.True(oBlock.SaveData())
        End Using
        Using frmHost As New Form, oBlock As New WadTestblockMain(1.0F, False, tConnection, oOptions, "1", "")
            frmHost.Controls.Add(oBlock)
            frmHost.Show()
            Assert.Equal({"1 Eigene Reihe"}, oBlock.coBlock.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray)
            Assert.Equal({"1", "Eigene Reihe"}, {oBlock.dfBlock.Text, oBlock.dfBlockdef.Text})
            Assert.Equal("Nickelsulfat", oBlock.tblBlock.Item(1, 0).Value)
        End Using
    End Sub

End Class
