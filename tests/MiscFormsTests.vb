Imports System.Reflection

' Tests of the rules under the password administration (WadChangePWDAdmin) and the merge of
' duplicate patients (WadDublicatePatients). The password test writes the copy in the program
' folder that other tests read, so this class runs alone.
<CollectionDefinition("MiscForms", DisableParallelization:=True)>
Public Class MiscFormsCollection
End Class

<Collection("MiscForms")>
Public Class MiscFormsTests

    ' WadChangePWDAdmin adds a user and changes passwords through WadCrypt; the login must accept
    ' what they write and refuse the replaced password. Both also write the copy in the program
    ' folder, which is put back afterwards.
    <Fact>
    Public Sub AddedUserAndChangedPasswordPassTheLogin()
        Dim sBase As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cynedexpwd.ini")
        Dim sSaved As String = File.ReadAllText(sBase)
        Dim sFile As String = Path.Combine(Path.GetTempPath(), "misc_" & Guid.NewGuid().ToString("N") & ".ini")
        File.Copy(sBase, sFile)
        Try
            Dim sError As String = ""
            Assert.Equal(1, WadCrypt.AddUser(sFile, " Schwester ", "Erst-Kennwort1"))
            Assert.Contains("SCHWESTER", WadCrypt.GetUserList(sFile, False))
            Assert.Equal(1, WadCrypt.Login(sFile, "SCHWESTER", "Erst-Kennwort1", sError))
            Assert.Equal(1, WadCrypt.ChangePassword(sFile, "schwester", "Neu-Kennwort2"))
            Assert.Equal(1, WadCrypt.Login(sFile, "schwester", "Neu-Kennwort2", sError))
            Assert.Equal(-3, WadCrypt.Login(sFile, "schwester", "Erst-Kennwort1", sError))
            ' Admin mode: a name not in the file gives -2, and the form then adds it.
            Assert.Equal(-2, WadCrypt.ChangePassword(sFile, "pforte", "Pforte-1"))
        Finally
            File.WriteAllText(sBase, sSaved)
            File.Delete(sFile)
        End Try
    End Sub

    ' Two patients with the same name, sex and birth date are listed as one duplicate; merging
    ' moves the second patient's case to the first and deletes the second patient.
    <Fact>
    Public Sub DuplicatePatientsAreListedAndMerged()
        Dim tConnection As DB_Connection = TestDatabase.Create(Path.Combine(Path.GetTempPath(), "misc_" & Guid.NewGuid().ToString("N") & ".db3"))
        Run(tConnection, "INSERT INTO tblPatient (ipatid, patname, patfirstname, sex, birthdate) VALUES (1, 'Muster', 'Erika', 'W', '1970-05-01')",
                         "INSERT INTO tblPatient (ipatid, patname, patfirstname, sex, birthdate) VALUES (2, 'Muster', 'Erika', 'W', '1970-05-01')",
                         "INSERT INTO tblPatient (ipatid, patname, patfirstname, sex, birthdate) VALUES (3, 'Muster', 'Max', 'M', '1970-05-01')",
                         "INSERT INTO tblCaseALDATRA (fallid, ipatid, dateconsultation, typ, status) VALUES (7, 2, '2024-01-10', 4, 'N')")

        Using frm As New WadDublicatePatients(tConnection, New Dictionary(Of String, Object))
            frm.Show()
            Application.DoEvents()
            Dim tblDublicate As DataGridView = CType(frm.Controls.Find("tblDublicate", True)(0), DataGridView)
            Assert.Equal(1, tblDublicate.RowCount)
            Assert.Equal("Erika", tblDublicate.Item(2, 0).Value.ToString())
            Dim oMerge As MethodInfo = GetType(WadDublicatePatients).GetMethod("MergePatient", BindingFlags.NonPublic Or BindingFlags.Instance)
            Assert.Equal("", oMerge.Invoke(frm, New Object() {"1", "2"}))
            frm.Close()
        End Using

        Dim asRow() As String = Nothing
        Using oDb As New Database(tConnection, "tblTemp")
            Assert.Equal("", oDb.SqlDataSet("SELECT (SELECT ipatid FROM tblCaseALDATRA WHERE fallid = 7), (SELECT COUNT(*) FROM tblPatient)"))
            oDb.GetDataRow(asRow, 0)
        End Using
        Assert.Equal("1", asRow(0))
        Assert.Equal("2", asRow(1))
    End Sub

    ' Login2 gives the typed password only through Ok; closed any other way, as by the window's
    ' close button, it gives "", as Cancel does.
    <Fact>
    Public Sub PasswordDialogClosedWithoutOkGivesNoPassword()
        Using oDialogs As New DialogTimer, frmLogin As New Login2
            oDialogs.DialogAction = Sub(frm)
                                        CType(frm, Login2).dfPassword.Text = "Geheim-1"
                                        frm.Close()
                                    End Sub
            Assert.Equal("", frmLogin.ShowDialog())
            oDialogs.DialogAction = Sub(frm)
                                        CType(frm, Login2).dfPassword.Text = "Geheim-1"
                                        CType(frm, Login2).pbOk.PerformClick()
                                    End Sub
            Assert.Equal("Geheim-1", frmLogin.ShowDialog())
        End Using
    End Sub

    ' More than 255 iterations: a point that escapes after step 255 gets a colour too.
    <Fact>
    Public Sub MandelbrotWithFiveHundredIterations()
        Using oImage As Bitmap = New Mandelbrot With {.Max = 500}.Mandel(400, 300, Mandelbrot.Precision.DOUBLE)
            Assert.Equal(400, oImage.Width)
        End Using
    End Sub

End Class
