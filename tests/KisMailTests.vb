Imports System.Reflection
Imports System.Runtime.Serialization

' Tests of the manual KIS import of the options and of the transfer options (joined by the main
' window to the case panel) and of the transfer mail left in the mail folder, on a new SQLite
' database from the program's schema script.
<Collection("LanguageDatabase")>
Public Class KisMailTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "kismail_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly tConnection As DB_Connection

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        tConnection = TestDatabase.Create(Path.Combine(sFolder, "main.db3"), sFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    ' "Manueller Import" of the options for the KIS record sRecord: the main window with only the parts
    ' its handler uses, the case panel and the options form set into its WithEvents field (through
    ' the transfer window's own field when bTransfer), as the menu item and "Einstellungen" join them.
    ' The message box that reports the import is closed when it shows.
    Private Sub ImportThroughTheOptions(ByVal sRecord As String, ByVal bTransfer As Boolean)
        Dim oMain As WinAlldat = CType(FormatterServices.GetUninitializedObject(GetType(WinAlldat)), WinAlldat)
        GC.SuppressFinalize(oMain)
        Dim sLog As String = ""
        TestKis.WithImportFolder(
            Sub(sImport)
                File.WriteAllText(Path.Combine(sImport, "1.xml"), sRecord)
                Using oDialogs As New DialogTimer,
                      oCase As New WadCase(tConnection, 1.0F, New Dictionary(Of String, Object) From {{"language", "2001"}}, New Language, False, 2, "DE", False, False, New xxlTimer, sLog),
                      frmExport As WadExport = If(bTransfer, New WadExport(tConnection, New Dictionary(Of String, Object), sFolder, 0, 0, False, True), Nothing),
                      frmOptions As New WadOptions(tConnection, New Dictionary(Of String, Object), sFolder, If(bTransfer, 1, 0), If(bTransfer, 4, 0), 0, Not bTransfer)
                    GetType(WinAlldat).GetField("_frmWadCase", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, oCase)
                    If bTransfer Then
                        GetType(WinAlldat).GetProperty("frmExport", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, frmExport)
                        GetType(WadExport).GetProperty("frmOptions", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frmExport, frmOptions)
                    Else
                        GetType(WinAlldat).GetProperty("frmOptions", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, frmOptions)
                    End If
                    GetType(WadOptions).GetMethod("pbKisImport_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmOptions, {frmOptions.pbKisImport, EventArgs.Empty})
                End Using
            End Sub)
    End Sub

    ' Optionen > KIS > "Manueller Import": the main window's handler imports the record through the
    ' case panel (as its Refresh does), so the KIS patient and case are made.
    <Fact>
    Public Sub ManualImportOfTheOptionsMakesPatientAndCase()
        ImportThroughTheOptions("<KisRecord><adminid>P-78</adminid><kiscaseid>K-8</kiscaseid>" &
                                "<patname>Beispiel</patname><patfirstname>Berta</patfirstname><birthdate>19800315</birthdate><sex>W</sex></KisRecord>", False)
        Using oDb As New Database(tConnection, "tblData")
            Dim asRow() As String = Nothing
            Assert.Equal("", oDb.SqlDataSet("SELECT patname, patfirstname, fallidkis FROM tblCaseALDATRA JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid) WHERE adminid = 'P-78'"))
            Assert.Equal(1, oDb.DataRowCount)
            oDb.GetDataRow(asRow, 0)
            Assert.Equal({"Beispiel", "Berta", "K-8"}, asRow.Take(3).ToArray)
        End Using
    End Sub

    ' Datenübertragung > Einstellungen > KIS > "Manueller Import" imports the record as the same
    ' button under Extras > Optionen does: through the main window's case panel.
    <Fact>
    Public Sub ManualImportOfTheTransferOptionsMakesPatientAndCase()
        ImportThroughTheOptions("<KisRecord><adminid>P-91</adminid><kiscaseid>K-9</kiscaseid>" &
                                "<patname>Muster</patname><patfirstname>Erna</patfirstname><birthdate>19750102</birthdate><sex>W</sex></KisRecord>", True)
        Assert.Equal({"Muster|Erna|K-9"}, TestDatabase.Rows(tConnection, "SELECT patname, patfirstname, fallidkis FROM tblCaseALDATRA JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid) WHERE adminid = 'P-91'"))
    End Sub

    ' Extras > Datenübertragung by mail with "E-Mails senden an Ordner": the mail with the export zip,
    ' info and log, joined as WadExport joins them, lands in that folder.
    <Fact>
    Public Sub TransferMailLandsInTheMailFolderWithItsAttachments()
        Dim sMail As String = Path.Combine(sFolder, "mail")
        Directory.CreateDirectory(sMail)
        Dim asFiles() As String = {"DataExportAldatra.zip", "DataExportInfo.txt", "DataExportLog.txt"}
        For Each sFile As String In asFiles
            File.WriteAllText(Path.Combine(sFolder, sFile), sFile)
        Next
        Dim oTransfer As New WadTransfer(New Dictionary(Of String, Object) From {
            {"SMTPSendToFolder", "1"}, {"SMTPFolder", sMail}, {"SMTPMailAdress", "klinik@example.org"}, {"SMTPServer", "localhost"}})
        oTransfer.Subject = "CyneDex DataExport Klinik"
        Assert.True(oTransfer.SendData(String.Join(",", asFiles.Select(Function(s) Path.Combine(sFolder, s))), WadTransfer.TransferMode.EMail), oTransfer.EMailError)
        Dim sEml As String = File.ReadAllText(Directory.GetFiles(sMail, "*.eml").Single)
        Assert.Contains("Subject: CyneDex DataExport Klinik", sEml)
        For Each sFile As String In asFiles
            Assert.Contains("filename=" & sFile, sEml)
        Next
    End Sub

End Class
