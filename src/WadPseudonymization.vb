Imports System.IO
Imports System.Resources

''' <summary>
''' Pseudonymisierung: names, address, phone numbers and administrative ids of the patients are
''' replaced by generated ones (NameGenerator); KIS case ids and doctors' names are removed. The
''' medical data stay. With nAdmin 0 (menu Intern) the open database is pseudonymised; else a new
''' SQLite database is created from the program's schema and the data are copied into it first.
''' </summary>
Public Class WadPseudonymization

    Private oLanguage As New Language()
    Private tConnection As New DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private nAdmin As Integer
    Private bForceJet40 As Boolean
    Private bEnhancedSecurity As Boolean

    ''' <param name="nAdmin">0: pseudonymise the open database, else create a pseudonymised copy</param>
    ''' <param name="bForceJet40">passed by the callers (Access setting); the copy is SQLite</param>
    ''' <param name="bEnhancedSecurity">keeps the window out of screen captures</param>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal nAdmin As Integer,
                   ByVal bForceJet40 As Boolean, ByVal bEnhancedSecurity As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        If oOptions IsNot Nothing Then
            ' The style is applied only when present; without options the form keeps its empty
            ' dictionary.
            If oOptions.ContainsKey("Style") Then oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.nAdmin = nAdmin
        Me.bForceJet40 = bForceJet40
        ' The flag is stored as well as applied below.
        Me.bEnhancedSecurity = bEnhancedSecurity

        If bEnhancedSecurity Then
            Try
                ' Keeps the window out of screen captures; failures of the call are ignored so the
                ' form still opens.
                API.SetWindowDisplayAffinity(Me.Handle, API.DW_AFFINITY.WDA_MONITOR)
            Catch
            End Try
        End If

        ' In place mode the target file controls are hidden and the info text warns that the
        ' change cannot be undone; pbStart_Click shows the same text again for confirmation.
        If nAdmin = 0 Then
            ' Die geöffnete Datenbank wird pseudonymisiert.
            lbTarget.Visible = False
            dfTarget.Visible = False
            pbTarget.Visible = False
            lbInfo.Text = oLanguage.CT("Die Patientendaten der geöffneten Datenbank werden durch erfundene Namen und Adressen ersetzt. Dies kann nicht rückgängig gemacht werden!")
        Else
            ' The default copy goes next to the open database file when its data source is an
            ' existing file, else into the program's base directory.
            Dim sFolder As String = Directorys.GetBaseDirectory()
            If Not String.IsNullOrWhiteSpace(tConnection.sDataSource) AndAlso Files.ExistFile(tConnection.sDataSource) Then
                sFolder = Files.GetFileDirectory(tConnection.sDataSource)
            End If
            ' The file name carries today's ISO date with the dashes removed (eight digits) and
            ' the extension .db3, matching the save dialog's filter.
            dfTarget.Text = Path.Combine(sFolder, "cynedex_pseudonym_" & DateAndTime.Date2ISODate(Date.Now).Replace("-", "") & ".db3")
            lbInfo.Text = oLanguage.CT("Es wird eine Kopie der Datenbank erstellt, in der die Patientendaten durch erfundene Namen und Adressen ersetzt sind.")
        End If
        lbStat.Text = ""

    End Sub

    Private Sub pbTarget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTarget.Click
        ' The dialog starts from the current target path, and only OK replaces it.
        Using oSave As New SaveFileDialog()
            oSave.Title = Me.Text
            oSave.Filter = "SQLite (*.db3)|*.db3"
            oSave.FileName = Path.GetFileName(dfTarget.Text)
            oSave.InitialDirectory = Path.GetDirectoryName(dfTarget.Text)
            If oSave.ShowDialog = DialogResult.OK Then dfTarget.Text = oSave.FileName
        End Using
    End Sub

    Private Sub pbStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbStart.Click
        Dim sError As String

        If nAdmin = 0 Then
            ' Both confirmations default to Cancel (Button2). An existing target file is only
            ' overwritten after an explicit OK, and an empty target path does nothing.
            If MessageBox.Show(lbInfo.Text, Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub
        Else
            If String.IsNullOrWhiteSpace(dfTarget.Text) Then Exit Sub
            If Files.ExistFile(dfTarget.Text) Then
                If MessageBox.Show(dfTarget.Text & Environment.NewLine & oLanguage.CT("Datei überschreiben?"), Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub
            End If
        End If

        ' Both buttons are disabled during the run because SetStatus pumps messages with DoEvents,
        ' which would otherwise let a second click start another run or close the form.
        pbStart.Enabled = False
        pbCancel.Enabled = False
        Cursor = Cursors.WaitCursor
        If nAdmin = 0 Then
            sError = Pseudonymize(tConnection)
        Else
            sError = CreateCopy(dfTarget.Text)
        End If
        Cursor = Cursors.Default
        ' Only Cancel is enabled again here; Start stays disabled after a success, so each dialog
        ' runs once, and it is enabled again only on error.
        pbCancel.Enabled = True

        If String.IsNullOrWhiteSpace(sError) Then
            lbStat.Text = oLanguage.CT("Pseudonymisierung abgeschlossen")
            MessageBox.Show(lbStat.Text, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            pbStart.Enabled = True
            lbStat.Text = oLanguage.CT("Fehler")
            MessageBox.Show(sError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub SetStatus(ByVal sText As String, ByVal nValue As Integer)
        lbStat.Text = sText
        ' The value is clamped to the bar's range, so a computed value above Maximum shows a full
        ' bar instead of throwing.
        prbStat.Value = Math.Max(prbStat.Minimum, Math.Min(prbStat.Maximum, nValue))
        lbStat.Refresh()
        ' DoEvents lets the label and bar repaint while the work runs on the UI thread.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Creates the SQLite database sFile from the schema script of the program (resource SQLite),
    ''' copies every table it has in common with the open database and pseudonymises the copy.
    ''' </summary>
    ''' <returns>"" = OK, else the error texts</returns>
    Friend Function CreateCopy(ByVal sFile As String) As String
        Dim sError As String = ""
        Dim tTarget As DB_Connection = tConnection
        Dim asSource() As String = Nothing
        Dim asTarget() As String = Nothing

        ' The target is set up as a new SQLite file without log, timestamp log or transaction.
        ' Connection string and database name are emptied so the file path and type above describe
        ' it.
        tTarget.sDataSource = sFile
        tTarget.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tTarget.bCreateDatabaseFile = True
        tTarget.sConnectionString = ""
        tTarget.sDatabase = ""
        tTarget.bLog = False
        tTarget.bTimestampLogOnly = False
        tTarget.bTransaction = False

        Try
            ' An existing file is deleted first so the schema script builds a fresh database; if
            ' deleting fails, its message is returned and nothing is created.
            If Files.ExistFile(sFile) Then File.Delete(sFile)
        Catch ex As Exception
            Return ex.Message
        End Try

        SetStatus(oLanguage.CT("Datenbank anlegen"), 5)
        Dim oResource As New ResourceManager("cynedex.Text", GetType(WadPseudonymization).Assembly)
        ' The schema script is stored in the resource SQLite as Base64 text of compressed data; it
        ' is decoded, then decompressed, before it runs.
        Dim sScript As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(oResource.GetObject("SQLite").ToString), False)
        Using oDatabase As New Database(tTarget, "")
            ' A script error stops the copy; otherwise the target's table list comes from the
            ' schema just built.
            sError = oDatabase.UpdateDatabaseScript(sScript, False)
            If Not String.IsNullOrWhiteSpace(sError) Then Return sError
            oDatabase.GetTables(asTarget, False)
        End Using
        Using oDatabase As New Database(tConnection, "")
            oDatabase.GetTables(asSource, False)
        End Using
        ' The copy needs table lists from both sides.
        If asSource Is Nothing OrElse asTarget Is Nothing Then Return oLanguage.CT("Keine Tabellen gefunden!")

        ' Names are compared without single quotes and in lower case, so "'tblPatient'" in one
        ' list matches "tblpatient" in the other. Target tables absent from the source stay as the
        ' script created them.
        Dim lstSource As List(Of String) = asSource.Select(Function(s) s.Replace("'", "").ToLower).ToList
        Dim nCount As Integer = 0
        For Each sTable As String In asTarget
            nCount += 1
            sTable = sTable.Replace("'", "")
            If lstSource.Contains(sTable.ToLower) Then
                ' Progress runs from 5 to 80 over the target tables: table 4 of 10 shows 5 + 30 =
                ' 35. Skipped tables still advance the count.
                SetStatus(oLanguage.CT("Kopiere") & " " & sTable, 5 + CInt(75 * nCount / asTarget.Length))
                ' The schema script seeds the catalogues: the copy takes the rows of the source instead.
                Using oTarget As New Database(tTarget, sTable)
                    ' Errors of the delete and of the copy are collected rather than stopping the
                    ' loop, so one run reports every failing table.
                    sError &= oTarget.ExecuteSql("DELETE FROM " & sTable)
                End Using
                Using oDatabase As New Database(tConnection, sTable)
                    Dim sCopyError As String = oDatabase.CopyTable(tConnection, tTarget, sTable)
                    If Not String.IsNullOrWhiteSpace(sCopyError) Then sError &= sTable & ": " & sCopyError & Environment.NewLine
                End Using
            End If
        Next
        ' Any collected error returns before Pseudonymize, so the copy is pseudonymised only when
        ' every table copied without error.
        If Not String.IsNullOrWhiteSpace(sError) Then Return sError

        ' Pseudonymisation then works on the new file through tTarget.
        Return Pseudonymize(tTarget)
    End Function

    ''' <summary>
    ''' Replaces the personal data of every patient (tblPatient and its history tblPatientOld) by a
    ''' generated person of the same sex and clears the KIS case ids and doctors' names of the cases.
    ''' </summary>
    ''' <returns>"" = OK, else the error texts</returns>
    Friend Function Pseudonymize(ByVal tTarget As DB_Connection) As String
        Dim sError As String = ""
        Dim oGenerator As New NameGenerator()
        Dim asRow() As String = Nothing

        Using oDatabase As New Database(tTarget, "tblPatient")
            ' All ids and sexes are read into a list and the result set is cleared, so the same
            ' Database object can then run the updates.
            sError = oDatabase.SqlDataSet("SELECT ipatid, sex FROM tblPatient")
            If Not String.IsNullOrWhiteSpace(sError) Then Return sError
            Dim nRows As Integer = oDatabase.DataRowCount
            Dim lstPatients As New List(Of String())
            For nRow As Integer = 0 To nRows - 1
                oDatabase.GetDataRow(asRow, nRow)
                lstPatients.Add(asRow)
            Next
            oDatabase.ClearDataSet()

            For nRow As Integer = 0 To lstPatients.Count - 1
                Dim nPatient As Long
                ' Rows whose ipatid is not a whole number are skipped without an error.
                If Not Long.TryParse(lstPatients(nRow)(0), nPatient) Then Continue For
                Dim sSex As String = lstPatients(nRow)(1).Trim.ToLower
                ' Only "m" or "0" (trimmed, any case) give a male person; every other value,
                ' including "W", "X", "1" and blank, gives a female one.
                Dim oPerson As N_Generator = oGenerator.GenerateData(If(sSex = "m" OrElse sSex = "0", "m", "w"))
                ' Progress runs from 80 to 98 and is refreshed every 20 patients: row 40 of 100
                ' shows 80 + CInt(7.2) = 87.
                If nRow Mod 20 = 0 Then SetStatus(oLanguage.CT("Pseudonymisiere Patienten"), 80 + CInt(18 * nRow / lstPatients.Count))

                ' Values are cleared for each patient so the update carries only this person's
                ' fields.
                oDatabase.ClearValues()
                oDatabase.AddValue("patname", oPerson.sName, True)
                oDatabase.AddValue("patfirstname", oPerson.sFirstName, True)
                oDatabase.AddValue("birthname", oPerson.sBirthName, True)
                oDatabase.AddValue("street", oPerson.sStreet & " " & oPerson.sHouseNumber, True)
                oDatabase.AddValue("zipcode", oPerson.sZipCode, True)
                oDatabase.AddValue("city", oPerson.sCity, True)
                oDatabase.AddValue("phone_work", oPerson.sPhone1, True)
                oDatabase.AddValue("phone_athome", oPerson.sPhone2, True)
                ' adminid is cleared rather than replaced: the literal NULL is passed with False,
                ' unlike the text fields, which pass True.
                oDatabase.AddValue("adminid", "NULL", False)
                ' The same generated person is written to the patient row and its history rows;
                ' only DataTableName changes, and the collected values are reused for the second
                ' table.
                For Each sTable As String In {"tblPatient", "tblPatientOld"}
                    oDatabase.DataTableName = sTable
                    sError &= oDatabase.Update(oDatabase.GetColumnString, oDatabase.GetValueString, "", "WHERE ipatid = " & nPatient.ToString)
                Next
            Next

            ' The case tables are cleared for all rows at once, not per patient, and both case
            ' tables are handled whichever one is in use.
            oDatabase.DataTableName = "tblCaseALDATRA"
            sError &= oDatabase.ExecuteSql("UPDATE tblCaseALDATRA SET fallidkis = NULL, doctorsname = NULL")
            oDatabase.DataTableName = "tblCaseNorvivex"
            sError &= oDatabase.ExecuteSql("UPDATE tblCaseNorvivex SET fallidkis = NULL")
        End Using

        ' The status reaches 100 even when errors were collected; the caller decides from the
        ' returned text.
        SetStatus(oLanguage.CT("Pseudonymisierung abgeschlossen"), 100)
        Return sError
    End Function

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub WadPseudonymization_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

End Class
