Imports System.Reflection
Imports System.Threading

' Forms that must keep what the user enters, on a new SQLite database made by the program's own
' create script: substance names, a typed birth date, the duplicate merge and the DB test.
<Collection("LanguageDatabase")>
Public Class InputFormsTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "inputforms_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly sFile As String
    Private ReadOnly tConnection As DB_Connection
    Private ReadOnly oOptions As New Dictionary(Of String, Object) From {{"language", "2001"}}

    Public Sub New()
        Directory.CreateDirectory(sFolder)
        sFile = Path.Combine(sFolder, "WinAlldataldatra.db3")
        tConnection = TestDatabase.Create(sFile, sFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    Private Function Rows(ByVal sSql As String) As String()
        Using oDb As New Database(tConnection, "tblPatient")
            Assert.Equal("", oDb.SqlDataSet(sSql))
            Dim asColumn() As String = Nothing
            oDb.GetDataColumn(asColumn, 0)
            Return If(asColumn, {})
        End Using
    End Function

    Private Shared Sub CallPrivate(ByVal oForm As Object, ByVal sName As String, ParamArray aoArgs() As Object)
        oForm.GetType.GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oForm, aoArgs)
    End Sub

    ' The designer marks the name and INCI fields FieldType = Number, as it does many text fields.
    <Fact>
    Public Sub NewSubstanceNameTakesLetters()
        Using frm As New WadSubstanceNew(tConnection, oOptions)
            For Each df As Controls1.DataField In {frm.dfSearch, frm.dfInci}
                Dim e As New KeyPressEventArgs("N"c)
                CallPrivate(df, "OnKeyPress", e)
                Assert.False(e.Handled)
            Next
        End Using
    End Sub

    ' While a part of the birth date is typed, the picker holds dates up to the end of the month or
    ' year (the day 19 typed before the year, the year 2026 before the day); the patient is then
    ' saved with the date the user ends with.
    <Fact>
    Public Sub PatientIsSavedWithTheTypedBirthDate()
        Using frm As New WadPatient(tConnection, oOptions, False, "DE", False)
            frm.dfName.Text = "Muster"
            frm.dfFirstName.Text = "Anna"
            frm.coSex.SelectedIndex = 1
            frm.dtpBirthdate.Value = Date.Today.AddDays(1)
            frm.dtpBirthdate.Value = New Date(1970, 3, 19)
            Assert.Equal("", frm.SavePatient())
        End Using
        Assert.Equal(New Date(1970, 3, 19), CDate(Rows("SELECT birthdate FROM tblPatient").Single))
    End Sub

    ' Basis ticked on row 1, then Überführen on row 2: each tick is committed when the next cell
    ' becomes current. The confirmations are answered with OK.
    <Fact>
    Public Sub DuplicateMergeMovesTheCasesOfRow2ToThePatientOfRow1()
        Rows("INSERT INTO tblPatient (ipatid, adminid, patname, patfirstname, sex, birthdate, datecurrent) VALUES " &
             "(1, 'P1', 'Muster', 'Anna', 'W', '1970-03-19', '2026-01-01'), (2, 'P2', 'Muster', 'Anna', 'W', '1970-03-19', '2026-02-01')")
        Rows("INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, typ) VALUES (1, 1, '2026-01-01', 4), (2, 2, '2026-02-01', 4), (3, 2, '2026-03-01', 4)")

        Dim oOldContext As SynchronizationContext = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    For Each frmBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                                        frmBox.DialogResult = DialogResult.OK
                                    Next
                                End Sub
        Try
            oTimer.Start()
            Using frm As New WadDublicatePatients(tConnection, oOptions)
                frm.Show()
                Assert.Equal(2, frm.tblData.RowCount)
                frm.tblData.CurrentCell = frm.tblData.Item(0, 0)
                frm.tblData.Item(0, 0).Value = True
                frm.tblData.CurrentCell = frm.tblData.Item(1, 1)
                frm.tblData.Item(1, 1).Value = True
                frm.pbSave.PerformClick()
            End Using
        Finally
            oTimer.Dispose()
            SynchronizationContext.SetSynchronizationContext(oOldContext)
        End Try
        Assert.Equal({"1", "1", "1"}, Rows("SELECT ipatid FROM tblCaseALDATRA ORDER BY fallid"))
        Assert.Equal({"1"}, Rows("SELECT ipatid FROM tblPatient"))
    End Sub

    ' The database the program writes (WinAlldataldatra.db3) is found beside the -dbpath file.
    <Fact>
    Public Sub DbTestFindsTheProgramsSqliteDatabase()
        Using frm As New WadDbTest(False, tConnection, sFile, "", "", "", 0, oOptions)
            CallPrivate(frm, "TestSqlite", sFile)
            Assert.Equal("Ok", frm.dfSqlitePathTest.Text)
        End Using
    End Sub

End Class
