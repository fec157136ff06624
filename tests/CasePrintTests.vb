Imports System.Diagnostics

' Tests of the case's print entry points (WadCase.Print) against a SQLite database made from the
' program's own create script, and the page layout of the test protocol: every reading column inside
' the page, and the header lines of the options each on its own line. Each test gets a fresh file and
' output folder.
<Collection("LanguageDatabase")>
Public Class CasePrintTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "caseprint_" & Guid.NewGuid().ToString("N") & ".db3")
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "caseprint_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly tConnection As DB_Connection

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        tConnection = TestDatabase.Create(sFile)
        ' Case 7 of patient Muster with block 1 (Nickelsulfat).
        Run(tConnection,
            "INSERT INTO tblPatient (ipatid, patname, patfirstname, birthdate) VALUES (1, 'Muster', 'Anna', '1970-02-01')",
            "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, diagid_a1, diagid_a2) VALUES (7, 1, '2024-03-04', 1, 1)",
            "INSERT INTO tblSubstance (substanceid, substancename) VALUES (10, 'Nickelsulfat')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid, concentration) VALUES (20, 10, 5)",
            "INSERT INTO tblBlock (blockid, blocknr, blockname, testartid, block_from) VALUES (1000001, 1, 'Standardreihe', 1, '2000-01-01')",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1000001, 1, 20)",
            "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (7, 1000001, '2024-03-04')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
        If Directory.Exists(sFolder) Then Directory.Delete(sFolder, True)
    End Sub

    ' Kobaltchlorid beside Nickelsulfat in block 1, both read at D2 and D3 of the test's own catalogues.
    Private Sub ReadAtD2AndD3()
        Run(tConnection,
            "INSERT INTO tblSelectionCat (catid, catvalue, cattext, langid) VALUES (12, 1, 'Kontaktekzem', 2001)",
            "INSERT INTO tblSubstance (substanceid, substancename) VALUES (11, 'Kobaltchlorid')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid, concentration) VALUES (21, 11, 1)",
            "INSERT INTO tblTestArtCat (testartid, testart_def, langid) VALUES (1, 'Epikutantest', 2001)",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1000001, 2, 21)",
            "INSERT INTO tblReactionCat (reactid, react_symbol, react_definition, positive, langid) VALUES (1, '-', 'negativ', 0, 2001), (3, '++', 'stark positiv', 1, 2001)",
            "INSERT INTO tblTimeCat (timeid, time, days, langid) VALUES ('2', '48 h', 2, 2001), ('3', '72 h', 3, 2001)",
            "INSERT INTO tblReading (fallid, blockid, timeid) VALUES (7, 1000001, '2'), (7, 1000001, '3')",
            "INSERT INTO tblReaction (fallid, blockid, position, timeid, reactid) VALUES (7, 1000001, 1, '2', 3), (7, 1000001, 1, '3', 3), (7, 1000001, 2, '2', 1)")
    End Sub

    Private Function OpenCase(ByVal oOptions As Dictionary(Of String, Object)) As WadCase
        Dim sLog As String = ""
        Dim oCase As New WadCase(tConnection, 1.0F, oOptions, New Language, False, 2, "DE", False, False, New xxlTimer, sLog)
        oCase.coCase.SelectedIndex = 0
        Return oCase
    End Function

    ' The protocol goes as PDF into the KIS output folder, named by the KIS format string, with
    ' both substances and their readings under the reading times in it.
    <Fact>
    Public Sub ProtocolIsWrittenAsPdfWithTheSubstances()
        ReadAtD2AndD3()
        Dim oOptions As New Dictionary(Of String, Object) From {
            {"language", "2001"}, {"KisSystem", "1"}, {"KisOutput", sFolder}, {"KisOutputFormat", "0"}, {"KisFormatstring", "%F_%N"}}
        Using oCase As WadCase = OpenCase(oOptions)
            Assert.Equal(1, oCase.tblBlock.RowCount)
            oCase.PrintProtocol(True)
        End Using
        Dim sPdf As String = Path.Combine(sFolder, "7_Muster_Testprotokoll.pdf")
        Assert.True(File.Exists(sPdf))
        Using oPdf As PdfSharp.Pdf.PdfDocument = PdfSharp.Pdf.IO.PdfReader.Open(sPdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
            Assert.True(oPdf.PageCount >= 1)
        End Using
        Dim sText As String = PdfText(sPdf)
        Assert.Contains("Nickelsulfat", sText)
        Assert.Contains("Kobaltchlorid", sText)
        Assert.Contains("Muster", sText)
        Assert.Matches("48 h\s+72 h", sText)
        Assert.Matches("Nickelsulfat\s+0.05 %\s+\+\+\s+\+\+", sText)
    End Sub

    ' A folder that takes only findings gets no protocol; the findings list the positive
    ' reaction's substance.
    <Fact>
    Public Sub FolderForFindingsTakesNoProtocol()
        ReadAtD2AndD3()
        Dim oOptions As New Dictionary(Of String, Object) From {
            {"language", "2001"}, {"KisSystem", "1"}, {"KisOutput", sFolder}, {"KisOutputFormat", "1"}, {"KisFormatstring", "%F"}}
        Using oCase As WadCase = OpenCase(oOptions)
            oCase.PrintProtocol(True)
            Assert.Empty(Directory.GetFiles(sFolder))
            oCase.PrintFindings(True)
        End Using
        Dim sText As String = PdfText(Path.Combine(sFolder, "7_Befundprotokoll.pdf"))
        Assert.Contains("Nickelsulfat", sText)
        Assert.DoesNotContain("Kobaltchlorid", sText)
    End Sub

    ' A record that the KIS plug-in hands over becomes a patient and a case with the KIS case id;
    ' a second import of the same KIS case makes no second case.
    <Fact>
    Public Sub KisImportMakesPatientAndCase()
        ReadAtD2AndD3()
        Dim sRecord As String = "<KisRecord><adminid>P-77</adminid><kiscaseid>K-1</kiscaseid><patname>Beispiel</patname>" &
                                "<patfirstname>Berta</patfirstname><birthdate>19800315</birthdate><sex>W</sex><dateconsultation>" &
                                Date.Now.AddDays(-1).ToString("yyyyMMdd") & "</dateconsultation></KisRecord>"
        TestKis.WithImportFolder(
            Sub(sImport)
                Using oCase As WadCase = OpenCase(New Dictionary(Of String, Object) From {{"language", "2001"}})
                    File.WriteAllText(Path.Combine(sImport, "1.xml"), sRecord)
                    Assert.Equal(1, oCase.ImportKis())
                    File.WriteAllText(Path.Combine(sImport, "1.xml"), sRecord)
                    Assert.Equal(0, oCase.ImportKis())
                End Using
                Using oDb As New Database(tConnection, "tblData")
                    Dim asRow() As String = Nothing
                    Assert.Equal("", oDb.SqlDataSet("SELECT patname, birthdate, sex, fallidkis, dateconsultation FROM tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid) WHERE adminid = 'P-77'"))
                    Assert.Equal(1, oDb.DataRowCount)
                    oDb.GetDataRow(asRow, 0)
                    Assert.Equal({"Beispiel", "W", "K-1"}, {asRow(0), asRow(2), asRow(3)})
                    Assert.Equal(New Date(1980, 3, 15), CDate(asRow(1)).Date)
                    Assert.Equal(Date.Now.AddDays(-1).Date, CDate(asRow(4)).Date)
                End Using
            End Sub)
    End Sub

    ' The page layout of the test protocol as PDF into the KIS output folder
    ' (sExtension txt: as text file, html: as HTML file) with the header sHeader, block 1 read at the seeded
    ' times 48h, 72h and 96h: +, ++, +++.
    Private Function ProtocolText(ByVal sHeader As String, Optional ByVal sExtension As String = "pdf") As String
        Run(tConnection,
            "INSERT INTO tblReading (fallid, blockid, timeid) VALUES (7, 1000001, 'm'), (7, 1000001, 'o'), (7, 1000001, 'q')",
            "INSERT INTO tblReaction (fallid, blockid, position, timeid, reactid) VALUES (7, 1000001, 1, 'm', 3), (7, 1000001, 1, 'o', 4), (7, 1000001, 1, 'q', 5)")
        Using oCase As WadCase = OpenCase(New Dictionary(Of String, Object) From {
            {"language", "2001"}, {"KisSystem", If(sExtension = "txt", "3", If(sExtension = "html", "6", "1"))}, {"KisOutput", sFolder}, {"KisOutputFormat", "0"}, {"KisFormatstring", "%F"}, {"Header", sHeader}})
            oCase.PrintProtocol(True)
        End Using
        If sExtension <> "pdf" Then Return File.ReadAllText(Path.Combine(sFolder, "7_Testprotokoll." & sExtension))
        Return PdfText(Path.Combine(sFolder, "7_Testprotokoll.pdf"))
    End Function

    ' Three reading columns share the page with the fixed columns: each with its grade on the page.
    <Fact>
    Public Sub EveryReadingColumnIsOnThePage()
        Dim sText As String = ProtocolText("")
        Assert.Matches("48h\s+72h\s+96h", sText)
        Assert.Matches("Nickelsulfat\s+\S+ %\s+\+\s+\+\+\s+\+\+\+", sText)
    End Sub

    ' The options store the header lines joined by a lone CR; they print as two lines.
    <Fact>
    Public Sub HeaderLinesJoinedByCrPrintAsTwoLines()
        Dim sText As String = ProtocolText("Hautklinik Teststadt" & vbCr & "Allergieambulanz" & vbCr)
        Assert.Matches("Hautklinik Teststadt *\r?\n *Allergieambulanz", sText)
    End Sub

    ' The same header lines in a text file: each its own line, no lone CR left.
    <Fact>
    Public Sub HeaderLinesJoinedByCrAreTwoLinesInText()
        Dim asLines() As String = ProtocolText("Hautklinik Teststadt" & vbCr & "Allergieambulanz" & vbCr, "txt").Replace(vbCrLf, vbLf).Split(CChar(vbLf))
        Assert.Equal({"Hautklinik Teststadt", "Allergieambulanz"}, asLines.Take(2).Select(Function(sLine) sLine.Trim(" "c)))
    End Sub

    ' The same header lines in an HTML file: a <br> between them, no CR left inside the paragraph.
    <Fact>
    Public Sub HeaderLinesJoinedByCrAreTwoLinesInHtml()
        Dim sHtml As String = ProtocolText("Hautklinik Teststadt" & vbCr & "Allergieambulanz" & vbCr, "html")
        Assert.Matches("Teststadt<br>Allergieambulanz<br></p>", sHtml)
    End Sub

    ' A case without a secondary diagnosis keeps its patient block in the protocol.
    <Fact>
    Public Sub CaseWithoutSecondaryDiagnosisPrintsThePatient()
        Run(tConnection, "UPDATE tblCaseALDATRA SET diagid_a2 = NULL WHERE fallid = 7")
        Using oCase As WadCase = OpenCase(New Dictionary(Of String, Object) From {
            {"language", "2001"}, {"KisSystem", "1"}, {"KisOutput", sFolder}, {"KisOutputFormat", "0"}, {"KisFormatstring", "%F"}})
            oCase.PrintProtocol(True)
        End Using
        Assert.Matches("Vorname\s+Anna", PdfText(Path.Combine(sFolder, "7_Testprotokoll.pdf")))
    End Sub

    ' A case that another workstation deleted while it is open still gives its protocol.
    <Fact>
    Public Sub CaseDeletedMeanwhileStillPrints()
        Using oCase As WadCase = OpenCase(New Dictionary(Of String, Object) From {
            {"language", "2001"}, {"KisSystem", "1"}, {"KisOutput", sFolder}, {"KisOutputFormat", "0"}, {"KisFormatstring", "%F"}})
            Run(tConnection, "DELETE FROM tblCaseALDATRA WHERE fallid = 7")
            oCase.PrintProtocol(True)
        End Using
        Assert.Contains("Nickelsulfat", PdfText(Path.Combine(sFolder, "7_Testprotokoll.pdf")))
    End Sub

    ' With the KIS plug-in beside the program, the protocol goes to the KIS under the case's patient
    ' (1), not under the case id (7).
    <Fact>
    Public Sub KisExportNamesThePatientOfTheCase()
        TestKis.WithPlugin("winalldatexport.dll", "Export",
            Sub(sExport)
                Using oCase As WadCase = OpenCase(New Dictionary(Of String, Object) From {
                    {"language", "2001"}, {"KisSystem", "1"}, {"KisOutput", sFolder}, {"KisOutputFormat", "0"}, {"KisFormatstring", "%F"}})
                    oCase.PrintProtocol(True)
                End Using
                Dim oRecord As New Xml.XmlDocument
                oRecord.Load(Path.Combine(sExport, "7_Testprotokoll.pdf.xml"))
                Assert.Equal({"1", "7"}, {oRecord.SelectSingleNode("/KisRecord/ipatid").InnerText, oRecord.SelectSingleNode("/KisRecord/fallid").InnerText})
            End Sub)
    End Sub

    ' The older field set, which the program sends when the plug-in has no case id fields, also
    ' names the patient of the case (1), not the case id (7).
    <Fact>
    Public Sub KisExportOlderFieldSetNamesThePatientOfTheCase()
        Using oCase As WadCase = OpenCase(New Dictionary(Of String, Object) From {
            {"language", "2001"}, {"KisSystem", "1"}, {"KisOutput", sFolder}, {"KisOutputFormat", "0"}, {"KisFormatstring", "%F"}})
            oCase.PrintProtocol(True)
            Dim tData As KisExport.ExportData = CType(GetType(WadCase).GetField("tExportData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oCase), KisExport.ExportData)
            Assert.Equal(1, tData.ipatid)
        End Using
    End Sub

    Private Shared Function PdfText(ByVal sPdf As String) As String
        Dim oStart As New ProcessStartInfo("pdftotext", "-layout """ & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using oProcess As Process = Process.Start(oStart)
            Dim sText As String = oProcess.StandardOutput.ReadToEnd()
            oProcess.WaitForExit()
            Return sText
        End Using
    End Function

End Class
