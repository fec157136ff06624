''' <summary>
''' Shows the readings of one case and block in a grid, each time slot paired with an optional
''' reading note (comment and days), and writes edited comments back to tblReadingNote and
''' tblReading. The constructor stores the options, connection and the case and block IDs, Load
''' picks colour and language and calls PopulateData, and Save or the Home key runs SaveData and
''' closes the form only when it succeeds. PopulateData and SaveData share the grid's fixed column
''' order (0 time, 1 timeid, 2 comment, 3 ReadingNoteID, 4 days). The hidden columns carry the keys
''' SaveData needs. When the "HFG" option is true, every change is logged through WadLogging
''' together with the row's prior values.
''' </summary>
Public Class WadReactionComment

    ''' <summary>
    ''' Provides text translation and the form style; it is disposed when the form is disposed.
    ''' </summary>
    Private oLanguage As New Language
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Starts as an empty dictionary, so the ContainsKey checks still work when the constructor
    ''' gets Nothing; Item lookups without ContainsKey throw on a missing key and rely on the
    ''' caller's Catch.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging
    ''' <summary>
    ''' Set in Load before PopulateData runs, because the query concatenates it into the
    ''' time-category join.
    ''' </summary>
    Private sLanguageId As String
    Private tConnection As DB_Connection = Nothing
    ''' <summary>
    ''' Case and block IDs are concatenated unquoted into SQL, so they must never be empty; the
    ''' constructor enforces this.
    ''' </summary>
    Private sCase As String
    Private sBlockId As String

    Public Sub New(ByVal oOptions As Dictionary(Of String, Object), _
                   ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal sBlockId As String)

        MyBase.New()

        InitializeComponent()

        ' The style has to be set before FormChangeLanguage applies it to the form's controls.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = CInt(oOptions.Item("Style"))
            End If
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection

        'sCase darf nicht Null sein
        If String.IsNullOrWhiteSpace(sCase) Then
            ' The placeholder keeps the WHERE clause syntactically valid, so the form simply finds
            ' no rows instead of failing on "fallid =  AND".
            Me.sCase = "-99"
        Else
            Me.sCase = sCase
        End If

        'sBlockId darf nicht Null sein
        If String.IsNullOrWhiteSpace(sBlockId) Then
            Me.sBlockId = "-99"
        Else
            Me.sBlockId = sBlockId
        End If

        oLogging = New WadLogging(tConnection)

    End Sub

    ''' <summary>
    ''' Fills colour and language before PopulateData, which depends on both.
    ''' </summary>
    Private Sub WadReactionComment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds a packed ARGB Int32; without it a pale yellow (254, 254, 216) is
            ' used.
            oAlternatingRowsColor = Color.FromArgb(CType(oOptions.Item("AlternatingRowsColor"), System.Int32))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If
        If oOptions.ContainsKey("language") Then sLanguageId = oOptions.Item("language").ToString Else sLanguageId = "2001"

        PopulateData()
    End Sub

    ''' <summary>
    ''' The form stays open when saving fails, so SaveData's error message and the user's edits
    ''' remain.
    ''' </summary>
    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click

        If SaveData() Then
            Me.Close()
        End If

    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled so it doesn't reach the focused control; unhandled
    ''' cases and failed option lookups fall back to the base implementation.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData

            Case Keys.F1

                ' Only the help keyword and file are set here; the key is then swallowed by the
                ' final Return True.
                Me.hpHelp.SetHelpKeyword(Me, GetHelpIndex("WadReactionComment"))
                Me.hpHelp.HelpNamespace = GetHelpFile()
                Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.F12

                Using sfd As New SaveFileDialog

                    With sfd
                        .Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                        .Filter = "PNG (*.png)|*.png"
                        ' The suggested name is the window title with invalid file characters
                        ' removed, an underscore, the ISO date with its hyphens stripped and
                        ' ".png".
                        .FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"

                        If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                            .InitialDirectory = tConnection.sErrorLogPath
                        Else
                            .InitialDirectory = Directorys.GetBaseDirectory
                        End If

                    End With

                    ' The form is drawn into the bitmap before the dialog opens, so the capture
                    ' shows the form and not the save dialog; cancelling just discards it.
                    Using bm As New Bitmap(Me.Width, Me.Height)
                        Dim rect As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(bm, rect)
                        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                            bm.Save(sfd.FileName, Imaging.ImageFormat.Png)
                        End If
                    End Using

                End Using

            Case Keys.Home

                ' A missing "Home" key throws, which the Catch turns into normal key handling.
                Try

                    If CBool(oOptions.Item("Home")) Then

                        ' Commits the cell being edited so its text is in the grid's values before
                        ' SaveData reads them.
                        tblData.EndEdit()
                        If SaveData() Then
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If

                Catch

                    Return MyBase.ProcessCmdKey(msg, keyData)

                End Try

            Case Keys.End

                Try

                    If CBool(oOptions.Item("Ende")) Then

                        ' No is the default button, so an accidental Enter keeps the form open.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question, _
                        MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If

                Catch

                    Return MyBase.ProcessCmdKey(msg, keyData)

                End Try


            Case Keys.Enter, Keys.Return

                Try

                    ' With "TabReturn" on, Enter moves focus like Tab instead of committing or
                    ' closing.
                    If CBool(oOptions.Item("TabReturn")) Then

                        SendKeys.Send("{TAB}")

                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If

                Catch

                    Return MyBase.ProcessCmdKey(msg, keyData)

                End Try

            Case Else

                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select

        Return True
    End Function

    ''' <summary>
    ''' Loads one row per reading of the case and block, joining the note's comment and days and the
    ''' time category's label in the current language. LEFT JOINs keep readings without a note,
    ''' leaving comment, ReadingNoteID and days null.
    ''' </summary>
    Private Function PopulateData() As Boolean

        Dim sSql As String

        sSql = "SELECT time, tblReading.timeid, comment, tblReading.ReadingNoteID, tblReadingNote.days FROM ((tblReading LEFT JOIN tblReadingNote ON (tblReading.ReadingNoteID = tblReadingNote.ReadingNoteID)) "
        sSql &= "LEFT JOIN tblTimeCat ON (tblReading.timeid = tblTimeCat.timeid AND LangID = " & sLanguageId & ")) "
        sSql &= "WHERE fallid = " & sCase & " AND blockid = " & sBlockId & " ORDER BY tblTimeCat.timeid "

        ' The data table is named "tblReading", so it is fetched by that name from the data set.
        Using db As New Database(tConnection, "tblReading")

            db.SqlDataSet(sSql)
            tblData.DataSource = db.GetDataSet().Tables("tblReading")

            ' Column setup is by position and any failure here is swallowed, so the grid still
            ' shows its data with default columns.
            Try

                tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

                ' Columns 1, 3 and 4 are hidden but still hold timeid, ReadingNoteID and days for
                ' SaveData.
                tblData.Columns(1).Visible = False

                tblData.Columns(3).Visible = False
                tblData.Columns(4).Visible = False

                tblData.Columns(0).ReadOnly = True
                tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblData.Columns(0).HeaderText = oLanguage.CT("Zeit")
                tblData.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                tblData.Columns(2).HeaderText = oLanguage.CT("Kommentar")


            Catch
            End Try
        End Using

        Return True

    End Function

    ''' <summary>
    ''' Walks every grid row and decides per row: an empty comment with no days removes the note, a
    ''' row with a days value updates its existing note, and otherwise a note is created or updated
    ''' and linked to the reading. The strings returned by each database call are appended to
    ''' sError, and any non-empty result counts as failure.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim sSql As String = ""
        Dim sError As String = ""

        Dim sOldValues As String

        For i As Integer = 0 To tblData.RowCount - 1

            ' A DBNull cell from the LEFT JOIN turns into an empty string through ToString, so
            ' null and blank are treated alike.
            If String.IsNullOrWhiteSpace(tblData.Item(2, i).Value.ToString) Then
                ' Days of "0" count as no days, so a note with neither comment nor marked days is
                ' removed.
                If String.IsNullOrWhiteSpace(tblData.Item(4, i).Value.ToString) OrElse _
                    tblData.Item(4, i).Value.ToString.Trim = "0" Then

                    'Kommentar und Markdays nicht vorhanden
                    'ReadingNoteID zum löschen Vorgesehen ?
                    If Not String.IsNullOrWhiteSpace(tblData.Item(3, i).Value.ToString) Then

                        'Kommentar aus tblReading zuordnung entfernen
                        Using db As New Database(tConnection, "tblReading")

                            ' Before each change under "HFG", the affected row is read into
                            ' sOldValues so the log gets the statement together with the values it
                            ' replaces.
                            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) Then

                                sOldValues = ""
                                db.SqlDataSet("SELECT * FROM tblReadingNote WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ")
                                db.GetDataRow(sOldValues, 0)

                                Call oLogging.WriteLog("DELETE FROM tblReadingNote WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ", sOldValues)
                            End If
                            'Kommentar Löschen
                            sError &= db.ExecuteSql("DELETE FROM tblReadingNote WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ")

                            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) Then

                                sOldValues = ""
                                db.SqlDataSet("SELECT * FROM tblReading WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ")
                                db.GetDataRow(sOldValues, 0)

                                Call oLogging.WriteLog("UPDATE tblReading SET ReadingNoteID = NULL WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ", sOldValues)
                            End If
                            'Textbaustein Zuordnung entfernen
                            sError &= db.ExecuteSql("UPDATE tblReading SET ReadingNoteID = NULL WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ")
                        End Using

                    End If

                    ' Rows with nothing to remove and nothing to store are left untouched.
                    Continue For

                End If
            End If

            ' A days value is present only when the LEFT JOIN found a note, so this branch
            ' rewrites the existing note by its ReadingNoteID.
            If Not String.IsNullOrWhiteSpace(tblData.Item(4, i).Value.ToString) Then

                Using db As New Database(tConnection, "tblReadingNote")
                    db.AddValue("ReadingNoteID", tblData.Item(3, i).Value.ToString, False, False)
                    If String.IsNullOrWhiteSpace(tblData.Item(2, i).Value.ToString) Then
                        db.AddValue("comment", "Null", False, True)
                    Else
                        db.AddValue("comment", tblData.Item(2, i).Value.ToString, True, False)
                    End If
                    Dim sDays As String = tblData.Item(4, i).Value.ToString
                    If String.IsNullOrWhiteSpace(sDays) Then sDays = "0"
                    db.AddValue("days", sDays, False, True)

                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) Then

                        sOldValues = ""
                        db.SqlDataSet("SELECT * FROM tblReadingNote WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ")
                        db.GetDataRow(sOldValues, 0)

                        ' The call with True supplies the statement text for the log; the call
                        ' with False below is the one whose result goes into sError.
                        Call oLogging.WriteLog(db.Update(db.GetColumnString, db.GetValueString, "1", "", True), sOldValues)
                    End If

                    sError &= db.Update(db.GetColumnString, db.GetValueString, "1", "", False)

                End Using

            Else
                Using db As New Database(tConnection, "tblReadingNote")

                    Dim ReadingNoteID As String()
                    ReadingNoteID = Nothing

                    ' A reading without a note gets a new ID of the largest existing one plus one,
                    ' for example 42 when the maximum is 41.
                    If String.IsNullOrWhiteSpace(tblData.Item(3, i).Value.ToString) Then

                        'Primary Key tblReadingNote: ReadingNoteID
                        Dim sqlNew As String = "SELECT MAX(ReadingNoteID) + 1 FROM tblReadingNote "

                        db.SqlDataSet(sqlNew)
                        db.GetDataRow(ReadingNoteID, 0)

                        ' On an empty table MAX returns null, which comes back empty, so numbering
                        ' starts at "1".
                        If ReadingNoteID Is Nothing OrElse ReadingNoteID(0).Length = 0 Then
                            tblData.Item(3, i).Value = "1"
                        Else
                            ' The new ID is written back into the grid cell so the following note
                            ' and reading statements use the same value.
                            tblData.Item(3, i).Value = ReadingNoteID(0)
                        End If

                    End If

                    'ReadingNoteID anhängen
                    db.DataTableName = "tblReadingNote"
                    db.AddValue("ReadingNoteID", tblData.Item(3, i).Value.ToString, False, False)

                    If String.IsNullOrWhiteSpace(tblData.Item(2, i).Value.ToString) Then
                        db.AddValue("comment", "Null", False, True)
                    Else
                        db.AddValue("comment", tblData.Item(2, i).Value.ToString, True, False)
                    End If
                    ' Days start at 0 for notes created or updated here.
                    db.AddValue("days", "0", False, True)

                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) Then

                        sOldValues = ""
                        db.SqlDataSet("SELECT * FROM tblReadingNote WHERE ReadingNoteID = " & tblData.Item(3, i).Value.ToString & " ")
                        db.GetDataRow(sOldValues, 0)

                        Call oLogging.WriteLog(db.InsertUpdate(db.GetColumnString, db.GetValueString, "1", "", True), sOldValues)
                    End If

                    sError &= db.InsertUpdate(db.GetColumnString, db.GetValueString, "1", "", False)

                    'ReadingNote ID zum Insert vormerken
                    db.ClearValues()

                    db.DataTableName = "tblReading"

                    db.AddValue("fallid", sCase, False, False)
                    db.AddValue("blockid", sBlockId, False, False)
                    db.AddValue("timeid", tblData.Item(1, i).Value.ToString, True, False)
                    db.AddValue("ReadingNoteID", tblData.Item(3, i).Value.ToString, False, False)

                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) Then

                        sOldValues = ""
                        db.SqlDataSet("SELECT * FROM tblReading WHERE fallid = " & sCase & " " & _
                                       "AND blockid =  " & sBlockId & " AND " & _
                                       "timeid = " & tblData.Item(1, i).Value.ToString & " ")
                        db.GetDataRow(sOldValues, 0)

                        ' The "1,2,3" argument lines up with the first three values added, fallid,
                        ' blockid and timeid, the same columns the old-values SELECT filters on.
                        Call oLogging.WriteLog(db.InsertUpdate(db.GetColumnString, db.GetValueString, "1,2,3", "", True), sOldValues)
                    End If

                    sError &= db.InsertUpdate(db.GetColumnString, db.GetValueString, "1,2,3", "", False)

                End Using

            End If

        Next

        ' All rows are attempted even after an error; the collected messages are shown together
        ' and the form stays open.
        If String.IsNullOrWhiteSpace(sError) Then
            Return True
        Else
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError, oLanguage.CT("Datenbankfehler"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Stop)
            Return False
        End If
    End Function


    ''' <summary>
    ''' An empty handler keeps the grid from showing its default error dialog when a cell value
    ''' can't be converted or committed.
    ''' </summary>
    Private Sub tblData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblData.DataError

    End Sub

    Private Sub tblData_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles tblData.EditingControlShowing

        Try

            ' Comments are capped at 40 characters while typing; editors that aren't TextBoxes
            ' make the cast fail and are left as they are.
            CType(e.Control, TextBox).MaxLength = 40

        Catch

        End Try

    End Sub

    Private Sub tblData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.GotFocus
        ' Cell tooltips are shown only while the grid has focus.
        Me.tblData.ShowCellToolTips = True
    End Sub

    Private Sub tblData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.LostFocus
        Me.tblData.ShowCellToolTips = False
    End Sub

    Private Sub WadReactionComment_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        oLanguage?.Dispose()

    End Sub
End Class
