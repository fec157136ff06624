' Issue 21: the comment dialog of the readings on a fresh SQLite database made from the program's own
' create script: a case with a patient block of two substances read at 48h and 72h.
<Collection("LanguageDatabase")>
Public Class ReadingKeyTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "readingkey_" & Guid.NewGuid().ToString("N") & ".db3")
    Private ReadOnly tConnection As DB_Connection = TestDatabase.Create(sFile)
    Private ReadOnly oOptions As New Dictionary(Of String, Object) From {{"language", "2001"}}
    Private ReadOnly sBlockId As String

    Public Sub New()
        Using frmPatient As New WadPatient(tConnection, oOptions, False, "DE", False)
            frmPatient.dfName.Text = "Muster"
            frmPatient.coSex.SelectedIndex = 1
            Assert.Equal("", frmPatient.SavePatient())
        End Using
        Dim sLog As String = ""
        Using oCase As New WadCase(tConnection, 1.0F, oOptions, New Language, False, 2, "DE", False, False, New xxlTimer, sLog)
            oCase.coPatient.SelectedIndex = 0
            Assert.True(oCase.NewCase())
        End Using
        Using frmHost As New Form, oBlock As New WadTestblockMain(1.0F, False, tConnection, oOptions, "1", "")
            frmHost.Controls.Add(oBlock)
            frmHost.Show()
            oBlock.dfBlockdef.Text = "Eigene Reihe"
            oBlock.coTestart.Text = "Epikutantest"
            oBlock.tblBlock.Rows.Add("1", "Nickelsulfat", "5", "", "", "Vas.", "", "")
            oBlock.tblBlock.Rows.Add("2", "Duftstoff-Mix", "8", "", "", "Vas.", "", "")
            Assert.True(oBlock.SaveData())
        End Using
        Using frmReaction As New WadReaction(tConnection, "1", Date.Now, oOptions, "")
            frmReaction.tblData.Rows(0).Cells("time_m").Value = "+"
            frmReaction.tblData.Rows(0).Cells("time_o").Value = "++"
            Assert.Equal("", frmReaction.SaveData())
            sBlockId = frmReaction.tblData.Rows(0).Cells(0).Value.ToString
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    ' Opens the comment dialog of the block, writes sComment at 48h and saves; returns the rows it listed.
    Private Function SaveComment(ByVal sComment As String) As Integer
        Using frmComment As New WadReactionComment(oOptions, tConnection, "1", sBlockId)
            frmComment.Show()
            Dim nRows As Integer = frmComment.tblData.RowCount
            frmComment.tblData.Item(2, 0).Value = sComment
            frmComment.pbSave.PerformClick()
            Return nRows
        End Using
    End Function

    <Fact>
    Public Sub FirstCommentOfTheDatabaseGetsId1()
        SaveComment("Ablesung verschoben")
        Assert.Equal({"1|0|Ablesung verschoben"}, TestDatabase.Rows(tConnection, "SELECT readingnoteid, days, comment FROM tblReadingNote"))
    End Sub

    <Fact>
    Public Sub CommentSavedTwiceKeepsOneReadingPerTime()
        Assert.Equal(2, SaveComment("Ablesung verschoben"))
        Assert.Equal(2, SaveComment("Ablesung nachgeholt"))
        Assert.Equal({"m|1|Ablesung nachgeholt", "o||"}, TestDatabase.Rows(tConnection,
            "SELECT timeid, tblReading.readingnoteid, comment FROM tblReading LEFT JOIN tblReadingNote ON tblReading.readingnoteid = tblReadingNote.readingnoteid ORDER BY timeid"))
        Using frmQm As New WadQmCase(tConnection, oOptions, "1", Nothing)
            frmQm.Show()
            Assert.Equal("2", frmQm.tblTimeId.Rows(0).Cells(1).Value.ToString)
        End Using
    End Sub

End Class
