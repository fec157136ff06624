''' <summary>
''' Edits one row of tblPatient: the constructor either loads the patient with the given ipatid into
''' the fields or starts a blank entry. Save then checks the input, offers an already stored person
''' with the same name and birth date, writes the row and closes the form. sPatient and bNew carry
''' the state between these steps: a new patient gets its id (highest ipatid plus one) only inside
''' SavePatient, and after a successful insert bNew turns False so further saves update that id. The
''' sex list is built in the order of asSexCode, so its SelectedIndex is used directly as the index
''' of the stored code in PopulateData, FindDoublePatient and SavePatient. Callers learn the outcome
''' through NewPatient (a row was inserted) or PatientDouble (an existing row was taken instead);
''' editing an existing patient raises neither.
''' </summary>
Public Class WadPatient

    ''' <summary>
    ''' NewPatient carries the id of a patient just written; PatientDouble the id of a patient
    ''' already stored that the user took instead of entering the same person twice.
    ''' </summary>
    Public Event NewPatient(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Event PatientDouble(ByVal sender As Object, ByVal e As TextEventArgs)

    ''' <summary>Stored codes of tblPatient.sex in the order of the catalog (catid 9999) values 0, 1, 2.</summary>
    Private Shared ReadOnly asSexCode() As String = {"M", "W", "X"}

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging
    ''' <summary>
    ''' Language id used to read the sex catalogue; the value "2001" also selects the default texts
    ''' M, W, D in GetSexTexts, while any other id gets M, F, X.
    ''' </summary>
    Private sLanguageId As String = "2001"
    Private sPatient As String = ""
    ''' <summary>
    ''' True until an insert succeeds; it decides between insert and update in SavePatient and
    ''' limits the duplicate search in Save to new patients.
    ''' </summary>
    Private bNew As Boolean = True
    ''' <summary>
    ''' Only decides whether the third sex entry is offered for new input; PopulateData still adds
    ''' it for a patient already stored with code X.
    ''' </summary>
    Private bExtendedGender As Boolean = False
    Private sCountry As String = ""

    ''' <summary>New patient.</summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object),
                   ByVal bExtendedGender As Boolean, ByVal sCountry As String, ByVal bEnhancedSecurity As Boolean)
        ' An empty id makes the main constructor start a new patient.
        Me.New(tConnection, "", oOptions, bExtendedGender, sCountry, bEnhancedSecurity)
    End Sub

    ''' <summary>Edit the patient sPatient (ipatid); an empty id enters a new patient.</summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal sPatient As String, ByVal oOptions As Dictionary(Of String, Object),
                   ByVal bExtendedGender As Boolean, ByVal sCountry As String, ByVal bEnhancedSecurity As Boolean)

        MyBase.New()

        InitializeComponent()

        ' Without options the defaults stay: language id "2001" and an empty dictionary. With that
        ' dictionary the Home, Ende and TabReturn lookups in ProcessCmdKey fail and fall back to
        ' the default key handling.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = CInt(oOptions.Item("Style"))
            End If
            If oOptions.ContainsKey("language") Then sLanguageId = oOptions.Item("language").ToString
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")

        ' Keeps the window out of screen captures; any exception from the call is swallowed so the
        ' form still opens when the call fails.
        If bEnhancedSecurity Then
            Try
                API.SetWindowDisplayAffinity(Me.Handle, API.DW_AFFINITY.WDA_MONITOR)
            Catch
            End Try
        End If

        Me.tConnection = tConnection
        Me.bExtendedGender = bExtendedGender
        ' A Nothing country becomes "", so sCountry always holds a string.
        If sCountry Is Nothing Then sCountry = ""
        Me.sCountry = sCountry
        oLogging = New WadLogging(tConnection)

        ' The list must be filled before PopulateData, which selects an entry by index and may
        ' append the third entry.
        PopulateSex()

        If String.IsNullOrWhiteSpace(sPatient) Then
            bNew = True
            Me.sPatient = ""
            dfCountry.Text = sCountry
            ' The birth date starts at today, which CheckData accepts because it refuses only
            ' dates after today.
            dtpBirthdate.Value = Date.Now.Date
        Else
            bNew = False
            ' The id is only trimmed here; SqlId later reduces it to its numeric value for the SQL
            ' text.
            Me.sPatient = sPatient.Trim
            PopulateData()
        End If

    End Sub

    ''' <summary>Moves the focus to the birth date, the field the case check asks about.</summary>
    Public Sub SelectControl()
        dtpBirthdate.Select()
    End Sub

    ''' <summary>Text of a stored sex code in the language, from the catalog (catid 9999) or the defaults.</summary>
    Friend Shared Function GetSexText(ByVal tConnection As DB_Connection, ByVal sLanguageId As String, ByVal sSex As String) As String
        ' The code is compared trimmed and upper-cased, so " w " finds index 1 and returns the
        ' second text. Nothing is treated as "", which is not in asSexCode and comes back as "".
        ' An unknown code such as "Q" is returned unchanged.
        Dim nIndex As Integer = Array.IndexOf(asSexCode, If(sSex, "").Trim.ToUpper)
        If nIndex < 0 Then Return If(sSex, "")
        Return GetSexTexts(tConnection, sLanguageId)(nIndex)
    End Function

    Private Shared Function GetSexTexts(ByVal tConnection As DB_Connection, ByVal sLanguageId As String) As String()
        Dim asText() As String
        ' These defaults stay for any value the catalogue lacks. A new array is built on each
        ' call, so the overrides below never touch shared data.
        If sLanguageId = "2001" Then
            asText = {"M", "W", "D"}
        Else
            asText = {"M", "F", "X"}
        End If

        Dim nLanguage As Integer
        ' A non-numeric language id leaves nLanguage at 0, and the query then looks for LangID 0.
        Integer.TryParse(sLanguageId, nLanguage)
        Dim sData() As String = Nothing
        Using oDb As New Database(tConnection, "tblSelectionCat")
            ' An empty return from SqlDataSet is taken as success; otherwise the defaults are
            ' returned unchanged.
            If String.IsNullOrWhiteSpace(oDb.SqlDataSet("SELECT catvalue, cattext FROM tblSelectionCat WHERE catid = 9999 AND LangID = " & nLanguage.ToString & " ORDER BY catvalue ")) Then
                For i As Integer = 0 To oDb.DataRowCount - 1
                    oDb.GetDataRow(sData, i)
                    Dim nValue As Integer
                    ' Only catvalue 0, 1 and 2 map onto the array. For example, a row with
                    ' catvalue 1 replaces the default "W" or "F", while a row with catvalue 3 or a
                    ' non-numeric value is skipped.
                    If Integer.TryParse(sData(0), nValue) AndAlso nValue >= 0 AndAlso nValue < asText.Length Then
                        asText(nValue) = sData(1)
                    End If
                Next
            End If
        End Using
        Return asText
    End Function

    Private Sub PopulateSex()
        Dim asText() As String = GetSexTexts(tConnection, sLanguageId)
        coSex.Items.Clear()
        ' Items are added in asSexCode order (M, W, X), so item index and code index stay equal;
        ' without the extended option the list has two entries.
        coSex.Items.Add(asText(0))
        coSex.Items.Add(asText(1))
        If bExtendedGender Then coSex.Items.Add(asText(2))
    End Sub

    Private Sub PopulateData()

        Dim sData() As String = Nothing
        Dim dtBirth As Date

        Using oDb As New Database(tConnection, "tblPatient")
            oDb.SqlDataSet("SELECT adminid, patname, patfirstname, birthname, birthdate, sex, street, zipcode, city, country, phone_athome, phone_work " &
                           "FROM tblPatient WHERE ipatid = " & SqlId(sPatient) & " ")
            ' With no row the fields stay empty while bNew remains False, so a later save runs an
            ' update on this id.
            If oDb.DataRowCount = 0 Then Exit Sub
            oDb.GetDataRow(sData, 0)
        End Using

        dfAdminId.Text = sData(0)
        dfName.Text = sData(1)
        dfFirstName.Text = sData(2)
        dfBirthName.Text = sData(3)
        ' Only a parseable date inside the picker's MinDate to MaxDate range is assigned, because
        ' setting Value outside that range throws; otherwise the picker keeps the value it already
        ' has.
        If Date.TryParse(sData(4), dtBirth) AndAlso dtBirth >= dtpBirthdate.MinDate AndAlso dtBirth <= dtpBirthdate.MaxDate Then
            dtpBirthdate.Value = dtBirth.Date
        End If

        ' An unknown or blank code gives -1, which leaves the combo without a selection.
        Dim nSex As Integer = Array.IndexOf(asSexCode, sData(5).Trim.ToUpper)
        ' A third gender stored earlier stays visible even when the option is off.
        If nSex = 2 AndAlso coSex.Items.Count < 3 Then coSex.Items.Add(GetSexTexts(tConnection, sLanguageId)(2))
        ' For example, a stored "x" with the option off gives nSex 2; the third text was appended
        ' above, so index 2 now exists.
        coSex.SelectedIndex = nSex

        dfStreet.Text = sData(6)
        dfZipCode.Text = sData(7)
        dfCity.Text = sData(8)
        dfCountry.Text = sData(9)
        dfPhoneAtHome.Text = sData(10)
        dfPhoneWork.Text = sData(11)

    End Sub

    ''' <summary>Returns the message that stops a save, or "" when the data can be saved.</summary>
    Friend Function CheckData() As String
        ' Only the first failing rule is reported; Save uses the same order to decide which field
        ' gets the focus.
        If String.IsNullOrWhiteSpace(dfName.Text) Then
            Return oLanguage.CT("Bitte den Namen des Patienten eingeben!")
        End If
        If dtpBirthdate.Value.Date > Date.Now.Date Then
            Return oLanguage.CT("Unzulässiges Alter!")
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The id of a stored patient with the same name, first name and birth date (and sex when one
    ''' is chosen), or "" when there is none. Edited patients are not compared with themselves.
    ''' </summary>
    Friend Function FindDoublePatient() As String

        Dim sData() As String = Nothing
        Dim dtBirth As Date
        ' Name and first name are matched exactly after trimming, with single quotes doubled to
        ' keep the SQL literal intact. The birth date is compared below in code, by parsing the
        ' stored value.
        Dim sSql As String = "SELECT ipatid, birthdate, sex FROM tblPatient " &
                             "WHERE patname = '" & dfName.Text.Trim.Replace("'", "''") & "' " &
                             "AND patfirstname = '" & dfFirstName.Text.Trim.Replace("'", "''") & "' "
        ' When editing, the patient's own row is left out so it never matches itself.
        If Not bNew Then sSql &= "AND ipatid <> " & SqlId(sPatient) & " "
        ' Ordering by ipatid makes the lowest matching id the one returned.
        sSql &= "ORDER BY ipatid "

        Using oDb As New Database(tConnection, "tblPatient")
            oDb.SqlDataSet(sSql)
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                If Date.TryParse(sData(1), dtBirth) AndAlso dtBirth.Date = dtpBirthdate.Value.Date Then
                    ' Sex narrows the match only when both sides have one; with no selection or a
                    ' blank stored sex the row counts as a duplicate. For example, combo index 1
                    ' matches a stored "w" but not a stored "M".
                    If coSex.SelectedIndex < 0 OrElse String.IsNullOrWhiteSpace(sData(2)) OrElse
                       sData(2).Trim.ToUpper = asSexCode(coSex.SelectedIndex) Then
                        Return sData(0)
                    End If
                End If
            Next
        End Using

        Return ""

    End Function

    ''' <summary>
    ''' Writes the patient. Returns "" when saved, else the reason (a refused check or the
    ''' database error); nothing is written when a check refuses.
    ''' </summary>
    Friend Function SavePatient() As String

        ' The check runs again so that a direct call gets the same rules, and nothing is written
        ' on a refusal.
        Dim sError As String = CheckData()
        If Not String.IsNullOrWhiteSpace(sError) Then Return sError

        Dim sOldValues As String = ""
        ' The option HFG turns on logging of each write through WadLogging.
        Dim bHFG As Boolean = oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG"))

        Using oDb As New Database(tConnection, "tblPatient")

            If bNew Then
                Dim sData() As String = Nothing
                Dim nMax As Long = 0
                ' The next id is the highest stored ipatid plus one: with 57 as maximum the new
                ' patient gets 58. On an empty table MAX yields no number, TryParse leaves nMax at
                ' 0, and the first patient gets 1.
                oDb.SqlDataSet("SELECT MAX(ipatid) FROM tblPatient")
                If oDb.DataRowCount > 0 Then
                    oDb.GetDataRow(sData, 0)
                    Long.TryParse(sData(0), nMax)
                End If
                ' The result set is cleared before the values for the write are collected.
                oDb.ClearDataSet()
                sPatient = (nMax + 1).ToString
            End If

            ' ipatid comes first: it is the key column (position 1) of the update.
            oDb.AddValue("ipatid", SqlId(sPatient))

            oDb.AddValue("adminid", dfAdminId.Text.Trim, True)
            oDb.AddValue("patname", dfName.Text.Trim, True)
            oDb.AddValue("patfirstname", dfFirstName.Text.Trim, True)
            oDb.AddValue("birthname", dfBirthName.Text.Trim, True)
            oDb.AddValueDate("birthdate", dtpBirthdate.Value.Date, False)
            ' No selection stores an empty sex, which FindDoublePatient later treats as matching
            ' any sex.
            If coSex.SelectedIndex >= 0 Then
                oDb.AddValue("sex", asSexCode(coSex.SelectedIndex), True)
            Else
                oDb.AddValue("sex", "", True)
            End If
            oDb.AddValue("street", dfStreet.Text.Trim, True)
            oDb.AddValue("zipcode", dfZipCode.Text.Trim, True)
            oDb.AddValue("city", dfCity.Text.Trim, True)
            oDb.AddValue("country", dfCountry.Text.Trim, True)
            oDb.AddValue("phone_athome", dfPhoneAtHome.Text.Trim, True)
            oDb.AddValue("phone_work", dfPhoneWork.Text.Trim, True)

            If bNew Then
                ' The entry date is written only on insert, so updates keep the original one.
                oDb.AddValueDate("datecurrent", Date.Now.Date, False)
                ' For the log, Insert is called with the extra True argument and its result goes
                ' to WriteLog with "-" as the old values, since a new row has none.
                If bHFG Then oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
                sError = oDb.Insert(oDb.GetColumnString, oDb.GetValueString)
                ' After a successful insert the form switches to update mode for this id. After a
                ' failed one, sPatient is reset so GetPatient reports no id and the next attempt
                ' reads MAX again.
                If String.IsNullOrWhiteSpace(sError) Then bNew = False Else sPatient = ""
            Else
                If bHFG Then
                    ' Columns and values are taken before the old row is read, so the log receives
                    ' both the new values and the complete old row.
                    Dim sValues As String = oDb.GetValueString
                    Dim sColumns As String = oDb.GetColumnString
                    oDb.SqlDataSet("SELECT * FROM tblPatient WHERE ipatid = " & SqlId(sPatient) & " ")
                    oDb.GetDataRow(sOldValues, 0)
                    oDb.ClearDataSet()
                    oLogging.WriteLog(oDb.Update(sColumns, {sValues}, "1", "", True), sOldValues)
                End If
                sError = oDb.Update(oDb.GetColumnString, {oDb.GetValueString}, "1", "", False)
            End If

        End Using

        Return sError

    End Function

    ''' <summary>The patient id written last (or loaded), "" before a new patient is saved.</summary>
    Friend Function GetPatient() As String
        Return sPatient
    End Function

    Private Shared Function SqlId(ByVal sId As String) As String
        Dim nId As Long
        ' Normalises the id for SQL text: "0042" becomes "42", while "" or "abc" becomes "-1", so
        ' the statement is still well-formed SQL.
        If Long.TryParse(sId, nId) Then Return nId.ToString
        Return "-1"
    End Function

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        Save()
    End Sub

    Private Sub Save()

        Dim sMessage As String = CheckData()
        If Not String.IsNullOrWhiteSpace(sMessage) Then
            MessageBox.Show(sMessage, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' CheckData has only two rules, so an empty name points to dfName and any other
            ' message to the birth date.
            If String.IsNullOrWhiteSpace(dfName.Text) Then dfName.Select() Else dtpBirthdate.Select()
            Exit Sub
        End If

        If bNew Then
            Dim sDouble As String = FindDoublePatient()
            If Not String.IsNullOrWhiteSpace(sDouble) Then
                ' Yes takes the stored patient: its id becomes sPatient, PatientDouble is raised
                ' and the form closes without writing. Cancel returns to the form. No falls
                ' through and stores a second row for the same person. Yes is the default button.
                Select Case MessageBox.Show(oLanguage.CT("Ein Patient mit gleichem Namen und Geburtsdatum ist bereits gespeichert.") & Environment.NewLine &
                                            oLanguage.CT("Diesen Patienten verwenden?"), Me.Text,
                                            MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Case Windows.Forms.DialogResult.Yes
                        sPatient = sDouble
                        RaiseEvent PatientDouble(Me, New TextEventArgs With {.sText = sDouble})
                        Me.Close()
                        Exit Sub
                    Case Windows.Forms.DialogResult.Cancel
                        Exit Sub
                End Select
            End If
        End If

        ' SavePatient sets bNew to False on success, so the earlier state is kept to know whether
        ' NewPatient must be raised.
        Dim bWasNew As Boolean = bNew
        Dim sError As String = SavePatient()
        If Not String.IsNullOrWhiteSpace(sError) Then
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError,
                            oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If

        ' Only an insert raises an event; an edited patient just closes the form.
        If bWasNew Then RaiseEvent NewPatient(Me, New TextEventArgs With {.sText = sPatient})
        Me.Close()

    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Home, End and Enter are taken over only when the matching option is True. A missing key, or
    ''' a value CBool cannot convert, raises an exception that passes the key to the default
    ''' handling. Keys handled here, F1 included, reach the final Return True.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData

            Case Keys.F1
                Me.hpHelp.SetHelpKeyword(Me, GetHelpIndex("WadPatient"))
                Me.hpHelp.HelpNamespace = GetHelpFile()
                Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.Home
                Try
                    If CBool(oOptions.Item("Home")) Then
                        Save()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If CBool(oOptions.Item("Ende")) Then
                        ' The question defaults to No (Button2), so an accidental Enter keeps the
                        ' form open.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "",
                                           MessageBoxButtons.YesNo, MessageBoxIcon.Question,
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
                    If CBool(oOptions.Item("TabReturn")) Then
                        ' Enter is turned into a Tab keypress, moving the focus to the next
                        ' control.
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

    Private Sub WadPatient_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        oLanguage?.Dispose()
    End Sub

End Class
