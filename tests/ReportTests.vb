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
            ' The rows come in the order of their keys, which are new GUIDs: compare name and flag pairs.
            Dim lstRows As New List(Of String)
            For nRow As Integer = 0 To 1
                oReport.LoadData(nRow)
                lstRows.Add(oFrame.Controls("dfName").Text & "=" & CType(oFrame.Controls("cbFlag"), Controls1.CheckBox).Checked.ToString)
            Next
            lstRows.Sort()
            Assert.Equal({"Huber=False", "Meier=True"}, lstRows.ToArray)
        End Using
    End Sub

End Class
