Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Threading

' Tests of the options opened from Extras > Datenübertragung, on a new SQLite database from the
' program's schema script.
<Collection("LanguageDatabase")>
Public Class TransferOptionsTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "transferoptions_" & Guid.NewGuid().ToString("N"))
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

    ' Datenübertragung > Einstellungen > KIS > "Manueller Import" imports the record as the same
    ' button under Extras > Optionen does: through the main window's case panel.
    <Fact>
    Public Sub ManualImportOfTheTransferOptionsMakesPatientAndCase()
        Dim sBase As String = AppDomain.CurrentDomain.BaseDirectory
        Dim sSource As String = sBase
        Do Until File.Exists(Path.Combine(sSource, "src", "bin", "Debug", "net48", "winalldatimport.dll"))
            sSource = Path.GetDirectoryName(sSource.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        File.Copy(Path.Combine(sSource, "src", "bin", "Debug", "net48", "winalldatimport.dll"), Path.Combine(sBase, "winalldatimport.dll"), True)
        Directory.CreateDirectory(Path.Combine(sBase, "KIS", "Import"))
        File.WriteAllText(Path.Combine(sBase, "KIS", "Import", "1.xml"), "<KisRecord><adminid>P-91</adminid><kiscaseid>K-9</kiscaseid>" &
                          "<patname>Muster</patname><patfirstname>Erna</patfirstname><birthdate>19750102</birthdate><sex>W</sex></KisRecord>")
        ' The main window with its case panel and the transfer window in their WithEvents fields, and
        ' the transfer window's options form in its own, as the menu item and "Einstellungen" join them.
        ' The message box that reports the import is closed when it shows.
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
                  frmExport As New WadExport(tConnection, New Dictionary(Of String, Object), sFolder, 0, 0, False, True),
                  frmOptions As New WadOptions(tConnection, New Dictionary(Of String, Object), sFolder, 1, 4, 0, False)
                GetType(WinAlldat).GetField("_frmWadCase", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, oCase)
                GetType(WinAlldat).GetProperty("frmExport", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, frmExport)
                GetType(WadExport).GetProperty("frmOptions", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frmExport, frmOptions)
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
        Assert.Equal({"Muster|Erna|K-9"}, TestDatabase.Rows(tConnection, "SELECT patname, patfirstname, fallidkis FROM tblCaseALDATRA JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid) WHERE adminid = 'P-91'"))
    End Sub

End Class
