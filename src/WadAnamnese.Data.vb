' Shows and stores one case's allergy history: eczema, rhinoconjunctivitis, asthma, atopy score,
' contacts, indication, a free-text letter and two occupations. Drop-down contents come from
' tblSelectionCat for a category id and sLanguageId, and PopulateSelectionText also refills dic17,
' dic104, dic11 and dic14. Each code combo box has a text partner, and the handlers copy a change
' across through ChangeText or ChangeNumber only while bLoad is set or the changed box has focus.
' PopulateAnamnese fills the controls with bLoad set, and SaveAnamnese writes them back while
' keeping sActualID in step with the saved letter.
Partial Public Class WadAnamnese
    Inherits UserControl

    ''' <summary>
    ''' Returns the catvalue codes of one category for the current language, for a code combo box.
    ''' With bNotNull False, a blank entry is added by a UNION whose first branch yields one '' row
    ''' per table row. UNION drops the duplicates, so exactly one blank remains, ordered as if its
    ''' value were 0. Categories 17 and 11 leave out rows whose catgroupid is 9999.
    ''' </summary>
    Private Function PopulateSelection(ByVal sCatId As String, Optional ByVal bNotNull As Boolean = False) As String()

        Dim arr() As String = Nothing

        Dim sSelect As String

        If bNotNull Then

            If sCatId = "17" OrElse sCatId = "11" Then
                sSelect = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY catvalue "
            Else
                sSelect = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY catvalue "
            End If

        Else

            ' Access and ODBC take catvalue as it is. Every other database type casts it to
            ' VARCHAR so both UNION branches give a text column beside the '' row, while the
            ' uncast catvalue still serves as the sort key.
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then

                If sCatId = "17" OrElse sCatId = "11" Then
                    sSelect = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat UNION SELECT catvalue, catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY sort "
                Else
                    sSelect = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat UNION SELECT catvalue, catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY sort "
                End If

            Else

                If sCatId = "17" OrElse sCatId = "11" Then
                    sSelect = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat UNION SELECT CAST(catvalue AS VARCHAR), catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY sort "
                Else
                    sSelect = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat UNION SELECT CAST(catvalue AS VARCHAR), catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY sort "
                End If

            End If

        End If

        Using oDb As New Database(tConnection, "tblSelectionCat")

            Dim sErrorText As String = oDb.SqlDataSet(sSelect)

            ' An empty error text means the query succeeded. The first column is then copied into
            ' arr and each entry trimmed, e.g. "12 " becomes "12".
            If String.IsNullOrWhiteSpace(sErrorText) Then

                oDb.GetDataColumn(arr, 0)
                For i As Integer = 0 To arr.Length - 1

                    arr(i) = arr(i).Trim()

                Next

            Else
                ' On a query error the caller still gets a one-element array holding an empty
                ' string, not Nothing.
                arr = New String(0) {""}
            End If
        End Using

        Return arr

    End Function

    ''' <summary>
    ''' Looks up the display text of one code of one category for the current language. The code is
    ''' first normalised by CatValueText, so a non-numeric value returns "" without any query.
    ''' bObsolete is set whenever the query succeeds, even when it finds no row. The first cattext
    ''' found is returned, otherwise "".
    ''' </summary>
    Private Function GetObsoleteValue(ByVal sCatId As String, sCatvalue As String) As String

        Dim arr() As String = Nothing

        sCatvalue = CatValueText(sCatvalue)
        If sCatvalue.Length = 0 Then Return ""

        ' Datenbankselect definieren
        Dim sSelect As String = "SELECT cattext FROM tblSelectionCat WHERE catid = " & sCatId & " AND catvalue = " & sCatvalue & " AND LangID = " & sLanguageId & " "

        Using oDb As New Database(tConnection, "tblSelectionCat")

            If String.IsNullOrWhiteSpace(oDb.SqlDataSet(sSelect)) Then

                oDb.GetDataColumn(arr, 0)
                bObsolete = True

            Else
                Return ""
            End If

        End Using

        If arr.Length > 0 Then
            Return arr(0)
        End If

        Return ""

    End Function

    ''' <summary>
    ''' Accepts only a plain decimal number after trimming: an optional leading sign and a '.'
    ''' decimal point, read in the invariant culture. So " -3.5 " gives "-3.5", while "1,5", "1e3"
    ''' or "abc" give "", and Nothing gives "". Codes pass through it before being concatenated into
    ''' SQL or saved, so any other text ends up as an empty value.
    ''' </summary>
    Private Shared Function CatValueText(ByVal sValue As String) As String
        Dim s As String = If(sValue, "").Trim()
        Dim d As Decimal
        If Decimal.TryParse(s, Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, d) Then
            Return s
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Returns the texts of one category for the current language, sorted by text, for a text combo
    ''' box. On success, for categories 17, 104, 11 and 14 it also rebuilds the matching dictionary
    ''' from code to text. With bNotNull False, a single blank text with code -99 is added, so the
    ''' dictionary then also maps "-99" to "".
    ''' </summary>
    Private Function PopulateSelectionText(ByVal sCatId As String, Optional ByVal bNotNull As Boolean = False) As String()

        Dim arr() As String = Nothing

        Dim sSelect As String

        If bNotNull Then

            If sCatId = "17" OrElse sCatId = "11" Then
                sSelect = "SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY cattext "
            Else
                sSelect = "SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY cattext "
            End If

        Else


            If sCatId = "17" OrElse sCatId = "11" Then
                sSelect = "SELECT '' as cattext, -99 as catvalue FROM tblSelectionCat UNION SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY cattext "
            Else
                sSelect = "SELECT '' as cattext, -99 as catvalue FROM tblSelectionCat UNION SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY cattext "
            End If
        End If

        Using oDb As New Database(tConnection, "tblSelectionCat")

            ' The dictionary is touched only after a successful query, and it is cleared first so
            ' a repeated call does not add the same codes again. Each row arrives as (cattext,
            ' catvalue) and is stored under the trimmed code, e.g. ("Baker ", "12 ") becomes key
            ' "12" with value "Baker".
            If String.IsNullOrWhiteSpace(oDb.SqlDataSet(sSelect)) Then
                ' Alten Inhalt löschen
                Select Case sCatId

                    Case "17" : dic17.Clear()
                    Case "104" : dic104.Clear()
                    Case "11" : dic11.Clear()
                    Case "14" : dic14.Clear()

                End Select
                For i As Integer = 0 To oDb.DataRowCount - 1

                    oDb.GetDataRow(arr, i)
                    Select Case sCatId

                        Case "17" : dic17.Add(arr(1).Trim(), arr(0).Trim())
                        Case "104" : dic104.Add(arr(1).Trim(), arr(0).Trim())
                        Case "11" : dic11.Add(arr(1).Trim(), arr(0).Trim())
                        Case "14" : dic14.Add(arr(1).Trim(), arr(0).Trim())

                    End Select
                Next
                ' arr served as the row buffer above and is now replaced by the text column, which
                ' is what the caller receives. Unlike in PopulateSelection, these entries are not
                ' trimmed.
                oDb.GetDataColumn(arr, 0)

            End If
        End Using

        ' arr stays Nothing when the query failed; the caller then gets a one-element array
        ' holding an empty string.
        If arr Is Nothing Then
            arr = New String(0) {""}
        End If

        Return arr

    End Function

    ''' <summary>
    ''' Copies the job code to its text box through ChangeText with category 17. Outside loading,
    ''' only the box the user is in pushes its value, so the partner's handler, fired by this
    ''' assignment, does not write back. An empty end field is then filled with the translated
    ''' "LFD.", and ValidateJob1 runs whether or not the text was copied.
    ''' </summary>
    Private Sub coJob1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coJob1.SelectedIndexChanged
        If coJob1.Focused OrElse bLoad Then
            coJob1Text.Text = ChangeText(coJob1.Text, "17")
        End If
        If String.IsNullOrWhiteSpace(dfJob1To.Text) Then dfJob1To.Text = oLanguage.CT("LFD.")
        ValidateJob1()
    End Sub

    ''' <summary>
    ''' Same pairing for the second job, without the end-field default or validation.
    ''' </summary>
    Private Sub coJob2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coJob2.SelectedIndexChanged
        If coJob2.Focused OrElse bLoad Then
            coJob2Text.Text = ChangeText(coJob2.Text, "17")
        End If
    End Sub

    ''' <summary>
    ''' Reverse direction: the chosen job text is turned back into its code through ChangeNumber
    ''' under the same focus-or-loading guard. The empty end field is filled as in the code handler.
    ''' </summary>
    Private Sub coJob1Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coJob1Text.SelectedIndexChanged
        If coJob1Text.Focused OrElse bLoad Then
            coJob1.Text = ChangeNumber(coJob1Text.Text, "17")
        End If
        If String.IsNullOrWhiteSpace(dfJob1To.Text) Then dfJob1To.Text = oLanguage.CT("LFD.")
    End Sub

    Private Sub coJob2Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coJob2Text.SelectedIndexChanged
        If coJob2Text.Focused OrElse bLoad Then
            coJob2.Text = ChangeNumber(coJob2Text.Text, "17")
        End If

    End Sub

    ''' <summary>
    ''' Contact codes use category 11, and each of the three contact pairs follows the same guard.
    ''' </summary>
    Private Sub coContact1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coContact1.SelectedIndexChanged
        If coContact1.Focused OrElse bLoad Then
            coContact1Text.Text = ChangeText(coContact1.Text, "11")
        End If

    End Sub

    Private Sub coContact2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coContact2.SelectedIndexChanged
        If coContact2.Focused OrElse bLoad Then
            coContact2Text.Text = ChangeText(coContact2.Text, "11")
        End If

    End Sub

    Private Sub coContact3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coContact3.SelectedIndexChanged

        If coContact3.Focused OrElse bLoad Then
            coContact3Text.Text = ChangeText(coContact3.Text, "11")
        End If
    End Sub

    ''' <summary>
    ''' Text-to-code direction for contact 1, again only while focused or loading.
    ''' </summary>
    Private Sub coContact1Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coContact1Text.SelectedIndexChanged
        If coContact1Text.Focused OrElse bLoad Then
            coContact1.Text = ChangeNumber(coContact1Text.Text, "11")
        End If
    End Sub

    Private Sub coContact2Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coContact2Text.SelectedIndexChanged
        If coContact2Text.Focused OrElse bLoad Then
            coContact2.Text = ChangeNumber(coContact2Text.Text, "11")
        End If

    End Sub

    Private Sub coContact3Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coContact3Text.SelectedIndexChanged
        If coContact3Text.Focused OrElse bLoad Then
            coContact3.Text = ChangeNumber(coContact3Text.Text, "11")
        End If

    End Sub

    ''' <summary>
    ''' The indication pair uses category 14.
    ''' </summary>
    Private Sub coIndication_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coIndication.SelectedIndexChanged
        If coIndication.Focused OrElse bLoad Then
            coIndicationText.Text = ChangeText(coIndication.Text, "14")
        End If

    End Sub

    Private Sub coIndicationText_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coIndicationText.SelectedIndexChanged
        If coIndicationText.Focused OrElse bLoad Then
            coIndication.Text = ChangeNumber(coIndicationText.Text, "14")
        End If

    End Sub


    ''' <summary>
    ''' Reroutes keys before the focused control sees them. Returning True marks a key as handled,
    ''' so it never reaches that control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Keys.Back (8) combined with Keys.LButton (1) equals Keys.Tab (9), so this test matches
        ' Shift+Tab. Inside dfEditor it moves focus to pbEditor and sets bShift. The same key
        ' value then falls to Case Else, which clears bShift and swallows the key.
        If keyData = (Keys.Shift Or Keys.Back Or Keys.LButton) Then
            If dfEditor.Focused Then
                pbEditor.Focus()
                bShift = True

            End If
        End If
        Select Case keyData

            ' A plain Tab inside dfEditor never reaches the editor: focus goes to coJob1, or stays
            ' in dfEditor while bShift is set, and the key is consumed. Tab anywhere else gets the
            ' default handling.
            Case Keys.Tab
                If dfEditor.Focused Then
                    If bShift Then
                        dfEditor.Focus()
                    Else
                        coJob1.Focus()
                    End If
                    bShift = False
                Else
                    bShift = False
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If

            Case Keys.Return

                bShift = False

                Try
                    ' With the TabReturn option on, Return acts like Tab. From dfEditor, focus
                    ' moves directly to the next control in tab order; elsewhere a Tab key press
                    ' is sent. A missing option, a value CBool cannot convert or any other
                    ' exception falls back to the default handling.
                    If CBool(oOptions("TabReturn")) Then

                        If Me.ActiveControl.Name = "dfEditor" Then
                            Me.GetNextControl(Me.ActiveControl, True).Focus()
                        Else
                            SendKeys.Send("{TAB}")
                        End If

                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If

                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            ' A key value of None puts focus in dfEditor and is reported as handled.
            Case Keys.None
                dfEditor.Focus()

            Case Else
                ' A key arriving while bShift is set is swallowed once and bShift cleared.
                ' Otherwise the key gets the default handling.
                If bShift Then

                    bShift = False

                Else

                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If


        End Select

        Return True

    End Function

    ''' <summary>
    ''' Fills the controls from the case row of tblCaseALDATRA (sCase) and the occupation rows of
    ''' tblOccupatHist (sPatient). bLoad stays True throughout, so the paired handlers copy values
    ''' even though no box has focus. Returns False, with nothing filled, when the case query fails
    ''' or finds no row.
    ''' </summary>
    Private Function PopulateAnamnese() As Boolean

        Dim arr() As String = Nothing

        bLoad = True
        ' Daten aus den Anamnesetabellen holen
        ' ------------------------------------
        Dim sSelect As String = "SELECT eczema, rhinoconjunctivitis, asthma, atop_score, kltx_letter_id, contactid_1, contactid_2, contactid_3, indication "
        sSelect &= "FROM tblCaseALDATRA WHERE fallid = " & sCase
        Using oDb1 As New Database(tConnection, "tblPatient")

            If String.IsNullOrWhiteSpace(oDb1.SqlDataSet(sSelect)) AndAlso oDb1.DataRowCount > 0 Then

                oDb1.GetDataRow(arr, 0)

                ' Columns 0 to 2 hold category 104 codes and are shown as text through ChangeText.
                coAtopDermatitis.Text = ChangeText(arr(0), "104")
                coRhinAllergica.Text = ChangeText(arr(1), "104")
                coAllerAstma.Text = ChangeText(arr(2), "104")
                Dim nID As Integer = 0
                ' The atopy score is clamped to 0..100 before it reaches the numeric control. For
                ' example, "150" shows 100, "-5" shows 0 and an empty value shows 0. Text that is
                ' not an integer makes Convert.ToInt32 throw.
                If Not String.IsNullOrWhiteSpace(arr(3)) Then
                    nID = Convert.ToInt32(arr(3))
                End If
                If nID > 100 Then
                    nID = 100
                Else
                    If nID < 0 Then nID = 0
                End If

                nuAtropie.Value = nID

                ' sActualID takes the stored letter id unless it is "0"; an empty id sets it to
                ' the empty string.
                If arr(4).Length = 0 Or arr(4) <> "0" Then
                    sActualID = arr(4)
                End If

                ' Each contact and the indication set both the code box and the text box
                ' explicitly, instead of relying on the handlers.
                coContact1.Text = arr(5)
                coContact1Text.Text = ChangeText(arr(5), "11")
                coContact2.Text = arr(6)
                coContact2Text.Text = ChangeText(arr(6), "11")
                coContact3.Text = arr(7)
                coContact3Text.Text = ChangeText(arr(7), "11")
                coIndication.Text = arr(8)
                coIndicationText.Text = ChangeText(arr(8), "14")

                ' READ EDITOR TEXT

                dfEditor.Text = ""

                ' With no letter id (empty or "0") and a DefaultKltxLetterID option, the editor
                ' shows the option value itself as text. Otherwise the letter is loaded through
                ' WadFreeTextS, and sActualID takes the id it reports, overriding the value set
                ' above.
                If oOptions.ContainsKey("DefaultKltxLetterID") AndAlso (arr(4).Length = 0 Or arr(4) = "0") Then

                    dfEditor.Text = oOptions("DefaultKltxLetterID").ToString()

                Else

                    Dim oFreeText As New WadFreeTextS(tConnection, oOptions)
                    oFreeText.LoadText(arr(4))
                    dfEditor.Text = oFreeText.GetText
                    sActualID = oFreeText.GetKltxId

                End If

                ' The same Database object is reused for the occupation query, so the case data
                ' set is cleared first.
                oDb1.ClearDataSet()

                sSelect = "SELECT occupid, active_from, active_to, changes_skin FROM tblOccupatHist WHERE ipatid = " & sPatient & " "

                oDb1.SqlDataSet(sSelect)
                arr = Nothing
                ' Occupations are taken by position: row 1, when present, fills job 2 and row 0
                ' fills job 1. SaveAnamnese inserts job 1 before job 2.
                If oDb1.DataRowCount > 1 Then

                    oDb1.GetDataRow(arr, 1)

                    coJob2.Text = arr(0)
                    coJob2Text.Text = ChangeText(arr(0), "17")
                    dfJob2From.Text = arr(1)
                    dfJob2To.Text = arr(2)
                    coChangesSkin2.Text = ChangeText(arr(3), "104")

                End If
                arr = Nothing
                If oDb1.DataRowCount > 0 Then
                    oDb1.GetDataRow(arr, 0)

                    coJob1.Text = arr(0)
                    coJob1Text.Text = ChangeText(arr(0), "17")
                    dfJob1From.Text = arr(1)
                    dfJob1To.Text = arr(2)
                    coChangesSkin1.Text = ChangeText(arr(3), "104")

                End If

            Else
                bLoad = False
                Return False
            End If

        End Using

        bLoad = False
        Return True

    End Function

    ''' <summary>
    ''' Writes the form back for sCase and sPatient and returns True on success. Without bHasData it
    ''' returns True at once and writes nothing. Each statement's error text is appended to sError
    ''' without stopping later steps. Any non-blank total is shown in one message box and makes the
    ''' result False.
    ''' </summary>
    Public Function SaveAnamnese() As Boolean

        Dim sError As String
        Dim sDeleteText As String

        If Not bHasData Then Return True

        ' Event auslösen
        ' --------------
        Dim ed As New ChangeDateEventArgs With {
            .dtDate = dtpConsultation.Value
        }
        ' Listeners receive the consultation date before anything is written.
        RaiseEvent ChangeDate(Me, ed)

        sError = ""
        sDeleteText = ""

        ' QUICK SAVE ONLY ANSWERS IN TABLES tblCase* ... NOT TO TABLES tblAnswer*

        ' SAVE EDITOR TEXT

        Dim sKlTxDocId = "1"

        ' The letter text is saved first, with trailing whitespace removed. The id it ends up
        ' under, from GetKltxId, is what kltx_letter_id stores below.
        Dim oFreeText As New WadFreeTextS(tConnection, oOptions)
        oFreeText.SaveText(sCase, sKlTxDocId, sActualID, dfEditor.Text.TrimEnd)
        sActualID = oFreeText.GetKltxId


        Using oDb As New Database(tConnection, "tblCaseALDATRA")

            ' The date literal depends on the database type. SQL Server gets the Date2ISODate text
            ' with "T00:00:00" appended, ODBC gets it between # signs with False as third AddValue
            ' argument, and other types get it unchanged.
            Select Case tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER

                    oDb.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value) & "T00:00:00", True, True)

                Case DB_Connection.eDatabaseType.DB_ODBC
                    oDb.AddValue("dateconsultation", "#" & Date2ISODate(dtpConsultation.Value) & "#", False, True)

                Case Else

                    oDb.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value), True, True)

            End Select

            oDb.AddValue("eczema", ChangeNumber(coAtopDermatitis.Text, "104"), False, True)
            oDb.AddValue("rhinoconjunctivitis", ChangeNumber(coRhinAllergica.Text, "104"), False, True)
            oDb.AddValue("asthma", ChangeNumber(coAllerAstma.Text, "104"), False, True)

            ' The score is clamped to 0..100 as on loading, so the stored value lies in that
            ' range.
            Dim nPercent As Integer = nuAtropie.Value

            If nPercent > 100 Then
                nPercent = 100
            Else
                If nPercent < 0 Then nPercent = 0
            End If

            oDb.AddValue("atop_score", nPercent.ToString(), False, False)

            ' CatValueText turns any non-numeric box text, such as a typed word, into an empty
            ' value.
            oDb.AddValue("contactid_1", CatValueText(coContact1.Text), False, True)
            oDb.AddValue("contactid_2", CatValueText(coContact2.Text), False, True)
            oDb.AddValue("contactid_3", CatValueText(coContact3.Text), False, True)
            oDb.AddValue("indication", CatValueText(coIndication.Text), False, True)
            oDb.AddValue("kltx_letter_id", sActualID, False, True)

            ' With HFG on, the current row is read into sOld and logged together with the result
            ' of Update called with True as its last argument. Only afterwards does the Update
            ' with False run, and its result counts as error text.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                ' Logging
                Dim sOld = ""

                ' Write Old and New Dataset to Log
                oDb.SqlDataSet("SELECT * FROM tblCaseALDATRA WHERE fallid =" & sCase & " ")
                oDb.GetDataRow(sOld, 0)

                oLogging.WriteLog(oDb.Update(oDb.GetColumnString, oDb.GetValueString, sDeleteText, "WHERE fallid =" & sCase, True), sOld)

            End If

            sError = oDb.Update(oDb.GetColumnString, oDb.GetValueString, sDeleteText, "WHERE fallid =" & sCase, False)

            ' The same Database object is pointed at tblCaseNorvivex and its values cleared. The
            ' second update therefore carries only the date, the three answers under other column
            ' names and both occupation codes.
            oDb.DataTableName = "tblCaseNorvivex"
            oDb.ClearValues()


            Select Case tConnection.nDatabaseTypeIndex

                Case DB_Connection.eDatabaseType.DB_SQL_SERVER

                    oDb.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value) & "T00:00:00", True, True)

                Case DB_Connection.eDatabaseType.DB_ODBC
                    oDb.AddValue("dateconsultation", "#" & Date2ISODate(dtpConsultation.Value) & "#", False, True)

                Case Else

                    oDb.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value), True, True)

            End Select

            oDb.AddValue("atop_dermatitis", ChangeNumber(coAtopDermatitis.Text, "104"), False, True)
            oDb.AddValue("rhin_allergica", ChangeNumber(coRhinAllergica.Text, "104"), False, True)
            oDb.AddValue("aller_astma", ChangeNumber(coAllerAstma.Text, "104"), False, True)
            oDb.AddValue("occup1", CatValueText(coJob1.Text), False, True)
            oDb.AddValue("occup2", CatValueText(coJob2.Text), False, True)

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                ' Logging
                Dim sOld = ""

                ' Write Old and New Dataset to Log
                oDb.SqlDataSet("SELECT * FROM tblCaseNorvivex WHERE fallid =" & sCase & " ")
                oDb.GetDataRow(sOld, 0)

                oLogging.WriteLog(oDb.Update(oDb.GetColumnString, oDb.GetValueString, sDeleteText, "WHERE fallid =" & sCase, True), sOld)

            End If

            sError &= oDb.Update(oDb.GetColumnString, oDb.GetValueString, sDeleteText, "WHERE fallid =" & sCase, False)

            ' The occupation history is replaced rather than updated. All rows of the patient are
            ' deleted, then two rows are inserted, job 1 then job 2, even when a job is empty.
            ' With HFG on, the old rows are joined one per line and logged against the DELETE.
            oDb.DataTableName = "tblOccupatHist"
            oDb.ClearValues()

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then

                ' Logging
                Dim sOld = ""

                ' Write Old and New Dataset to Log
                oDb.SqlDataSet("SELECT * FROM tblOccupatHist WHERE ipatid = " & sPatient & " ")
                Dim sOldRow = ""

                For i As Integer = 0 To oDb.DataRowCount - 1

                    oDb.GetDataRow(sOldRow, i)
                    sOld &= sOldRow & Environment.NewLine
                Next

                oLogging.WriteLog("DELETE FROM tblOccupatHist WHERE ipatid = " & sPatient & " ", sOld)
            End If

            sError &= oDb.ExecuteSql("DELETE FROM tblOccupatHist WHERE ipatid = " & sPatient & " ")

            ' The From and To fields are stored as typed, including the "LFD." default.
            oDb.AddValue("ipatid", sPatient, False, False)
            oDb.AddValue("occupid", CatValueText(coJob1.Text), False, True)
            oDb.AddValue("active_from", dfJob1From.Text, True, True)
            oDb.AddValue("active_to", dfJob1To.Text, True, True)
            oDb.AddValue("changes_skin", ChangeNumber(coChangesSkin1.Text, "104"), False, True)

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
            End If

            sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString, False)

            ' Values are cleared so the job 2 row does not also carry job 1's columns.
            oDb.ClearValues()

            oDb.AddValue("ipatid", sPatient, False, False)
            oDb.AddValue("occupid", CatValueText(coJob2.Text), False, True)
            oDb.AddValue("active_from", dfJob2From.Text, True, True)
            oDb.AddValue("active_to", dfJob2To.Text, True, True)
            oDb.AddValue("changes_skin", ChangeNumber(coChangesSkin2.Text, "104"), False, True)

            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
            End If

            sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString, False)

        End Using

        ' One message shows the combined error texts of every failed statement.
        If Not String.IsNullOrWhiteSpace(sError) Then

            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False

        End If

        Return True

    End Function

    ''' <summary>
    ''' Typed text that matches no list entry leaves SelectedIndex at -1 and raises no
    ''' SelectedIndexChanged, so the handler is called directly. If reading SelectedIndex throws,
    ''' the handler is called anyway.
    ''' </summary>
    Private Sub coJob1_TextChanged(sender As Object, e As EventArgs) Handles coJob1.TextChanged
        Try

            If coJob1.SelectedIndex = -1 Then
                coJob1_SelectedIndexChanged(coJob1, e)
            End If
        Catch
            coJob1_SelectedIndexChanged(coJob1, e)
        End Try

    End Sub

    ''' <summary>
    ''' Same direct call for the second job code box.
    ''' </summary>
    Private Sub coJob2_TextChanged(sender As Object, e As EventArgs) Handles coJob2.TextChanged
        Try
            If coJob2.SelectedIndex = -1 Then
                coJob2_SelectedIndexChanged(coJob2, e)
            End If
        Catch
            coJob2_SelectedIndexChanged(coJob2, e)
        End Try

    End Sub

    ''' <summary>
    ''' Same direct call for the first job text box.
    ''' </summary>
    Private Sub coJob1Text_TextChanged(sender As Object, e As EventArgs) Handles coJob1Text.TextChanged
        Try

            If coJob1Text.SelectedIndex = -1 Then
                coJob1Text_SelectedIndexChanged(coJob1Text, e)
            End If
        Catch
            coJob1Text_SelectedIndexChanged(coJob1Text, e)
        End Try

    End Sub

    ''' <summary>
    ''' Same direct call for the second job text box.
    ''' </summary>
    Private Sub coJob2Text_TextChanged(sender As Object, e As EventArgs) Handles coJob2Text.TextChanged
        Try

            If coJob2Text.SelectedIndex = -1 Then
                coJob2Text_SelectedIndexChanged(coJob2Text, e)
            End If
        Catch
            coJob2Text_SelectedIndexChanged(coJob2Text, e)
        End Try

    End Sub

    ''' <summary>
    ''' Same direct call for the first contact code box.
    ''' </summary>
    Private Sub coContact1_TextChanged(sender As Object, e As EventArgs) Handles coContact1.TextChanged
        Try

            If coContact1.SelectedIndex = -1 Then
                coContact1_SelectedIndexChanged(coContact1, e)
            End If
        Catch
            coContact1_SelectedIndexChanged(coContact1, e)
        End Try

    End Sub


    ''' <summary>
    ''' Same direct call for the first contact text box.
    ''' </summary>
    Private Sub coContact1Text_TextChanged(sender As Object, e As EventArgs) Handles coContact1Text.TextChanged
        Try

            If coContact1Text.SelectedIndex = -1 Then
                coContact1Text_SelectedIndexChanged(coContact1Text, e)
            End If
        Catch
            coContact1Text_SelectedIndexChanged(coContact1Text, e)
        End Try

    End Sub

End Class
