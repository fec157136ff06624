Imports System.Diagnostics

' The page layout of the case's test protocol (WadCase.PrintProtocol as PDF into the KIS output
' folder): every reading column inside the page, and the header lines of the options each on its
' own line.
<Collection("LanguageDatabase")>
Public Class CasePrintLayoutTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Path.GetTempPath(), "caseprintlayout_" & Guid.NewGuid().ToString("N") & ".db3")
    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "caseprintlayout_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly tConnection As DB_Connection

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        tConnection = TestDatabase.Create(sFile)
        ' Case 7 with block 1 (Nickelsulfat) read at the seeded times 48h, 72h and 96h: +, ++, +++.
        Run(tConnection,
            "INSERT INTO tblPatient (ipatid, patname, patfirstname, birthdate) VALUES (1, 'Muster', 'Anna', '1970-02-01')",
            "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, diagid_a1, diagid_a2) VALUES (7, 1, '2024-03-04', 1, 1)",
            "INSERT INTO tblSubstance (substanceid, substancename) VALUES (10, 'Nickelsulfat')",
            "INSERT INTO tblTestSubst (testsubstid, substanceid, concentration) VALUES (20, 10, 5)",
            "INSERT INTO tblBlock (blockid, blocknr, blockname, testartid, block_from) VALUES (1000001, 1, 'Standardreihe', 1, '2000-01-01')",
            "INSERT INTO tblBlockSubst (blockid, position, testsubstid) VALUES (1000001, 1, 20)",
            "INSERT INTO tblPatchTest (fallid, blockid, datepatchtest) VALUES (7, 1000001, '2024-03-04')",
            "INSERT INTO tblReading (fallid, blockid, timeid) VALUES (7, 1000001, 'm'), (7, 1000001, 'o'), (7, 1000001, 'q')",
            "INSERT INTO tblReaction (fallid, blockid, position, timeid, reactid) VALUES (7, 1000001, 1, 'm', 3), (7, 1000001, 1, 'o', 4), (7, 1000001, 1, 'q', 5)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
        If Directory.Exists(sFolder) Then Directory.Delete(sFolder, True)
    End Sub

    Private Function ProtocolText(ByVal sHeader As String) As String
        Dim oOptions As New Dictionary(Of String, Object) From {
            {"language", "2001"}, {"KisSystem", "1"}, {"KisOutput", sFolder}, {"KisOutputFormat", "0"}, {"KisFormatstring", "%F"}, {"Header", sHeader}}
        Dim sLog As String = ""
        Using oCase As New WadCase(tConnection, 1.0F, oOptions, New Language, False, 2, "DE", False, False, New xxlTimer, sLog)
            oCase.coCase.SelectedIndex = 0
            oCase.PrintProtocol(True)
        End Using
        Dim oStart As New ProcessStartInfo("pdftotext", "-layout """ & Path.Combine(sFolder, "7_Testprotokoll.pdf") & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using oProcess As Process = Process.Start(oStart)
            Dim sText As String = oProcess.StandardOutput.ReadToEnd()
            oProcess.WaitForExit()
            Return sText
        End Using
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

End Class
