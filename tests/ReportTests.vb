Imports System.IO

' Tests of the report engine (Report) on a report database made from the program's own SQLite script.
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-report-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly sFile As String

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        sFile = Path.Combine(sFolder, "reports.db3")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    ''' <summary>Creates the database, designs report "Test" (key field and check box) and saves one entry.</summary>
    Private Sub DesignAndSave(ByVal sName As String, ByVal bFlag As Boolean)
        Dim oFrame As New Controls1.Frame
        Using oReport As New Report(oFrame)
            If Not File.Exists(sFile) Then
                Assert.Equal("", oReport.CreateReport(sFile))
                oReport.LoadReport(sFile, True)
                oReport.Report = "Test"
                oReport.SaveReportOption()
                oReport.Editable = True
                oFrame.Controls.Add(New Controls1.DataField With {.Name = "dfName", .PrimaryKey = True, .Location = New Point(10, 10)})
                oFrame.Controls.Add(New Controls1.CheckBox With {.Name = "cbFlag", .Text = "Flag", .Location = New Point(10, 40)})
                Dim sSave As String = oReport.SaveReport()
                Assert.True(sSave = "", sSave)
            End If
            oReport.LoadReport(sFile, "Test", True)
            oReport.NewData()
            oFrame.Controls("dfName").Text = sName
            CType(oFrame.Controls("cbFlag"), Controls1.CheckBox).Checked = bFlag
            Assert.Equal("", oReport.SaveData())
        End Using
    End Sub

    <Fact>
    Public Sub SavedEntriesAreShownAgainAfterReopening()
        DesignAndSave("Meier", True)
        DesignAndSave("Huber", False)

        Dim oFrame As New Controls1.Frame
        Using oReport As New Report(oFrame)
            oReport.LoadReport(sFile, "Test", True)
            Assert.Equal(2, oReport.NumberOfRows)
            oReport.LoadData(1)
            Assert.Equal("Huber", oFrame.Controls("dfName").Text)
            Assert.False(CType(oFrame.Controls("cbFlag"), Controls1.CheckBox).Checked)
            oReport.LoadData(0)
            Assert.Equal("Meier", oFrame.Controls("dfName").Text)
            Assert.True(CType(oFrame.Controls("cbFlag"), Controls1.CheckBox).Checked)
        End Using
    End Sub

End Class
