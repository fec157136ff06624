Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Threading

' Tests of the manual KIS import of the options (joined by the main window to the case panel) and of
' the transfer mail left in the mail folder, on a new SQLite database from the program's schema script.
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

    ' Optionen > KIS > "Manueller Import": the main window's handler imports the record through the
    ' case panel (as its Refresh does), so the KIS patient and case are made.
    <Fact>
    Public Sub ManualImportOfTheOptionsMakesPatientAndCase()
        Dim sBase As String = AppDomain.CurrentDomain.BaseDirectory
        Dim sSource As String = sBase
        Do Until File.Exists(Path.Combine(sSource, "src", "bin", "Debug", "net48", "winalldatimport.dll"))
            sSource = Path.GetDirectoryName(sSource.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        File.Copy(Path.Combine(sSource, "src", "bin", "Debug", "net48", "winalldatimport.dll"), Path.Combine(sBase, "winalldatimport.dll"), True)
        Directory.CreateDirectory(Path.Combine(sBase, "KIS", "Import"))
        File.WriteAllText(Path.Combine(sBase, "KIS", "Import", "1.xml"), "<KisRecord><adminid>P-78</adminid><kiscaseid>K-8</kiscaseid>" &
                          "<patname>Beispiel</patname><patfirstname>Berta</patfirstname><birthdate>19800315</birthdate><sex>W</sex></KisRecord>")
        ' The main window with only the parts its handler uses: the case panel, and the options form
        ' set into its WithEvents field, which joins the handlers as the menu item does. The message
        ' box that reports the import is closed when it shows.
        Dim oMain As WinAlldat = CType(FormatterServices.GetUninitializedObject(GetType(WinAlldat)), WinAlldat)
        GC.SuppressFinalize(oMain)
        Dim oOldContext As SynchronizationContext = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    For Each frmBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                                        frmBox.Close()
                                    Next
                                End Sub
        Dim sLog As String = ""
        Try
            Using oCase As New WadCase(tConnection, 1.0F, New Dictionary(Of String, Object) From {{"language", "2001"}}, New Language, False, 2, "DE", False, False, New xxlTimer, sLog),
                  frmOptions As New WadOptions(tConnection, New Dictionary(Of String, Object), sFolder, 0, 0, 0, True)
                GetType(WinAlldat).GetField("_frmWadCase", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, oCase)
                GetType(WinAlldat).GetProperty("frmOptions", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, frmOptions)
                oTimer.Start()
                GetType(WadOptions).GetMethod("pbKisImport_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frmOptions, {frmOptions.pbKisImport, EventArgs.Empty})
                oTimer.Stop()
            End Using
        Finally
            oTimer.Dispose()
            SynchronizationContext.SetSynchronizationContext(oOldContext)
            Directory.Delete(Path.Combine(sBase, "KIS"), True)
            File.Delete(Path.Combine(sBase, "winalldatimport.dll"))
        End Try
        Using oDb As New Database(tConnection, "tblData")
            Dim asRow() As String = Nothing
            Assert.Equal("", oDb.SqlDataSet("SELECT patname, patfirstname, fallidkis FROM tblCaseALDATRA JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid) WHERE adminid = 'P-78'"))
            Assert.Equal(1, oDb.DataRowCount)
            oDb.GetDataRow(asRow, 0)
            Assert.Equal({"Beispiel", "Berta", "K-8"}, asRow.Take(3).ToArray)
        End Using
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
