Public Class WadGenerate

#Region "Attributes"

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private oAlternatingRowsColor As Color
    Private oOptions As New Dictionary(Of String, Object)
    Private bNorvivex As Boolean = False
    Private WithEvents bgwGenerate As New System.ComponentModel.BackgroundWorker

#End Region

#Region "Methods"

    ''' <summary>
    ''' bNorvivex decides which case table is treated as the master in the date shift and in both
    ''' renumberings. oOptions may be Nothing, and then the default style is kept.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bNorvivex As Boolean)

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        If Not oOptions Is Nothing Then
            ' The style is applied before FormChangeLanguage so the form is translated with that
            ' style in place.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
            End If
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.oOptions = oOptions
        Me.bNorvivex = bNorvivex

    End Sub

    ''' <summary>
    ''' Datensätze generieren
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGenerate.Click

    End Sub

    ''' <summary>
    ''' Datensätze generieren (Thread).
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bgwGenerate_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwGenerate.DoWork

    End Sub

    Private Sub bgwGenerate_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwGenerate.ProgressChanged

    End Sub

    Private Sub bgwGenerate_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwGenerate.RunWorkerCompleted

    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click

        Me.Close()

    End Sub

    Private Sub WadGenerate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' oLanguage is created with the form and released here when the form closes.
        If Not Me.oLanguage Is Nothing Then Me.oLanguage.Dispose()

    End Sub

    Private Sub pbChangeDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbChangeDate.Click

        'Watchdog auf aktuelles Datum 
        Dim tUpdate() As String = Nothing
        Dim oSql As New System.Text.StringBuilder
        Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
            If Me.bNorvivex Then
                ' Only the case table chosen by bNorvivex sets the offset, but the same offset is
                ' applied to both case tables and to tblPatchTest below.
                tDatabase.SqlDataSet("SELECT MAX(dateconsultation) FROM tblCaseNorvivex")
            Else
                tDatabase.SqlDataSet("SELECT MAX(dateconsultation) FROM tblCaseALDATRA")
            End If
            tDatabase.GetDataRow(tUpdate, 0)
            ' dbDays is the current time minus the newest consultation, with fractions kept. If
            ' the newest case is 10.5 days old, the prompt shows CInt(10.5) = 10 (rounded to
            ' even), but AddDays moves every date by the full 10.5 days, so time-of-day parts
            ' shift too.
            Dim dbDays As Double = (GetDateTime() - StringToDateTime(tUpdate(0))).TotalDays
            ' Button2 (Cancel) is the default, so pressing Enter does not shift anything. On
            ' Cancel, oSql stays empty and the empty script is still passed on below.
            If MessageBox.Show("Datumswerte um " & CInt(dbDays).ToString & " Tage verschieben?", "Datumswerte verschieben", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                tDatabase.ClearDataSet()
                'tblCaseALDATRA holen
                tDatabase.SqlDataSet("SELECT fallid, dateconsultation FROM tblCaseALDATRA")
                ' Updates are only collected here and run later as one script, so every new date
                ' is computed from values read before anything is written.
                For lst As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, lst)
                    Dim tmpDate As Date = StringToDateTime(tUpdate(1))
                    tmpDate = tmpDate.AddDays(dbDays)
                    oSql.AppendLine("UPDATE tblCaseALDATRA SET dateconsultation = " & tDatabase.SQLDateString(tmpDate) & " WHERE fallid = " & tUpdate(0) & ";")
                Next
                tDatabase.ClearDataSet()
                'tblCaseNorvivex holen
                tDatabase.SqlDataSet("SELECT fallid, dateconsultation FROM tblCaseNorvivex")
                For lst As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, lst)
                    Dim tmpDate As Date = StringToDateTime(tUpdate(1))
                    tmpDate = tmpDate.AddDays(dbDays)
                    oSql.AppendLine("UPDATE tblCaseNorvivex SET dateconsultation = " & tDatabase.SQLDateString(tmpDate) & " WHERE fallid = " & tUpdate(0) & ";")
                Next

                tDatabase.ClearDataSet()
                tDatabase.SqlDataSet("SELECT fallid, blockid, datepatchtest FROM tblPatchTest")
                For lst As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, lst)
                    Dim tmpDate As Date = StringToDateTime(tUpdate(2))
                    tmpDate = tmpDate.AddDays(dbDays)
                    ' A patch-test row is addressed by fallid and blockid together, so each block
                    ' of a case gets its own statement.
                    oSql.AppendLine("UPDATE tblPatchTest SET datepatchtest = " & tDatabase.SQLDateString(tmpDate) & " WHERE fallid = " & tUpdate(0) & " AND blockid = " & tUpdate(1) & ";")
                Next

                tDatabase.ClearDataSet()
            End If
        End Using
        ' The flag is set before the second Database is created and cleared after it is disposed,
        ' so the collected script runs with bTransaction on. Keep that order.
        tConnection.bTransaction = True
        Using tDatabase As New Database(tConnection, "")
            tDatabase.UpdateDatabaseScriptFast(oSql.ToString, True)
            MessageBox.Show("Fall-ID umnummeriert!", "Fall-ID umnummerieren")
        End Using
        tConnection.bTransaction = False

    End Sub

    Private Sub pbChangeFallid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbChangeFallid.Click

        If MessageBox.Show("Fall-ID umnummerieren?", "Fall-ID umnummerieren", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            Dim tUpdate() As String = Nothing
            Dim oSql As New System.Text.StringBuilder
            Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
                ' The case table chosen by bNorvivex is the master. Rows in every dependent table
                ' whose fallid is not in the master are deleted first, including the other case
                ' table, so that no leftover row still carries an old fallid once the new numbers
                ' are handed out.
                If bNorvivex Then
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblAna_data WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblAnamExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewertExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblCaseALDATRA WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblExportDataTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblFreeTextContext WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblock WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblocksubst WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatchTest WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblReaction WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblReading WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    'Update basierend auf tblCaseNorvivex
                    tDatabase.SqlDataSet("SELECT fallid FROM tblCaseNorvivex ORDER BY fallid ASC")
                Else
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblAna_data WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblAnamExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblBewertExtended WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblExportDataTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblFreeTextContext WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatBewert WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblock WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatblocksubst WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatchTest WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblReaction WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblReading WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    'Update basierend auf tblCaseALDATRA
                    tDatabase.SqlDataSet("SELECT fallid FROM tblCaseALDATRA ORDER BY fallid ASC")
                End If

                For lst As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, lst)
                    ' The same old fallid is rewritten in all fourteen tables that carry it. A new
                    ' table with a fallid column needs a line here and an orphan delete above in
                    ' both branches.
                    oSql.AppendLine("UPDATE tblCaseALDATRA SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblCaseNorvivex SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblAna_data SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblAnamExtended SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblBewert SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblBewertExtended SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblExportDataTmp SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblFreeTextContext SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatBewert SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatblock SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatblocksubst SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatchTest SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblReaction SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblReading SET fallid = " & lst.ToString & " WHERE fallid = " & tUpdate(0))
                Next
            End Using
            ' As in the date shift, the flag wraps the second Database so the renumbering script
            ' runs with bTransaction on.
            tConnection.bTransaction = True
            Using tDatabase As New Database(tConnection, "")
                tDatabase.UpdateDatabaseScriptFast(oSql.ToString, True)
                MessageBox.Show("Fall-ID umnummeriert!", "Fall-ID umnummerieren")
            End Using
            tConnection.bTransaction = False

        End If
    End Sub

    Private Sub pbChangePatid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbChangePatid.Click

        If MessageBox.Show("Patienten-ID umnummerieren?", "Patienten umnummerieren", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            Dim tUpdate() As String = Nothing
            Dim oSql As New System.Text.StringBuilder
            Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
                If bNorvivex Then
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientNew WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientOld WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseNorvivex)")
                Else
                    'Waisen löschen
                    tDatabase.ExecuteSql("DELETE FROM tblPatient WHERE ipatid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientNew WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientOld WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                    tDatabase.ExecuteSql("DELETE FROM tblPatientTmp WHERE fallid NOT IN (SELECT fallid FROM tblCaseALDATRA)")
                End If
                ' Patients are numbered from 0 in ascending ipatid order, and the same old-to-new
                ' mapping is written to every table that holds ipatid.
                tDatabase.SqlDataSet("SELECT ipatid FROM tblPatient ORDER BY ipatid ASC")

                For lst As Integer = 0 To tDatabase.DataRowCount - 1
                    tDatabase.GetDataRow(tUpdate, lst)
                    oSql.AppendLine("UPDATE tblPatient SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblPatientOld SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblOccupatHist SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblExportDataLog SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblExportDataTmp SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblCaseALDATRA SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                    oSql.AppendLine("UPDATE tblCaseNorvivex SET ipatid = " & lst.ToString & " WHERE ipatid = " & tUpdate(0))
                Next
            End Using
            tConnection.bTransaction = True
            Using tDatabase As New Database(tConnection, "")
                tDatabase.UpdateDatabaseScriptFast(oSql.ToString, True)
                MessageBox.Show("Patienten-ID umnummeriert!", "Patienten-ID umnummerieren")
            End Using
            tConnection.bTransaction = False

        End If
    End Sub

    Private Sub pbDeleteTyp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteTyp1.Click

        ' The default button is Cancel, as in the other maintenance actions, so the delete needs
        ' an explicit OK.
        If MessageBox.Show("Typ 1 Fälle löschen?", "Typ 1 löschen", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then

            Dim oSql As New System.Text.StringBuilder
            Using tDatabase As New Database(tConnection, "tblCaseALDATRA")
                ' Only the two case tables are touched. Rows in dependent tables that referred to
                ' these cases remain until the Fall-ID renumbering deletes them as orphans.
                tDatabase.ExecuteSql("DELETE FROM tblCaseNorvivex WHERE [Typ] = 1")
                tDatabase.ExecuteSql("DELETE FROM tblCaseAldatra WHERE [Typ] = 1")
            End Using
            MessageBox.Show("Typ 1 Fälle gelöscht!", "Typ 1 löschen")

        End If
    End Sub

#End Region


End Class
