' Sets up a documentation user control whose combo boxes are filled from the tblSelectionCat
' lookup table for one language and offer either category values or their texts. The constructor
' applies the options, the zoom and the tooltips, then disables fields according to nType.
' LoadWadDocumentation fills the lists only on its first call and locks the editors when the
' consultation is older than the configured number of years. PopulateSelectionText also caches
' each category's value-to-text pairs in the dic fields. ChangeText reads those caches, so it
' gives real texts only after the lists have been loaded.
Partial Public Class WadDocumentation
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The Style and ZoomFactor set in the constructor are applied to the form through this object
    ''' before any list is filled.
    ''' </summary>
    Dim oLanguage As New Language
    ''' <summary>
    ''' This language id is concatenated as LangID into every tblSelectionCat query, so all lists
    ''' and lookups use the same language.
    ''' </summary>
    Dim sLanguageId As String = "2001"
    ''' <summary>
    ''' This field stays an empty dictionary when the constructor receives Nothing, so
    ''' LoadWadDocumentation's ContainsKey check still works and falls back to its defaults.
    ''' </summary>
    Dim oOptions As New Dictionary(Of String, Object)

    ''' <summary>
    ''' When nType is 1, the localisation and cofactor inputs are disabled and the diagnosis lists
    ''' are limited to catvalue 0 or 100 to 999; any other value selects the complementary diagnosis
    ''' range.
    ''' </summary>
    Private nType As Integer = 0
    Dim bHasData As Boolean = False

    Dim bLoad As Boolean = False
    Dim bStart As Boolean = False

    ''' <summary>
    ''' Each of these caches maps catvalue, as a string, to cattext for the category id in its name.
    ''' PopulateSelectionText fills them and ChangeText reads them.
    ''' </summary>
    Dim dic12 As New Dictionary(Of String, String)
    Dim dic16 As New Dictionary(Of String, String)
    Dim dic10 As New Dictionary(Of String, String)
    Dim dic105 As New Dictionary(Of String, String)
    Dim dic104 As New Dictionary(Of String, String)

    Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal oOptions As Dictionary(Of String, Object), ByVal nType As Integer, ByVal dtConsultation As Date)
        InitializeComponent()

        ' With no options, the Style is left unset, the language stays "2001" and the default
        ' empty dictionary is kept.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
            End If

            If oOptions.ContainsKey("language") Then
                sLanguageId = oOptions("language").ToString
            Else
                sLanguageId = "2001"
            End If

            Me.oOptions = oOptions
        End If

        oLanguage.ZoomFactor = nZoomFactor
        ' The language is applied before the tooltips are built below, so the tooltip texts are
        ' passed through the same oLanguage instance.
        oLanguage.FormChangeLanguage(Me, "")

        'TOOLTIP PER HAND 

        Dim toolTip1 As New ToolTip()
        ' Each tooltip text goes through oLanguage.CT and is then passed to
        ' Functions.LineBreakText with 60.
        toolTip1.SetToolTip(coCofactor1Text, Functions.LineBreakText(oLanguage.CT("Gemeint sind alle Faktoren, die am derzeitigen Krankheitsgeschehen ursächlich beteiligt sein könnten oder sind. Eine Auswahl ist in der Liste angegeben; auch hier gilt wie bei den Auswahllisten für Diagnosen und Lokalisationen: Wird ""99"" gewählt, so ist eine nähere Angabe in Klartext zu machen. Eine Angabe sollte nur dann gemacht werden, wenn man sicher ist, dass der jeweilige Kofaktor auch tatsächlich vorhanden ist; ob er für die Krankheit im vorliegenden Einzelfall in der Tat eine Bedeutung hat, muss nicht eindeutig bewiesen sein."), 60))
        toolTip1.SetToolTip(coAusserFact, Functions.LineBreakText(oLanguage.CT("Gemeint sind außerberufliche Expositionen oder Kofaktoren. Hier sollte nur dann ""Ja"" angegeben werden, wenn man sicher ist, die Ursache oder eine wesentliche Teilursache der Erkrankung im außerberuflichen Bereich gefunden zu haben. Anderenfalls sollte ""Unbekannt"" gewählt werden. Ist man sich sicher, dass solche Umstände für die derzeitige Erkrankung keine Rolle spielen, sollte man ""Nein"" angeben."), 60))
        toolTip1.SetToolTip(coHobbyworker, Functions.LineBreakText(oLanguage.CT("Da bei Heimwerkertätigkeiten - oft unter schlechten Hautschutzbedingungen - dieselbe Exposition wie in einem Beruf gegeben sein kann, ist diese Angabe von Bedeutung, insbesondere auch im Hinblick auf laufende Untersuchungen in Zusammenarbeit mit den Berufsgenossenschaften."), 60))
        toolTip1.SetToolTip(coOccupCaused, Functions.LineBreakText(oLanguage.CT("Die Betonung liegt auf ""möglicherweise"". Hier soll keine gutachterliche Entscheidung vorweggenommen werden; vielmehr sollte hier immer dann mit ""Ja"" geantwortet werden, wenn nach Ansicht des Untersuchers wahrscheinlich ein ursächlicher Zusammenhang zwischen dem Beruf und der Hautkrankheit besteht (z.B. auch, wenn kein berufstypisches Allergen nachgewiesen wurde). Es geht hier darum, dass auf eventuell beruflich bedingte Hautkrankheiten bei späteren Auswertungen ein besonderes Augenmerk gerichtet wird; von daher sollte man hier im Zweifelsfall eher ""Ja"" angeben, so dass eher zuviel als zu wenig erfasst wird."), 60))


        Me.tConnection = tConnection
        Me.sCase = sCase
        Me.nType = nType
        Me.dtConsultation = dtConsultation

        oLogging = New WadLogging(tConnection)

        ' Type 1 disables every localisation, cofactor, outside-factor, occupational and hobby
        ' control, together with their labels.
        If nType = 1 Then
            lbLoc11.Enabled = False
            coLoc11.Enabled = False
            coLoc11Text.Enabled = False
            lbLoc12.Enabled = False
            coLoc12.Enabled = False
            coLoc12Text.Enabled = False

            lbLoc21.Enabled = False
            coLoc21.Enabled = False
            coLoc21Text.Enabled = False
            lbLoc22.Enabled = False
            coLoc22.Enabled = False
            coLoc22Text.Enabled = False

            lbLoc31.Enabled = False
            coLoc31.Enabled = False
            coLoc31Text.Enabled = False
            lbLoc32.Enabled = False
            coLoc32.Enabled = False
            coLoc32Text.Enabled = False

            lbLoc41.Enabled = False
            lbLoc42.Enabled = False
            dfLoc41.Enabled = False
            dfLoc42.Enabled = False

            lbCofactor1.Enabled = False
            coCofactor1Text.Enabled = False
            lbCofactor2.Enabled = False
            coCofactor2.Enabled = False
            coCofactor2Text.Enabled = False
            lbCofactor3.Enabled = False
            dfCofactor3.Enabled = False
            lbAusserFact.Enabled = False
            coAusserFact.Enabled = False
            lbOccupCaused.Enabled = False
            coOccupCaused.Enabled = False
            lbHobbyworker.Enabled = False
            coHobbyworker.Enabled = False
        End If

        ' At a zoom other than 1, each field is stretched to its panel's right edge less 5 pixels,
        ' or less 10 inside frAnamnese. For example, a panel 400 wide and a field at left 120 give
        ' a width of 275.
        If nZoomFactor <> 1 Then

            coDiag1Text.Width = paTopLeft.Width - coDiag1Text.Left - 5
            coLoc11Text.Width = paTopLeft.Width - coLoc11Text.Left - 5
            coLoc31Text.Width = paTopLeft.Width - coLoc31Text.Left - 5

            dfDiag1Other.Width = paTopRight.Width - dfDiag1Other.Left - 5
            coLoc21Text.Width = paTopRight.Width - coLoc21Text.Left - 5
            dfLoc41.Width = paTopRight.Width - dfLoc41.Left - 5

            coDiag2Text.Width = paCenterLeft.Width - coDiag2Text.Left - 5
            coLoc12Text.Width = paCenterLeft.Width - coLoc12Text.Left - 5
            coLoc32Text.Width = paCenterLeft.Width - coLoc32Text.Left - 5

            dfDiag2Other.Width = paCenterRight.Width - dfDiag2Other.Left - 5
            coLoc22Text.Width = paCenterRight.Width - coLoc22Text.Left - 5
            dfLoc42.Width = paCenterRight.Width - dfLoc42.Left - 5

            coCofactor2Text.Width = frAnamnese.Width - coCofactor2Text.Left - 10
            dfCofactor3.Width = frAnamnese.Width - dfCofactor3.Left - 10
            coOccupCaused.Width = frAnamnese.Width - coOccupCaused.Left - 10
            dfDoctor.Width = frAnamnese.Width - dfDoctor.Left - 10
        End If
    End Sub

    ''' <summary>
    ''' Call this after construction. The bStart guard fills the lists only once, because calling
    ''' AddRange again would append duplicate items.
    ''' </summary>
    Sub LoadWadDocumentation()

        If Not bStart Then
            LoadDocumentation()
            bHasData = True
            bStart = True
        End If

        Dim nYearsOld As Integer
        ' When YearsOld is absent, the default is 2 years. A value of 0 or less turns the age lock
        ' off completely.
        If oOptions.ContainsKey("YearsOld") Then
            nYearsOld = Convert.ToInt32(oOptions("YearsOld"))
        Else
            nYearsOld = 2
        End If

        If nYearsOld > 0 Then
            ' For example, with nYearsOld 2 and a consultation three years ago, Now minus 2 years
            ' is later than dtConsultation, so every data field is disabled. This check runs on
            ' every call, not only on the first.
            If Date.Now.AddYears(-1 * nYearsOld) > dtConsultation Then
                coLoc11.Enabled = False
                coLoc11Text.Enabled = False
                coLoc12.Enabled = False
                coLoc12Text.Enabled = False
                coLoc21.Enabled = False
                coLoc21Text.Enabled = False
                coLoc22.Enabled = False
                coLoc22Text.Enabled = False
                coLoc31.Enabled = False
                coLoc31Text.Enabled = False
                coLoc32.Enabled = False
                coLoc32Text.Enabled = False
                dfDiag1Other.Enabled = False
                dfDiag2Other.Enabled = False
                dfLoc41.Enabled = False
                dfLoc42.Enabled = False
                coCofactor1Text.Enabled = False
                coCofactor2.Enabled = False
                coCofactor2Text.Enabled = False
                dfCofactor3.Enabled = False
                coAusserFact.Enabled = False
                coOccupCaused.Enabled = False
                coHobbyworker.Enabled = False
                dfDoctor.Enabled = False
                coDiag1.Enabled = False
                coDiag1Text.Enabled = False
                coDiag2.Enabled = False
                coDiag2Text.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills each combo pair from one query per category. A value list comes from PopulateSelection
    ''' and a text list from PopulateSelectionText, and each array is shared by the sibling boxes.
    ''' </summary>
    Private Sub LoadDocumentation()
        Dim asTable() As String

        asTable = PopulateSelection("12", True)
        coDiag1.Items.AddRange(asTable)
        coDiag2.Items.AddRange(asTable)

        ' The property is passed ByRef, so Visual Basic writes the widened value back into
        ' coDiag1Text.DropDownWidth after the call. The next lines copy that width to the sibling
        ' box.
        asTable = PopulateSelectionText("12", coDiag1Text.DropDownWidth, True)
        coDiag1Text.Items.AddRange(asTable)
        coDiag2Text.Items.AddRange(asTable)
        coDiag2Text.DropDownWidth = coDiag1Text.DropDownWidth

        asTable = PopulateSelection("16", True)
        coLoc11.Items.AddRange(asTable)
        coLoc21.Items.AddRange(asTable)
        coLoc31.Items.AddRange(asTable)
        coLoc12.Items.AddRange(asTable)
        coLoc22.Items.AddRange(asTable)
        coLoc32.Items.AddRange(asTable)

        asTable = PopulateSelectionText("16", coLoc11Text.DropDownWidth, True)
        coLoc11Text.Items.AddRange(asTable)
        coLoc21Text.Items.AddRange(asTable)
        coLoc21Text.DropDownWidth = coLoc11Text.DropDownWidth
        coLoc31Text.Items.AddRange(asTable)
        coLoc31Text.DropDownWidth = coLoc11Text.DropDownWidth

        coLoc12Text.Items.AddRange(asTable)
        coLoc12Text.DropDownWidth = coLoc11Text.DropDownWidth

        coLoc22Text.Items.AddRange(asTable)
        coLoc22Text.DropDownWidth = coLoc11Text.DropDownWidth

        coLoc32Text.Items.AddRange(asTable)
        coLoc32Text.DropDownWidth = coLoc11Text.DropDownWidth

        ' Cofactor 2 is loaded without bNotNull, so both of its lists start with a blank entry,
        ' and dic10 also receives the key "-99" mapped to an empty text.
        coCofactor2.Items.AddRange(PopulateSelection("10"))
        coCofactor2Text.Items.AddRange(PopulateSelectionText("10", coCofactor2Text.DropDownWidth))
        coAusserFact.Items.AddRange(PopulateSelectionText("105", coAusserFact.DropDownWidth, True))

        asTable = PopulateSelectionText("104", coCofactor1Text.DropDownWidth, True)
        coCofactor1Text.Items.AddRange(asTable)
        coOccupCaused.Items.AddRange(asTable)
        coHobbyworker.Items.AddRange(asTable)

        ' If PopulateDocumentation returns False, the first entry is selected in every value list.
        ' The text boxes then get the text stored for value 3 in categories 104 and 105, which
        ' comes from the caches just filled.
        If Not PopulateDocumentation() Then
            coLoc11.SelectedIndex = 0
            coLoc21.SelectedIndex = 0
            coLoc31.SelectedIndex = 0
            coLoc12.SelectedIndex = 0
            coLoc22.SelectedIndex = 0
            coLoc32.SelectedIndex = 0
            coDiag1.SelectedIndex = 0
            coDiag2.SelectedIndex = 0

            Dim sText As String

            sText = ChangeText("3", "104")
            coCofactor1Text.Text = sText
            coHobbyworker.Text = sText
            coOccupCaused.Text = sText

            coAusserFact.Text = ChangeText("3", "105")

        End If


    End Sub

    ''' <summary>
    ''' Reverse lookup from a text to its catvalue in the current language. It returns "" when the
    ''' text is blank, when nothing matches or when the query reports an error. Single quotes are
    ''' doubled so that the text stays inside the SQL string literal.
    ''' </summary>
    Private Function ChangeNumber(ByVal sText As String, ByVal sCatId As String) As String
        If String.IsNullOrWhiteSpace(sText) Then Return ""

        Using dbSelect As New Database(tConnection, "tblSelectionCat")
            Dim sSql As String

            sSql = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND cattext = '" & sText.Replace("'", "''") & "' "

            ' The code treats an empty or whitespace return from SqlDataSet as a successful query.
            ' Only the first matching row is used.
            If String.IsNullOrWhiteSpace(dbSelect.SqlDataSet(sSql)) Then
                If dbSelect.DataRowCount > 0 Then
                    Dim row() As String = Nothing
                    dbSelect.GetDataRow(row, 0)
                    Return row(0)
                End If
            End If
        End Using

        Return ""
    End Function

    ''' <summary>
    ''' Maps a catvalue to its text. Categories 12, 16, 10, 105 and 104 are answered only from the
    ''' caches, so they return "" until PopulateSelectionText has run for that category. Any other
    ''' category is queried directly.
    ''' </summary>
    Private Function ChangeText(ByVal sNumber As String, ByVal sCatId As String) As String
        If String.IsNullOrWhiteSpace(sNumber) Then Return ""

        Select Case sCatId
            Case "12"     'DIAGNOSIS
                If dic12.ContainsKey(sNumber) Then
                    Return dic12(sNumber)
                Else
                    Return ""
                End If
            Case "16"     'DIAGLOC
                If dic16.ContainsKey(sNumber) Then
                    Return dic16(sNumber)
                Else
                    Return ""
                End If
            Case "10"     'COFACTOR2
                If dic10.ContainsKey(sNumber) Then
                    Return dic10(sNumber)
                Else
                    Return ""
                End If
            Case "105"
                If dic105.ContainsKey(sNumber) Then
                    Return dic105(sNumber)
                Else
                    Return ""
                End If
            Case "104"
                If dic104.ContainsKey(sNumber) Then
                    Return dic104(sNumber)
                Else
                    Return ""
                End If


            Case Else

                ' The value is concatenated into the query without quotes, so a value that is not
                ' numeric returns "" before any query is built.
                If Not IsNumeric(sNumber) Then Return ""

                Using dbSelect As New Database(tConnection, "tblSelectionCat")
                    Dim sSql As String

                    sSql = "SELECT cattext FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catvalue = " & sNumber

                    If String.IsNullOrWhiteSpace(dbSelect.SqlDataSet(sSql)) Then
                        If dbSelect.DataRowCount > 0 Then
                            Dim row() As String = Nothing
                            dbSelect.GetDataRow(row, 0)
                            Return row(0)
                        End If
                    End If
                End Using

        End Select

        Return ""
    End Function

    ''' <summary>
    ''' Returns the catvalue column of one category as strings. With bNotNull False, a single blank
    ''' entry is added through a UNION; UNION merges the one-blank-row-per-table-row into a single
    ''' row, and the sort column of 0 orders it ahead of positive values.
    ''' </summary>
    Private Function PopulateSelection(ByVal sCatId As String, Optional ByVal bNotNull As Boolean = False) As String()
        Dim asTable() As String = Nothing

        Using dbSelect As New Database(tConnection, "tblSelectionCat")
            Dim sSql As String

            If bNotNull Then
                sSql = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " "
            Else
                ' Access and ODBC get the union without CAST, while other database types cast
                ' catvalue to VARCHAR so that it matches the blank string column.
                If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then
                    sSql = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat UNION SELECT catvalue, catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " "
                Else
                    sSql = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat UNION SELECT CAST(catvalue AS VARCHAR), catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " "
                End If
            End If

            ' The diagnosis filter is appended to the WHERE clause of the category query. For
            ' example, value 150 is listed only for type 1, and value 42 is listed only for other
            ' types.
            If nType = 1 AndAlso sCatId = "12" Then
                sSql &= " AND (catvalue = 0 OR catvalue > 99) AND catvalue < 1000 "
            ElseIf sCatId = "12" Then
                sSql &= " AND (catvalue < 100 OR catvalue > 999) "
            End If

            If bNotNull Then
                sSql &= " ORDER BY catvalue "
            Else
                sSql &= " ORDER BY sort "
            End If

            If String.IsNullOrWhiteSpace(dbSelect.SqlDataSet(sSql)) Then
                dbSelect.GetDataColumn(asTable, 0)
            End If
        End Using

        ' A failed query, or a query with no data, still yields a one-element array holding "", so
        ' the callers' AddRange and SelectedIndex = 0 get an item.
        If asTable Is Nothing Then
            ReDim asTable(0)
            asTable(0) = ""
        End If

        Return asTable
    End Function

    ''' <summary>
    ''' Returns the cattext column of one category, rebuilds that category's cache, and widens
    ''' nDropDownWidth so that the longest text fits.
    ''' </summary>
    Private Function PopulateSelectionText(ByVal sCatId As String, ByRef nDropDownWidth As Integer, Optional ByVal bNotNull As Boolean = False) As String()
        Dim asTable() As String = Nothing

        Using dbSelect As New Database(tConnection, "tblSelectionCat")
            Dim sSql As String
            If bNotNull Then
                sSql = "SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " "
            Else
                ' The blank row uses catvalue -99, which puts a "-99" key with an empty text into
                ' the cache.
                sSql = "SELECT '' as cattext, -99 as catvalue FROM tblSelectionCat UNION SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " "
            End If

            If nType = 1 AndAlso sCatId = "12" Then
                sSql &= " AND (catvalue = 0 OR catvalue > 99) AND catvalue < 1000 "
            ElseIf sCatId = "12" Then
                sSql &= " AND (catvalue < 100 OR catvalue > 999) "
            End If

            ' These lists are ordered by text, so their positions need not match those of the
            ' value lists, which are ordered by catvalue.
            sSql &= " ORDER BY cattext "

            If String.IsNullOrWhiteSpace(dbSelect.SqlDataSet(sSql)) Then
                Select Case sCatId
                    Case "12" 'DIAGNOSIS
                        ' The cache is cleared before refilling, so a second load replaces the
                        ' earlier pairs instead of mixing with them.
                        dic12.Clear()
                    Case "16" 'DIAGLOC
                        dic16.Clear()
                    Case "10" 'COFACTOR2
                        dic10.Clear()
                    Case "105"
                        dic105.Clear()
                    Case "104"
                        dic104.Clear()
                End Select

                For i As Integer = 0 To dbSelect.DataRowCount - 1
                    Dim nWidth As Integer
                    ' asTable is reused as the row buffer. Column 0 is cattext and column 1 is
                    ' catvalue.
                    dbSelect.GetDataRow(asTable, i)
                    ' Every text is measured in coDiag1's font, whichever box it belongs to, and
                    ' 16 pixels are added to the measured width.
                    nWidth = TextRenderer.MeasureText(asTable(0), coDiag1.Font).Width + 16

                    If nWidth > nDropDownWidth Then
                        nDropDownWidth = nWidth
                    End If

                    Select Case sCatId
                        Case "12" 'DIAGNOSIS
                            ' When a catvalue occurs more than once, the first text read, in
                            ' cattext order, stays in the cache.
                            If Not dic12.ContainsKey(asTable(1)) Then
                                dic12.Add(asTable(1), asTable(0))
                            End If
                        Case "16" 'DIAGLOC
                            If Not dic16.ContainsKey(asTable(1)) Then
                                dic16.Add(asTable(1), asTable(0))
                            End If
                        Case "10" 'COFACTOR2
                            If Not dic10.ContainsKey(asTable(1)) Then
                                dic10.Add(asTable(1), asTable(0))
                            End If
                        Case "105"
                            If Not dic105.ContainsKey(asTable(1)) Then
                                dic105.Add(asTable(1), asTable(0))
                            End If
                        Case "104"
                            If Not dic104.ContainsKey(asTable(1)) Then
                                dic104.Add(asTable(1), asTable(0))
                            End If

                    End Select

                Next

                ' This call replaces the last row buffer with the whole text column, which is the
                ' array returned to the caller.
                dbSelect.GetDataColumn(asTable, 0)
            End If
        End Using

        If asTable Is Nothing Then
            ReDim asTable(0)
            asTable(0) = ""
        End If

        Return asTable
    End Function

End Class
