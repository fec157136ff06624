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

    ''' <summary>Creates the database, designs report "Test" (key field, check box, number field) and saves one entry.</summary>
    Private Sub DesignAndSave(ByVal sName As String, ByVal bFlag As Boolean, Optional ByVal sValue As String = "")
        Dim oReport As Report
        If File.Exists(sFile) Then
            oReport = New Report(New Controls1.Frame)
            oReport.LoadReport(sFile, "Test", True)
        Else
            oReport = TestReport.Create(sFile, New Controls1.DataField With {.Name = "dfValue", .DataFieldType = Controls1.DataField.eFieldType.Int, .Location = New Point(10, 70)})
        End If
        Using oReport
            oReport.NewData()
            oReport.Root.Controls("dfName").Text = sName
            CType(oReport.Root.Controls("cbFlag"), Controls1.CheckBox).Checked = bFlag
            oReport.Root.Controls("dfValue").Text = sValue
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

    ''' <summary>Each saved key gets its REPORT_INDEX row, and Search returns the record id of the matching entry.</summary>
    <Fact>
    Public Sub SavedKeysAreIndexedAndSearchReturnsTheRecordId()
        DesignAndSave("Meier", True)
        DesignAndSave("Huber", False)

        Dim sMeierId As String = ""
        Dim tConn As New DB_Connection With {.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE, .sDataSource = sFile}
        Using db As New Database(tConn, "REPORT_INDEX")
            Assert.Equal("", db.SqlDataSet("SELECT PRIMARY_KEY, GROUP_ID FROM REPORT_INDEX ORDER BY PRIMARY_KEY"))
            Assert.Equal(2, db.DataRowCount)
            Assert.Equal("Meier", db.GetDataRowItem(0, 1))
            sMeierId = db.GetDataRowItem(1, 1)
        End Using

        Dim oFrame As New Controls1.Frame
        Using oReport As New Report(oFrame)
            oReport.LoadReport(sFile, "Test", True)
            Dim dicFound As Dictionary(Of Integer, String) = oReport.Search("Meier", False, False, False, "")
            Assert.Equal({sMeierId}, dicFound.Values.ToArray)
            ' A leading space is no part of the text sought, and only spaces find every entry.
            Assert.Equal({sMeierId}, oReport.Search(" Meier", False, False, False, "").Values.ToArray)
            Assert.Equal(2, oReport.Search("   ", False, False, False, "").Count)
        End Using
    End Sub

    ''' <summary>
    ''' The search in packed long values finds only the entries holding the word: with a space
    ''' after it, and when kept to one field.
    ''' </summary>
    <Fact>
    Public Sub LongValueSearchFindsTheEntriesHoldingTheWord()
        Using oReport As Report = TestReport.Create(sFile, New Controls1.DataField With {.Name = "dfNote", .Location = New Point(10, 70)})
            For Each sNote As String In {"Zebra", "Pferd"}
                oReport.NewData()
                oReport.Root.Controls("dfName").Text = sNote
                oReport.Root.Controls("dfNote").Text = New String("x"c, 300) & " " & sNote
                Assert.Equal("", oReport.SaveData())
            Next
            Assert.Equal(1, oReport.Search("Zebra ", False, False, True, "").Count)
            Assert.Equal(1, oReport.Search("Zebra", False, False, True, "", "dfNote").Count)
        End Using
    End Sub

    ''' <summary>The export of the report feeds the column statistics: an empty entry is counted but not used.</summary>
    <Fact>
    Public Sub ColumnStatisticsOfTheExportedReport()
        DesignAndSave("Meier", True, "12")
        DesignAndSave("Huber", False, "30")
        DesignAndSave("Kunz", False, "")

        Dim oFrame As New Controls1.Frame
        Using oReport As New Report(oFrame)
            oReport.LoadReport(sFile, "Test", True)
            oReport.CreateExportDataSet(False)
            Dim oTable As DataTable = oReport.ExportDataSet.Tables(0)
            Dim oValues As New List(Of Object)
            For Each oRow As DataRow In oTable.Rows
                oValues.Add(oRow("dfValue"))
            Next
            Using oStats As New ReportExportDataStatistics(oValues, "dfValue", oReport.Report, Language.ControlStyle.Standard)
                oStats.Show()
                Dim fnText = Function(sName As String) oStats.Controls.Find(sName, True)(0).Text
                Assert.Equal({"3", "1", "2", "42", "21", "30"}, {fnText("dfCountAll"), fnText("dfEmpty"), fnText("dfCount"), fnText("dfSum"), fnText("dfMean"), fnText("dfMax")})
            End Using
        End Using
    End Sub

    ''' <summary>Setting a first password on a report whose fields hold no free text stores the report's crypt hash.</summary>
    <Fact>
    Public Sub FirstPasswordOfAReportWithoutFreeTextIsStored()
        DesignAndSave("Meier", True)

        Using oReport As New Report(New Controls1.Frame)
            oReport.LoadReport(sFile, "Test", True)
            Assert.True(oReport.ChangePassword("", "Geheim-1"))
        End Using

        Dim tConn As New DB_Connection With {.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE, .sDataSource = sFile}
        Dim asRow() As String = TestDatabase.Rows(tConn, "SELECT CRYPT, CRYPT_HASH FROM REPORT_OPTIONS WHERE REPORT = 'Test'")
        Assert.Single(asRow)
        Assert.StartsWith("1|", asRow(0))
        Assert.NotEqual("1|", asRow(0))
    End Sub

    ''' <summary>Printing to a file prints the loaded entry, and a new entry with no stored values prints blank fields.</summary>
    <Fact>
    Public Sub PrintingALoadedAndANewEntryToAFile()
        DesignAndSave("Meier", True)

        Using oReport As New Report(New Controls1.Frame)
            oReport.LoadReport(sFile, "Test", True)
            oReport.LoadData(0)
            Dim sLoaded As String = Path.Combine(sFolder, "loaded.txt")
            Assert.True(oReport.PrintActualData(sLoaded))
            Assert.Contains("Meier", File.ReadAllText(sLoaded))

            oReport.NewData()
            Dim sNew As String = Path.Combine(sFolder, "new.txt")
            Assert.True(oReport.PrintActualData(sNew))
            Assert.DoesNotContain("Meier", File.ReadAllText(sNew))
        End Using
    End Sub

    ''' <summary>An entry of a report with a picture box that takes no pictures is saved.</summary>
    <Fact>
    Public Sub EntryWithAFixedPictureBoxIsSaved()
        Using oReport As Report = TestReport.Create(sFile, New Controls1.ImageBox With {.Name = "ibPicture", .Location = New Point(10, 70)})
            oReport.NewData()
            oReport.Root.Controls("dfName").Text = "Meier"
            Assert.Equal("", oReport.SaveData())
        End Using
        Using oReport As New Report(New Controls1.Frame)
            oReport.LoadReport(sFile, "Test", True)
            Assert.Equal(1, oReport.NumberOfRows)
        End Using
    End Sub

End Class
