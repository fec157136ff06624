''' <summary>
''' Shows and edits one case's record in tblCaseNorvivex: two diagnosis codes with three body sites
''' each, the main site, symptoms, pattern, spread, factors, leisure activities and contacts. Item
''' lists come from tblSelectionCat by category id and language, and PopulateSelectionText also
''' caches each category's code-to-text pairs so stored codes can be shown as text, while site codes
''' go through a WadNorvivexTreeViews instance. LoadWadDocumentationNorvivex must run before
''' SaveDocumentation: it fills the lists, reads the row once and marks the form as holding data,
''' without which saving writes nothing. Saving turns each shown text back into its code, writes "0"
''' for anything blank or unresolved, and updates the row for the case. The options dictionary
''' controls style, language, the age limit that locks editing, an extra logged update and Enter
''' acting as Tab.
''' </summary>
Public Class WadDocumentationNorvivex
    Private oLanguage As New Language
    Private tConnection As DB_Connection  ' Datenbankverbindung
    Private sCase As String
    ''' <summary>
    ''' Language id put into every tblSelectionCat query; the constructor replaces it from the
    ''' "language" option when options are given.
    ''' </summary>
    Private sLanguageId As String = "2001"  ' aktuelle Sprache 
    ''' <summary>
    ''' Starts as an empty dictionary, so the ContainsKey checks in loading, saving and key handling
    ''' still work when the constructor receives Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object) ' Liste mit weiteren Optionen
    ''' <summary>
    ''' A value of 1 disables most inputs in the constructor and switches the diagnosis code filter
    ''' in both list builders.
    ''' </summary>
    Private nType As Integer = 0 ' Dokumentationstyp von dem Formular
    ''' <summary>
    ''' Set only after LoadDocumentation has run; while False, SaveDocumentation returns True
    ''' without writing, so a form that was never loaded cannot overwrite the stored row.
    ''' </summary>
    Private bHasData As Boolean = False
    ''' <summary>
    ''' True only while PopulateDocumentation fills the controls, so the diagnosis handlers sync
    ''' code and text even though none of those controls has focus.
    ''' </summary>
    Private bLoad As Boolean = False
    ''' <summary>
    ''' Makes LoadWadDocumentationNorvivex load lists and data only on its first call; a second load
    ''' would add every list item again.
    ''' </summary>
    Private bStart As Boolean = False
    Private oLogging As WadLogging ' Klasse zum Loggen in eine Textdatei
    ''' <summary>
    ''' This date is compared against the YearsOld option in LoadWadDocumentationNorvivex.
    ''' </summary>
    Private dtConsultation As Date
    ''' <summary>
    ''' Created in LoadDocumentation and used by loading, saving and the site buttons: Index2Text
    ''' turns a stored site code into its text, Text2Index does the reverse, and ComboBox supplies
    ''' the site items.
    ''' </summary>
    Private oLocation As WadNorvivexTreeViews

    ''' <summary>
    ''' Caches of catvalue text to cattext, one per category, filled by PopulateSelectionText and
    ''' read by ChangeText; the number in each name is the catid it holds, e.g. dic100 for catid
    ''' "100".
    ''' </summary>
    Private dic11 As New Dictionary(Of String, String)
    Private dic12 As New Dictionary(Of String, String)
    Private dic15 As New Dictionary(Of String, String)
    Private dic100 As New Dictionary(Of String, String)
    Private dic101 As New Dictionary(Of String, String)
    Private dic102 As New Dictionary(Of String, String)
    Private dic103 As New Dictionary(Of String, String)

    ' Konstruktor
    Public Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal sCase As String, _
                   ByVal oOptions As Dictionary(Of String, Object), ByVal nType As Integer, ByVal dtConsultation As Date)
        ' Dieser Aufruf ist fuer den Designer noetig.
        InitializeComponent()

        ' Optionen übergeben
        If Not oOptions Is Nothing Then
            ' Style übernehmen
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
                oLanguage.ChangeRtfStyle = True
            End If

            ' Sprache beachten
            If oOptions.ContainsKey("language") Then
                ' Any object is accepted; its ToString text is used as the language id in the SQL.
                sLanguageId = oOptions.Item("language").ToString
            Else
                sLanguageId = "2001"
            End If

            ' Only a non-Nothing dictionary replaces the empty default; the reference itself is
            ' kept, so later changes by the caller are visible here.
            Me.oOptions = oOptions
        End If

        ' sprachabhängige Controls
        oLanguage.ZoomFactor = nZoomFactor
        ' Uses the style and zoom assigned above, so those assignments must stay before this call.
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.sCase = sCase
        Me.nType = nType
        Me.dtConsultation = dtConsultation

        ' Used only by SaveDocumentation when the HFG option is set.
        oLogging = New WadLogging(tConnection)

        ' bei Akzeptanz die übrigen Controls deaktivieren
        If nType = 1 Then
            ' For type 1 every site field with its button, the main site, symptoms, pattern,
            ' spread, the other-diagnosis text and the two panels are locked; the diagnosis code
            ' and text combos are not disabled here.
            Me.lbSymptoms.Enabled = False
            Me.nudSymptoms.Enabled = False
            Me.lbPattern.Enabled = False
            Me.coPattern.Enabled = False
            Me.lbSpread.Enabled = False
            Me.coSpread.Enabled = False
            Me.lbLoc11.Enabled = False
            Me.coLoc11Text.Enabled = False
            Me.lbLoc12.Enabled = False
            Me.coLoc12Text.Enabled = False
            Me.lbLoc21.Enabled = False
            Me.coLoc21Text.Enabled = False
            Me.lbLoc22.Enabled = False
            Me.coLoc22Text.Enabled = False
            Me.lbLoc31.Enabled = False
            Me.coLoc31Text.Enabled = False
            Me.lbLoc32.Enabled = False
            Me.coLoc32Text.Enabled = False

            Me.dfDiagOther.Enabled = False
            Me.lbDiagOther.Enabled = False
            Me.tlpMiddle.Enabled = False
            Me.tlpBottom.Enabled = False

            Me.pbSite.Enabled = False
            Me.pbLoc21.Enabled = False
            Me.pbLoc22.Enabled = False
            Me.pbLoc11.Enabled = False
            Me.pbLoc31.Enabled = False
            Me.pbLoc12.Enabled = False
            Me.pbLoc32.Enabled = False
            Me.coSite.Enabled = False
            Me.lbSite.Enabled = False
        End If
    End Sub

    ' Laden der Esscainformationen
    Public Sub LoadWadDocumentationNorvivex()
        ' First call only: LoadDocumentation fills the lists and reads the row, then the flags
        ' record that saving may now write and that loading is done.
        If Not bStart Then
            LoadDocumentation()
            bHasData = True
            bStart = True
        End If

        ' Alter der Daten prüfen
        Dim nYears As Integer
        ' oOptions is never Nothing here, so a missing key just falls back to the default of two
        ' years.
        If oOptions.ContainsKey("YearsOld") Then
            ' Convert.ToInt32 throws if the option cannot be converted, and nothing in this method
            ' catches it.
            nYears = Convert.ToInt32(oOptions.Item("YearsOld"))
        Else
            nYears = 2
        End If
        ' Zero or a negative value turns the age check off.
        If nYears > 0 Then
            ' liegt der letzte Klinikaufenthalt länger als X Jahre zurück ??
            If Date.Now.AddYears(-1 * nYears) > dtConsultation Then
                ' Example: with YearsOld 2, a consultation three years back lies before the cutoff
                ' of now minus two years, so every input below is locked; one year back leaves
                ' them editable. Nothing in this class enables them again.
                Me.coSite.Enabled = False
                Me.coDiag1.Enabled = False
                Me.coDiag2.Enabled = False
                Me.coDiag1Text.Enabled = False
                Me.coDiag2Text.Enabled = False

                Me.coLoc11Text.Enabled = False
                Me.coLoc21Text.Enabled = False
                Me.coLoc31Text.Enabled = False

                Me.coLoc12Text.Enabled = False
                Me.coLoc22Text.Enabled = False
                Me.coLoc32Text.Enabled = False

                Me.coLeisure1.Enabled = False
                Me.coLeisure2.Enabled = False
                Me.coLeisure3.Enabled = False

                Me.coContactId1.Enabled = False
                Me.coContactId2.Enabled = False
                Me.coContactId3.Enabled = False

                Me.coExoFactors.Enabled = False
                Me.coEndoFactors.Enabled = False
                Me.coOccFactors.Enabled = False

                Me.coSpread.Enabled = False
                Me.coPattern.Enabled = False

                Me.dfDiagOther.Enabled = False

                Me.pbSite.Enabled = False
                Me.pbLoc11.Enabled = False
                Me.pbLoc12.Enabled = False
                Me.pbLoc21.Enabled = False
                Me.pbLoc22.Enabled = False
                Me.pbLoc31.Enabled = False
                Me.pbLoc32.Enabled = False

                Me.nudSymptoms.Enabled = False
            End If
        End If
    End Sub

    ' Laden der Dokumentation Norvivex
    Public Sub LoadDocumentation()
        ' Lokalisationen (und der text dazu)
        oLocation = New WadNorvivexTreeViews(tConnection, oOptions, 0, "")
        ' A new tree control is assigned before Refresh is called; the site items and maps read
        ' further down come from this instance.
        oLocation.Tree = New Controls1.TreeView
        oLocation.Refresh()

        ' Diagnosen
        Dim sList() As String = PopulateSelection("12", True) ' Itemlisten füllen
        ' The same code array feeds both diagnosis code combos; PopulateSelection orders it by
        ' catvalue and filters it by nType.
        Me.coDiag1.Items.AddRange(sList)
        Me.coDiag2.Items.AddRange(sList)

        ' Die Texte je Diagnose ...
        sList = PopulateSelectionText("12", Me.coDiag1Text.DropDownWidth, True) ' Itemlisten füllen
        ' DropDownWidth was passed ByRef, so the widened value is written back to coDiag1Text and
        ' then copied to coDiag2Text; the call also refilled dic12, which the diagnosis handlers
        ' use for code to text.
        Me.coDiag1Text.Items.AddRange(sList)
        Me.coDiag2Text.Items.AddRange(sList)
        Me.coDiag2Text.DropDownWidth = Me.coDiag1Text.DropDownWidth

        ' Any exception while adding the site items is swallowed, so the form still opens and the
        ' remaining lists are still filled.
        Try
            ' Lokalisationen
            Me.coSite.Items.AddRange(oLocation.ComboBox)
            Me.coLoc11Text.Items.AddRange(oLocation.ComboBox)
            Me.coLoc21Text.Items.AddRange(oLocation.ComboBox)
            Me.coLoc31Text.Items.AddRange(oLocation.ComboBox)
            Me.coLoc12Text.Items.AddRange(oLocation.ComboBox)
            Me.coLoc22Text.Items.AddRange(oLocation.ComboBox)
            Me.coLoc32Text.Items.AddRange(oLocation.ComboBox)
        Catch : End Try

        ' Freizeitaktivitäten
        sList = PopulateSelectionText("15", Me.coLeisure1.DropDownWidth, True) ' Itemlisten füllen
        ' Each group below follows one pattern: one query, the first combo's width widened to fit,
        ' siblings copy that width, and the matching dictionary is rebuilt for
        ' PopulateDocumentation.
        Me.coLeisure1.Items.AddRange(sList)
        Me.coLeisure2.Items.AddRange(sList)
        Me.coLeisure2.DropDownWidth = Me.coLeisure1.DropDownWidth
        Me.coLeisure3.Items.AddRange(sList)
        Me.coLeisure3.DropDownWidth = Me.coLeisure1.DropDownWidth

        ' Kontaktstoffe
        sList = PopulateSelectionText("11", Me.coContactId1.DropDownWidth, True) ' Itemlisten füllen
        Me.coContactId1.Items.AddRange(sList)
        Me.coContactId2.Items.AddRange(sList)
        Me.coContactId2.DropDownWidth = Me.coContactId1.DropDownWidth
        Me.coContactId3.Items.AddRange(sList)
        Me.coContactId3.DropDownWidth = Me.coContactId1.DropDownWidth

        ' exogen
        sList = PopulateSelectionText("101", Me.coExoFactors.DropDownWidth, True) ' Itemlisten füllen
        Me.coExoFactors.Items.AddRange(sList)

        ' endo und beruflich
        sList = PopulateSelectionText("103", Me.coEndoFactors.DropDownWidth, True) ' Itemlisten füllen
        ' Endogenous and occupational factors share catid 103, so both combos get the same items
        ' and dic103 serves both.
        Me.coEndoFactors.Items.AddRange(sList)
        Me.coOccFactors.Items.AddRange(sList)
        Me.coOccFactors.DropDownWidth = Me.coEndoFactors.DropDownWidth

        ' weitere sachen
        sList = PopulateSelectionText("102", Me.coSpread.DropDownWidth, True) ' Itemlisten füllen
        Me.coSpread.Items.AddRange(sList)
        sList = PopulateSelectionText("100", Me.coPattern.DropDownWidth, True) ' Itemlisten füllen
        Me.coPattern.Items.AddRange(sList)

        ' Laden der Daten 
        PopulateDocumentation()
    End Sub

    ' Listen füllen
    Private Function PopulateSelection(ByVal sCatId As String, Optional ByVal bNotNull As Boolean = False) As String()
        ' Stays Nothing if the query fails; the fallback below turns that into one empty entry.
        Dim sResult() As String = Nothing

        Using oDB As New Database(tConnection, "tblSelectionCat")
            ' Format:  catvalue
            Dim sSql As String
            ' Every caller in this class passes True, so the union variants that prepend an empty
            ' row sorted at 0 are not used from here.
            If bNotNull Then
                sSql = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & _
                   " AND LangID = " & sLanguageId & " "
            Else
                ' Access and ODBC take catvalue as is in the union; other database types get it
                ' cast to VARCHAR.
                If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then
                    sSql = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat" & _
                       " UNION SELECT catvalue, catvalue AS sort" & _
                       " FROM tblSelectionCat WHERE catid = " & sCatId & _
                       " AND LangID = " & sLanguageId & " "
                Else
                    sSql = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat" & _
                       " UNION SELECT CAST(catvalue AS VARCHAR), catvalue AS sort" & _
                       " FROM tblSelectionCat WHERE catid = " & sCatId & _
                       " AND LangID = " & sLanguageId & " "
                End If
            End If
            ' Spezialfälle für Diagnosen: Akzeptanz
            If nType = 1 AndAlso sCatId = "12" Then
                ' The filter is appended after any union, so it restricts only the catid query.
                ' Type 1 keeps code 0 and codes 100 to 999: 150 is listed, 50 and 1200 are not.
                sSql &= " AND (catvalue = 0 OR catvalue > 99) AND catvalue < 1000 "
            Else
                If sCatId = "12" Then
                    ' Other types get the complement plus 0: 0, 50 and 1200 are listed, 150 is
                    ' not.
                    sSql &= " AND (catvalue < 100 OR catvalue > 999) "
                End If
            End If

            sSql &= " ORDER BY catvalue "

            ' SqlDataSet returns error text, so only an empty result counts as success; then
            ' column 0 of all rows becomes the array.
            If String.IsNullOrWhiteSpace(oDB.SqlDataSet(sSql)) Then
                oDB.GetDataColumn(sResult, 0) ' Array Strings füllen
            End If
        End Using

        ' Callers always get at least one element, so AddRange never receives Nothing.
        If sResult Is Nothing Then
            ReDim sResult(0)
            sResult(0) = ""
        End If

        Return sResult
    End Function
    ''' <summary>
    ''' Returns a category's cattext list sorted by text, widens nDropDownWidth to fit the longest
    ''' text, and rebuilds that category's code-to-text dictionary as a side effect.
    ''' </summary>
    Private Function PopulateSelectionText(ByVal sCatId As String, ByRef nDropDownWidth As Integer, _
        Optional ByVal bNotNull As Boolean = False) As String()
        Dim sResult() As String = Nothing
        Dim sBuffer() As String = Nothing

        Using oDB As New Database(tConnection, "tblSelectionCat")
            ' Format:  cattext
            Dim sSql As String
            If bNotNull Then
                sSql = "SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & _
                " AND LangID = " & sLanguageId & " "
            Else
                sSql = "SELECT '' as cattext, -99 as catvalue FROM tblSelectionCat" & _
                " UNION SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & _
                " AND LangID = " & sLanguageId & " "
            End If
            ' Spezialfälle für Diagnosen: Akzeptanz
            If nType = 1 AndAlso sCatId = "12" Then
                ' Same diagnosis filter as PopulateSelection, so the code combo and the text combo
                ' offer the same diagnoses.
                sSql &= " AND (catvalue = 0 OR catvalue > 99) AND catvalue < 1000 "
            Else
                If sCatId = "12" Then
                    sSql &= " AND (catvalue < 100 OR catvalue > 999) "
                End If
            End If

            ' Sorted by text rather than value, so item positions differ from the code combos;
            ' code and text are synced by lookup, never by index.
            sSql &= " ORDER BY cattext "

            If String.IsNullOrWhiteSpace(oDB.SqlDataSet(sSql)) Then
                ' Array Strings füllen
                Select Case sCatId
                    ' Clearing before the refill means a second call for the same catid leaves no
                    ' stale pairs.
                    Case "11" : dic11.Clear()
                    Case "12" : dic12.Clear()
                    Case "15" : dic15.Clear()
                    Case "100" : dic100.Clear()
                    Case "101" : dic101.Clear()
                    Case "102" : dic102.Clear()
                    Case "103" : dic103.Clear()
                End Select

                ' sBuffer(1) is catvalue as text. It must match, character for character, the
                ' codes stored in tblCaseNorvivex, since ChangeText looks those up as keys.
                For nRow As Integer = 0 To oDB.DataRowCount - 1
                    oDB.GetDataRow(sBuffer, nRow) ' 0=name  1=id

                    ' TextWidth
                    Dim nNewWidth As Integer
                    ' Every category is measured with coDiag1's font, plus 16 pixels; e.g. a text
                    ' 180 px wide asks for 196, which replaces a width of 150 but not one of 220.
                    Dim oTextSize As Size = TextRenderer.MeasureText(sBuffer(0), Me.coDiag1.Font)
                    nNewWidth = oTextSize.Width + 16
                    If nNewWidth > nDropDownWidth Then
                        nDropDownWidth = nNewWidth
                    End If

                    Select Case sCatId
                        ' If a code appears twice, the first text in cattext order is kept.
                        Case "11" : If Not dic11.ContainsKey(sBuffer(1)) Then dic11.Add(sBuffer(1), sBuffer(0))
                        Case "12" : If Not dic12.ContainsKey(sBuffer(1)) Then dic12.Add(sBuffer(1), sBuffer(0))
                        Case "15" : If Not dic15.ContainsKey(sBuffer(1)) Then dic15.Add(sBuffer(1), sBuffer(0))
                        Case "100" : If Not dic100.ContainsKey(sBuffer(1)) Then dic100.Add(sBuffer(1), sBuffer(0))
                        Case "101" : If Not dic101.ContainsKey(sBuffer(1)) Then dic101.Add(sBuffer(1), sBuffer(0))
                        Case "102" : If Not dic102.ContainsKey(sBuffer(1)) Then dic102.Add(sBuffer(1), sBuffer(0))
                        Case "103" : If Not dic103.ContainsKey(sBuffer(1)) Then dic103.Add(sBuffer(1), sBuffer(0))
                    End Select
                Next

                ' Column 0 is cattext, so the returned items are texts in query order.
                oDB.GetDataColumn(sResult, 0) ' Array Strings füllen
            End If
        End Using

        If sResult Is Nothing Then
            ReDim sResult(0)
            sResult(0) = ""
        End If

        Return sResult
    End Function

    ' Laden der Dokumentation
    Private Function PopulateDocumentation() As Boolean
        ' Lets the diagnosis handlers react to the values set below although no control has focus.
        bLoad = True

        Using oDB As New Database(tConnection, "tblPatient")
            Dim sBuffer() As String = Nothing

            ' Format:  diag1, site1_diag1, site2_diag1, site3_diag1, 
            ' diag2, site1_diag2, site2_diag2, site3_diag2, symptoms, site,
            ' pattern, secondary_spread, diag_other_txt, occ_factors, endo_factors, exo_factors,
            ' leisure_1, leisure_2, leisure_3, contactid_1, contactid_2, contactid_3 
            Dim sSql As String = "SELECT diag1, site1_diag1, site2_diag1, site3_diag1, diag2, site1_diag2, site2_diag2, site3_diag2, "
            sSql &= "symptoms, site, pattern, secondary_spread, diag_other_txt, occ_factors, endo_factors, exo_factors, "
            sSql &= "leisure_1, leisure_2, leisure_3, contactid_1, contactid_2, contactid_3 "
            ' sCase is inserted unquoted as the fallid value.
            sSql &= " FROM tblCaseNorvivex WHERE fallid = " & sCase

            ' No row or a query error returns False and leaves the controls as they are.
            If String.IsNullOrWhiteSpace(oDB.SqlDataSet(sSql)) AndAlso oDB.DataRowCount > 0 Then
                ' Daten füllen
                oDB.GetDataRow(sBuffer, 0)

                ' The stored code goes in as is; with bLoad set, the diagnosis handler then fills
                ' coDiag1Text from dic12.
                Me.coDiag1.Text = sBuffer(0)
                ' A site code the map does not know leaves the combo's current text unchanged
                ' rather than blanking it.
                If oLocation.Index2Text.ContainsKey(sBuffer(1)) Then Me.coLoc11Text.Text = oLocation.Index2Text(sBuffer(1))
                If oLocation.Index2Text.ContainsKey(sBuffer(2)) Then Me.coLoc21Text.Text = oLocation.Index2Text(sBuffer(2))
                If oLocation.Index2Text.ContainsKey(sBuffer(3)) Then Me.coLoc31Text.Text = oLocation.Index2Text(sBuffer(3))
                Me.coDiag2.Text = sBuffer(4)
                If oLocation.Index2Text.ContainsKey(sBuffer(5)) Then Me.coLoc12Text.Text = oLocation.Index2Text(sBuffer(5))
                If oLocation.Index2Text.ContainsKey(sBuffer(6)) Then Me.coLoc22Text.Text = oLocation.Index2Text(sBuffer(6))
                If oLocation.Index2Text.ContainsKey(sBuffer(7)) Then Me.coLoc32Text.Text = oLocation.Index2Text(sBuffer(7))
                ' A non-numeric value, or one the NumericUpDown rejects as outside its range, sets
                ' 0 instead.
                Try : Me.nudSymptoms.Value = Convert.ToInt32(sBuffer(8)) : Catch : Me.nudSymptoms.Value = 0 : End Try

                If oLocation.Index2Text.ContainsKey(sBuffer(9)) Then Me.coSite.Text = oLocation.Index2Text(sBuffer(9))

                ' Stored codes become display texts through the cached dictionaries; a blank or
                ' unknown code gives an empty text.
                Me.coPattern.Text = ChangeText(sBuffer(10), "100")
                Me.coSpread.Text = ChangeText(sBuffer(11), "102")
                Me.dfDiagOther.Text = sBuffer(12)
                Me.coOccFactors.Text = ChangeText(sBuffer(13), "103")
                Me.coEndoFactors.Text = ChangeText(sBuffer(14), "103")
                Me.coExoFactors.Text = ChangeText(sBuffer(15), "101")
                Me.coLeisure1.Text = ChangeText(sBuffer(16), "15")
                Me.coLeisure2.Text = ChangeText(sBuffer(17), "15")
                Me.coLeisure3.Text = ChangeText(sBuffer(18), "15")
                Me.coContactId1.Text = ChangeText(sBuffer(19), "11")
                Me.coContactId2.Text = ChangeText(sBuffer(20), "11")
                Me.coContactId3.Text = ChangeText(sBuffer(21), "11")
            Else
                ' bLoad must be reset on this early exit too, or the diagnosis handlers would keep
                ' syncing without focus.
                bLoad = False
                Return False
            End If
        End Using

        bLoad = False
        Return True
    End Function

    ' Speichern der Daten
    Public Function SaveDocumentation() As Boolean
        Dim sResult As String

        ' Returning True here lets callers treat an untouched form as saved.
        If Not bHasData Then ' keine Daten also werden auch keine Daten gespeichert!
            Return True
        End If

        Using oDB As New Database(tConnection, "tblCaseNorvivex")
            Try
                ' Text2Index maps the shown site text back to its code; any exception from that
                ' lookup stores "0" instead.
                oDB.AddValue("site1_diag1", oLocation.Text2Index(coLoc11Text.Text), False, True)
            Catch
                oDB.AddValue("site1_diag1", "0", False, True)
            End Try
            Try
                oDB.AddValue("site2_diag1", oLocation.Text2Index(coLoc21Text.Text), False, True)
            Catch
                oDB.AddValue("site2_diag1", "0", False, True)
            End Try
            Try
                oDB.AddValue("site3_diag1", oLocation.Text2Index(coLoc31Text.Text), False, True)
            Catch
                oDB.AddValue("site3_diag1", "0", False, True)
            End Try
            Try
                oDB.AddValue("site1_diag2", oLocation.Text2Index(coLoc12Text.Text), False, True)
            Catch
                oDB.AddValue("site1_diag2", "0", False, True)
            End Try
            Try
                oDB.AddValue("site2_diag2", oLocation.Text2Index(coLoc22Text.Text), False, True)
            Catch
                oDB.AddValue("site2_diag2", "0", False, True)
            End Try
            Try
                oDB.AddValue("site3_diag2", oLocation.Text2Index(coLoc32Text.Text), False, True)
            Catch
                oDB.AddValue("site3_diag2", "0", False, True)
            End Try

            ' Diagnosis codes are written as shown in the code combo; a blank one becomes 0.
            If String.IsNullOrWhiteSpace(coDiag1.Text) Then
                oDB.AddValue("diag1", "0", False, True)
            Else
                oDB.AddValue("diag1", coDiag1.Text, False, True)
            End If
            If String.IsNullOrWhiteSpace(coDiag2.Text) Then
                oDB.AddValue("diag2", "0", False, True)
            Else
                oDB.AddValue("diag2", coDiag2.Text, False, True)
            End If

            Try
                oDB.AddValue("site", oLocation.Text2Index(coSite.Text), False, True)
            Catch
                oDB.AddValue("site", "0", False, True)
            End Try

            oDB.AddValue("symptoms", nudSymptoms.Value.ToString, False, True)
            ' Number über Text holen wegen der Zeichenkonvertierung
            If String.IsNullOrEmpty(ChangeNumber(coPattern.Text, "100")) Then
                oDB.AddValue("pattern", "0", False, True)
            Else
                oDB.AddValue("pattern", ChangeNumber(coPattern.Text, "100"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coSpread.Text, "102")) Then
                oDB.AddValue("secondary_spread", "0", False, True)
            Else
                oDB.AddValue("secondary_spread", ChangeNumber(coSpread.Text, "102"), False, True)
            End If
            ' The only value added with True as third argument, and the only field written as raw
            ' text.
            oDB.AddValue("diag_other_txt", dfDiagOther.Text, True, True)
            ' Occupational and endogenous factors both resolve against catid 103.
            If String.IsNullOrEmpty(ChangeNumber(coOccFactors.Text, "103")) Then
                oDB.AddValue("occ_factors", "0", False, True)
            Else
                oDB.AddValue("occ_factors", ChangeNumber(coOccFactors.Text, "103"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coEndoFactors.Text, "103")) Then
                oDB.AddValue("endo_factors", "0", False, True)
            Else
                oDB.AddValue("endo_factors", ChangeNumber(coEndoFactors.Text, "103"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coExoFactors.Text, "101")) Then
                oDB.AddValue("exo_factors", "0", False, True)
            Else
                oDB.AddValue("exo_factors", ChangeNumber(coExoFactors.Text, "101"), False, True)
            End If

            If String.IsNullOrEmpty(ChangeNumber(coLeisure1.Text, "15")) Then
                oDB.AddValue("leisure_1", "0", False, True)
            Else
                oDB.AddValue("leisure_1", ChangeNumber(coLeisure1.Text, "15"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coLeisure2.Text, "15")) Then
                oDB.AddValue("leisure_2", "0", False, True)
            Else
                oDB.AddValue("leisure_2", ChangeNumber(coLeisure2.Text, "15"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coLeisure3.Text, "15")) Then
                oDB.AddValue("leisure_3", "0", False, True)
            Else
                oDB.AddValue("leisure_3", ChangeNumber(coLeisure3.Text, "15"), False, True)
            End If

            If String.IsNullOrEmpty(ChangeNumber(coContactId1.Text, "11")) Then
                oDB.AddValue("contactid_1", "0", False, True)
            Else
                oDB.AddValue("contactid_1", ChangeNumber(coContactId1.Text, "11"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coContactId2.Text, "11")) Then
                oDB.AddValue("contactid_2", "0", False, True)
            Else
                oDB.AddValue("contactid_2", ChangeNumber(coContactId2.Text, "11"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coContactId3.Text, "11")) Then
                oDB.AddValue("contactid_3", "0", False, True)
            Else
                oDB.AddValue("contactid_3", ChangeNumber(coContactId3.Text, "11"), False, True)
            End If

            ' Datensatz in Tabelle CaseNorvivex speichern (Update)
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) = True Then
                Dim sList As String = ""
                oDB.SqlDataSet("SELECT * FROM tblCaseNorvivex WHERE fallid =" & sCase)
                oDB.GetDataRow(sList, 0)

                oLogging.WriteLog(oDB.Update(oDB.GetColumnString, oDB.GetValueString, "", "WHERE fallid =" & sCase, True))
            End If
            ' Only this update's return is checked; it is error text and empty on success.
            sResult = oDB.Update(oDB.GetColumnString, oDB.GetValueString, "", "WHERE fallid =" & sCase, False)

            ' On failure the translated message and the database text are shown, and False tells
            ' the caller the save did not complete.
            If Not String.IsNullOrWhiteSpace(sResult) Then
                System.Windows.Forms.MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & System.Environment.NewLine & sResult,
       oLanguage.CT("Datenbankfehler"), System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Return False
            End If
        End Using
        Return True
    End Function

    ' Button Lokalisation auswählen
    Private Sub pbSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSite.Click
        ' Opens the tree dialog seeded with the current text; a non-blank Result is a site code,
        ' shown through Index2Text.
        Using oDlg As New WadTreeSelection(tConnection, oOptions, 0, coSite.Text)
            oDlg.ShowDialog()

            If Not String.IsNullOrWhiteSpace(oDlg.Result) Then
                ' A code the map does not know throws here and is ignored, leaving the text as it
                ' was.
                Try : Me.coSite.Text = oLocation.Index2Text(oDlg.Result) : Catch : End Try
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Same flow for coLoc21Text, which is saved as site2_diag1.
    ''' </summary>
    Private Sub pbLoc21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLoc21.Click
        Using oDlg As New WadTreeSelection(tConnection, oOptions, 0, coLoc21Text.Text)
            oDlg.ShowDialog()

            If Not String.IsNullOrWhiteSpace(oDlg.Result) Then
                Try : Me.coLoc21Text.Text = oLocation.Index2Text(oDlg.Result) : Catch : End Try
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Same flow for coLoc22Text, which is saved as site2_diag2.
    ''' </summary>
    Private Sub pbLoc22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLoc22.Click
        Using oDlg As New WadTreeSelection(tConnection, oOptions, 0, coLoc22Text.Text)
            oDlg.ShowDialog()

            If Not String.IsNullOrWhiteSpace(oDlg.Result) Then
                Try : Me.coLoc22Text.Text = oLocation.Index2Text(oDlg.Result) : Catch : End Try
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Same flow for coLoc11Text, which is saved as site1_diag1.
    ''' </summary>
    Private Sub pbLoc11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLoc11.Click
        Using oDlg As New WadTreeSelection(tConnection, oOptions, 0, coLoc11Text.Text)
            oDlg.ShowDialog()

            If Not String.IsNullOrWhiteSpace(oDlg.Result) Then
                Try : Me.coLoc11Text.Text = oLocation.Index2Text(oDlg.Result) : Catch : End Try
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Same flow for coLoc31Text, which is saved as site3_diag1.
    ''' </summary>
    Private Sub pbLoc31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLoc31.Click
        Using oDlg As New WadTreeSelection(tConnection, oOptions, 0, coLoc31Text.Text)
            oDlg.ShowDialog()

            If Not String.IsNullOrWhiteSpace(oDlg.Result) Then
                Try : Me.coLoc31Text.Text = oLocation.Index2Text(oDlg.Result) : Catch : End Try
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Same flow for coLoc12Text, which is saved as site1_diag2.
    ''' </summary>
    Private Sub pbLoc12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLoc12.Click
        Using oDlg As New WadTreeSelection(tConnection, oOptions, 0, coLoc12Text.Text)
            oDlg.ShowDialog()

            If Not String.IsNullOrWhiteSpace(oDlg.Result) Then
                Try : Me.coLoc12Text.Text = oLocation.Index2Text(oDlg.Result) : Catch : End Try
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Same flow for coLoc32Text, which is saved as site3_diag2.
    ''' </summary>
    Private Sub pbLoc32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLoc32.Click
        Using oDlg As New WadTreeSelection(tConnection, oOptions, 0, coLoc32Text.Text)
            oDlg.ShowDialog()

            If Not String.IsNullOrWhiteSpace(oDlg.Result) Then
                Try : Me.coLoc32Text.Text = oLocation.Index2Text(oDlg.Result) : Catch : End Try
            End If
        End Using
    End Sub

    ' Hilfsfunktion: Zahl holen aus einem Text
    Private Function ChangeNumber(ByVal sText As String, ByVal sCatId As String) As String
        ' Blank text returns empty without a query, which makes callers store 0 or clear the code
        ' combo.
        If String.IsNullOrWhiteSpace(sText) Then
            Return ""
        End If
        ' Single quotes are doubled so the text stays one SQL literal; e.g. a'b is sent as 'a''b'.
        Dim sSql As String = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & _
               " And LangID = " & sLanguageId & " And cattext = '" & sText.Replace("'", "''") & "' "

        Using oDB As New Database(tConnection, "tblSelectionCat")
            ' Only the first matching row is used; a query error and no match both return empty.
            If String.IsNullOrWhiteSpace(oDB.SqlDataSet(sSql)) Then
                If oDB.DataRowCount > 0 Then
                    Dim sBuffer() As String = Nothing
                    oDB.GetDataRow(sBuffer, 0) ' 0=wert
                    Return sBuffer(0)
                End If
            End If
        End Using
        Return ""
    End Function

    ' Hilfsfunktion: Text holen aus einer Zahl
    Private Function ChangeText(ByVal sNumber As String, ByVal sCatId As String) As String
        ' Blank input returns empty, which blanks the target control.
        If String.IsNullOrWhiteSpace(sNumber) Then
            Return ""
        End If

        Select Case sCatId
            ' Cached categories never query the database; the key must equal the stored catvalue
            ' text exactly, so "5" and "05" are different keys.
            Case "11" : If dic11.ContainsKey(sNumber) Then Return dic11.Item(sNumber) Else Return ""
            Case "12" : If dic12.ContainsKey(sNumber) Then Return dic12.Item(sNumber) Else Return ""
            Case "15" : If dic15.ContainsKey(sNumber) Then Return dic15.Item(sNumber) Else Return ""
            Case "100" : If dic100.ContainsKey(sNumber) Then Return dic100.Item(sNumber) Else Return ""
            Case "101" : If dic101.ContainsKey(sNumber) Then Return dic101.Item(sNumber) Else Return ""
            Case "102" : If dic102.ContainsKey(sNumber) Then Return dic102.Item(sNumber) Else Return ""
            Case "103" : If dic103.ContainsKey(sNumber) Then Return dic103.Item(sNumber) Else Return ""
            Case Else
                ' Any other catid falls back to a direct query; sNumber is inserted unquoted, so
                ' it must be numeric text for the SQL to run.
                Using oDB As New Database(tConnection, "tblSelectionCat")
                    Dim sSql As String = "SELECT cattext FROM tblSelectionCat WHERE catid = " & sCatId & _
                           " AND LangID = " & sLanguageId & " AND catvalue = " & sNumber
                    If String.IsNullOrWhiteSpace(oDB.SqlDataSet(sSql)) Then
                        If oDB.DataRowCount > 0 Then
                            Dim sBuffer() As String = Nothing
                            oDB.GetDataRow(sBuffer, 0) ' 0=name
                            Return sBuffer(0)
                        End If
                    End If
                End Using
                Return ""
        End Select

    End Function

    ' Weiterreichen der Tastendrücke an den Aufrufer
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' keyData carries modifier keys, so Shift+Tab does not equal Keys.Tab and goes to the base
        ' handler with the normal order.
        Select Case (keyData)

            Case Keys.Tab
                ' A custom Tab order for the listed controls only; returning True below stops the
                ' default focus move.
                If Me.nudSymptoms.Focused Then
                    Me.coPattern.Focus()
                ElseIf Me.coPattern.Focused Then
                    Me.coSite.Focus()
                ElseIf Me.pbSite.Focused Then
                    Me.coSpread.Focus()
                ElseIf Me.coSpread.Focused Then
                    Me.coDiag1Text.Focus()
                ElseIf Me.coDiag1.Focused Then
                    Me.coLoc11Text.Focus()
                ElseIf Me.pbLoc11.Focused Then
                    Me.coLoc21Text.Focus()
                ElseIf Me.pbLoc21.Focused Then
                    Me.coLoc31Text.Focus()
                ElseIf Me.pbLoc31.Focused Then
                    Me.coDiag2Text.Focus()
                ElseIf Me.coDiag2.Focused Then
                    Me.coLoc12Text.Focus()
                ElseIf Me.pbLoc12.Focused Then
                    Me.coLoc22Text.Focus()
                ElseIf Me.pbLoc22.Focused Then
                    Me.coLoc32Text.Focus()
                ElseIf coLeisure1.Focused Then
                    Me.coContactId1.Focus()
                ElseIf coContactId1.Focused Then
                    Me.coLeisure2.Focus()
                ElseIf coLeisure2.Focused Then
                    Me.coContactId2.Focus()
                ElseIf coContactId2.Focused Then
                    Me.coLeisure3.Focus()
                ElseIf coLeisure3.Focused Then
                    Me.coContactId3.Focus()
                Else
                    ' Any control not listed, such as the site text combos, keeps the form's
                    ' normal Tab order.
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If
                Return True

            Case Keys.Enter
                Try
                    ' A missing TabReturn key throws and lands in the Catch, so Enter keeps its
                    ' normal meaning unless the option is True.
                    If CType(oOptions.Item("TabReturn"), Boolean) = True Then
                        ' The sent Tab comes back through this method, so the custom order above
                        ' applies to Enter as well.
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
                Return True

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select
    End Function

    ''' <summary>
    ''' Fills the diagnosis text from the code via dic12. Requiring focus or bLoad means the text
    ''' change made here does not fire coDiag1Text's handler back, because that control is not
    ''' focused.
    ''' </summary>
    Private Sub coDiag1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag1.SelectedIndexChanged
        ' Das muß mindestens "Focus" haben, da ansonsten das Löschen des Controls nicht möglich ist 
        If Me.coDiag1.Focused OrElse bLoad Then
            ' A blank or unknown code clears the text combo.
            Me.coDiag1Text.Text = ChangeText(Me.coDiag1.Text, "12")
        End If
    End Sub
    ''' <summary>
    ''' Same as for coDiag1, for the second diagnosis.
    ''' </summary>
    Private Sub coDiag2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag2.SelectedIndexChanged
        ' Das muß mindestens "Focus" haben, da ansonsten das Löschen des Controls nicht möglich ist 
        If Me.coDiag2.Focused OrElse bLoad Then
            Me.coDiag2Text.Text = ChangeText(Me.coDiag2.Text, "12")
        End If
    End Sub
    ''' <summary>
    ''' Reverse direction: the text is resolved to its code by a query, and an unknown text clears
    ''' the code combo.
    ''' </summary>
    Private Sub coDiag1Text_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag1Text.SelectedIndexChanged
        ' Das muß mindestens "Focus" haben, da ansonsten das Löschen des Controls nicht möglich ist 
        If Me.coDiag1Text.Focused OrElse bLoad Then
            Me.coDiag1.Text = ChangeNumber(Me.coDiag1Text.Text, "12")
        End If
    End Sub
    ''' <summary>
    ''' Same as for coDiag1Text, for the second diagnosis.
    ''' </summary>
    Private Sub coDiag2Text_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag2Text.SelectedIndexChanged
        ' Das muß mindestens "Focus" haben, da ansonsten das Löschen des Controls nicht möglich ist 
        If Me.coDiag2Text.Focused OrElse bLoad Then
            Me.coDiag2.Text = ChangeNumber(Me.coDiag2Text.Text, "12")
        End If
    End Sub
    ''' <summary>
    ''' Typed text that matches no item leaves SelectedIndex at -1 and raises no
    ''' SelectedIndexChanged, so the handler is called directly; a matching selection has already
    ''' raised it.
    ''' </summary>
    Private Sub coDiag1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag1.TextChanged
        Try
            If Me.coDiag1.SelectedIndex = -1 Then
                coDiag1_SelectedIndexChanged(coDiag1, e)
            End If
        Catch
            ' If reading SelectedIndex throws, the sync still runs.
            coDiag1_SelectedIndexChanged(coDiag1, e)
        End Try
    End Sub
    ''' <summary>
    ''' Same forwarding for typed diagnosis text, so typing a full text also sets the code.
    ''' </summary>
    Private Sub coDiag1Text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag1Text.TextChanged
        Try
            If Me.coDiag1Text.SelectedIndex = -1 Then
                coDiag1Text_SelectedIndexChanged(coDiag1Text, e)
            End If
        Catch
            coDiag1Text_SelectedIndexChanged(coDiag1Text, e)
        End Try
    End Sub
    ''' <summary>
    ''' Same forwarding for the second diagnosis code.
    ''' </summary>
    Private Sub coDiag2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag2.TextChanged
        Try
            If Me.coDiag2.SelectedIndex = -1 Then
                coDiag2_SelectedIndexChanged(coDiag2, e)
            End If
        Catch
            coDiag2_SelectedIndexChanged(coDiag2, e)
        End Try
    End Sub
    ''' <summary>
    ''' Same forwarding for the second diagnosis text.
    ''' </summary>
    Private Sub coDiag2Text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coDiag2Text.TextChanged
        Try
            If Me.coDiag2Text.SelectedIndex = -1 Then
                coDiag2Text_SelectedIndexChanged(coDiag2Text, e)
            End If
        Catch
            coDiag2Text_SelectedIndexChanged(coDiag2Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Releases the language helper created with the form.
    ''' </summary>
    Private Sub WadDocumentationNorvivex_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub

End Class
