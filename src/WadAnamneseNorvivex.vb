''' <summary>
''' Panel for one case's anamnesis. It reads and writes the single tblCaseNorvivex row whose fallid
''' equals sCase. It shows each occupation three ways: code list (coJobN), level list (coJobNa) and
''' text list (coJobNText).
''' </summary>
Public Class WadAnamneseNorvivex

    ''' <summary>
    ''' Translator and styler for the panel: CT translates each message and tooltip text, and
    ''' FormChangeLanguage applies the language to the form. The Disposed handler releases it.
    ''' </summary>
    Private oLanguage As New Language
    ''' <summary>
    ''' Connection shared by every Database, WadJob and WadFreeTextS object this panel creates, so
    ''' every read and write goes through the same database and dialect.
    ''' </summary>
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Built in the constructor from the same connection. It is written to only in SaveAnamnese,
    ''' and only when the "HFG" option is True.
    ''' </summary>
    Private oLogging As WadLogging
    ''' <summary>
    ''' Case key, concatenated without quotes into "WHERE fallid = ..." in both the load and the
    ''' update statements. It must therefore be text the database reads as a number.
    ''' </summary>
    Private sCase As String
    ''' <summary>
    ''' Language filter for every catalog query, inserted without quotes into "LangID = ...". It
    ''' comes from the "language" option and falls back to "2001" when that key is absent. It is
    ''' left unset when the constructor receives no options dictionary.
    ''' </summary>
    Private sLanguageId As String
    ''' <summary>
    ''' Replaced in the constructor by the caller's dictionary. Keys read in this panel are Style,
    ''' language, YearsOld, TabReturn, DefaultKltxLetterID and HFG.
    ''' </summary>
    Private oOptions As New Generic.Dictionary(Of String, Object)
    ''' <summary>
    ''' Id of the free-text record behind dfEditor. PopulateAnamnese takes it from WadFreeTextS.
    ''' SaveAnamnese passes it to SaveText, replaces it with the id WadFreeTextS then reports, and
    ''' writes that id to kltx_letter_id.
    ''' </summary>
    Private sActualID As String = ""
    ''' <summary>
    ''' Becomes True only once LoadWadAnamnese has run its first load. Until then SaveAnamnese
    ''' returns True without writing, so an unloaded panel cannot overwrite the stored row with
    ''' empty controls.
    ''' </summary>
    Private bHasData As Boolean = False
    ''' <summary>
    ''' True only while PopulateAnamnese fills the controls. It lets the SelectedIndexChanged
    ''' handlers keep code, level and text in step even though no combo has focus then.
    ''' </summary>
    Private bLoad As Boolean = False
    ''' <summary>
    ''' Marks that the first load has finished. LoadWadAnamnese loads only once because of it.
    ''' ChangeText looks up codes missing from dic17 only while it is still False, that is, during
    ''' that first load.
    ''' </summary>
    Private bStart As Boolean = False
    ''' <summary>
    ''' Set True after a successful single-code lookup in GetObsoleteJob or GetObsoleteJobCatlevel.
    ''' From then on, ChangeNumber for catalog 17 drops its catgroupid filter and returns the
    ''' highest matching catvalue.
    ''' </summary>
    Private bObsolete As Boolean = False
    ''' <summary>
    ''' Passed unchanged to each WadJob dialog opened from the pick buttons.
    ''' </summary>
    Private bExtendedGender As Boolean
    ''' <summary>
    ''' Catalog 17 map from code (catvalue) to text (cattext). PopulateSelectionText("17") rebuilds
    ''' it. ChangeText adds loaded codes that the filtered list lacked.
    ''' </summary>
    Private dic17 As New Generic.Dictionary(Of String, String)
    ''' <summary>
    ''' Cleared whenever PopulateSelectionText is called with "17a".
    ''' </summary>
    Private dic17a As New Generic.Dictionary(Of String, String)
    ''' <summary>
    ''' Catalog 104 map from code to text, used for the three atopy combos.
    ''' PopulateSelectionText("104", True) fills it without a blank entry.
    ''' </summary>
    Private dic104 As New Generic.Dictionary(Of String, String)
    ''' <summary>
    ''' Code-to-text maps for catalogs 11 and 14. ChangeText reads them, and PopulateSelectionText
    ''' refills them when called with those ids.
    ''' </summary>
    Private dic11 As New Generic.Dictionary(Of String, String)
    Private dic14 As New Generic.Dictionary(Of String, String)

    ''' <summary>
    ''' Raised at the very start of SaveAnamnese, before any validation, so handlers receive the
    ''' picked consultation date even when the save then fails.
    ''' </summary>
    Public Event ChangeDate(ByVal sender As Object, ByVal e As ChangeDateEventArgs)

    ''' <summary>
    ''' Prepares the panel but loads no case data; LoadWadAnamnese must be called afterwards. The
    ''' steps run in this order: language, tooltips, fields, the nType lock, then the date range.
    ''' dtConsultation is assigned before the allowed range, so it must not be earlier than the 1970
    ''' floor set first.
    ''' </summary>
    Public Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal sPatient As String, ByVal oOptions As Generic.Dictionary(Of String, Object), ByVal nType As Integer, ByVal dtConsultation As Date, ByVal dtMinDateOfConsultation As Date, ByVal dtMaxDateOfConsultation As Date, ByVal bExtendedGender As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Languge
        If Not oOptions Is Nothing Then
            ' The Style option must hold a Language.ControlStyle value. Setting it also switches
            ' on ChangeRtfStyle, and the same Style later picks the picker's highlight colour.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                oLanguage.ChangeRtfStyle = True
            End If
            ' Runs only when an options dictionary was passed, so without options sLanguageId
            ' keeps its default of Nothing.
            If oOptions.ContainsKey("language") Then
                sLanguageId = oOptions("language").ToString
            Else
                sLanguageId = "2001"
            End If
        End If
        ' Zoom and style are set before FormChangeLanguage walks the form, so that pass sees both.
        oLanguage.ZoomFactor = nZoomFactor
        oLanguage.FormChangeLanguage(Me, "")

        'Tooltips
        Dim oToolTip As New ToolTip()
        ' Each tooltip text is first translated through CT and then wrapped by LineBreakText
        ' before being attached to its combo.
        oToolTip.SetToolTip(coAtopDermatitis, LineBreakText(oLanguage.CT("Diese Diagnose (synonym: Neurodermitis, endogenes Ekzem) wird angenommen, wenn bei atopischer Diathese ein manifestes Ekzem vorliegt oder vorgelegen hat, sei es in den großen Beugen, am Hals, im Gesicht oder in anderen Lokalisationen. Die pruriginöse Form des Ekzems ist ausdrücklich eingeschlossen. Ausschließliche Minimalformen wie z.B. Pulpitis sicca oder Lichen Vidal oder nur das Vorhandensein von ""atopischen Stigmata"" wie Ichthyosis-Händen, periorbitaler Verschattung, Dennie-Morgan-Falten, Hertoghe-Zeichen o.ä. sollten nicht berücksichtigt werden. Ebenso reicht ""Milchschorf"" allein nicht aus, weil es sich in der Regel nicht um eine zuverlässige Angabe handelt."), 60))
        oToolTip.SetToolTip(coAllerAstma, LineBreakText(oLanguage.CT("Hiermit ist ausschließlich ein jetziges oder früheres allergisches Asthma bronchiale gemeint. Ausdrücklich nicht gemeint sind durch Aspirin auslösbares Asthma, sog. intrinsisches  Asthma, durch Belastung induzierbares Asthma ohne Allergie oder andere Formen nicht-allergischer obstruktiver Atemwegserkrankungen. Ist aus den Angaben des Patienten oder dem Befund nicht eindeutig zu entnehmen, ob eine der drei genannten Erkrankungen (gemäß den o.g. Definitionen) vorgelegen hat oder vorliegt, so sollte ""Unbekannt"" gewählt werden. Gibt es keinen Hinweis für eine der drei atopischen Krankheiten, dann sollte hier ""Nein"" eingegeben werden."), 60))
        oToolTip.SetToolTip(coRhinAllergica, LineBreakText(oLanguage.CT("Hierunter fällt außer der jetzigen oder früheren saisonalen allergischen Rhinitis und/oder Conjunctivitis bei Soforttyp-Allergie gegen Pollen auch die allergische Rhinitis/Conjunctivitis nach Tierkontakt und die ganzjährige allergische Rhinitis/Conjunctivitis, z.B. bei Soforttyp-Allergie gegen Hausstaubmilben."), 60))

        'Variables
        Me.tConnection = tConnection
        Me.sCase = sCase
        Me.oOptions = oOptions
        Me.bExtendedGender = bExtendedGender

        ' The logger is created once per panel and reused by every save.
        oLogging = New WadLogging(tConnection)

        ' With nType 1 the three atopy inputs and every control of jobs 2 to 4 are disabled,
        ' including their pick buttons and duration fields; job 1 stays editable. SaveAnamnese
        ' still writes all fields from whatever the disabled controls hold.
        If nType = 1 Then
            lbAtopDermatitis.Enabled = False
            coAtopDermatitis.Enabled = False
            lbRhinAllergica.Enabled = False
            coRhinAllergica.Enabled = False
            lbAllerAstma.Enabled = False
            coAllerAstma.Enabled = False

            lbJob2.Enabled = False
            coJob2.Enabled = False
            coJob2Text.Enabled = False
            pbJob2.Enabled = False
            lbDuration2.Enabled = False
            lbY2.Enabled = False
            nuY2.Enabled = False
            lbM2.Enabled = False
            nuM2.Enabled = False
            lbJob3.Enabled = False
            coJob3.Enabled = False
            coJob3Text.Enabled = False
            pbJob3.Enabled = False
            lbDuration3.Enabled = False
            lbY3.Enabled = False
            nuY3.Enabled = False
            lbM3.Enabled = False
            nuM3.Enabled = False
            lbJob4.Enabled = False
            coJob4.Enabled = False
            coJob4Text.Enabled = False
            pbJob4.Enabled = False
            lbDuration4.Enabled = False
            lbY4.Enabled = False
            nuY4.Enabled = False
            lbM4.Enabled = False
            nuM4.Enabled = False
            coJob2a.Enabled = False
            coJob3a.Enabled = False
            coJob4a.Enabled = False
        End If

        'Date of consultation
        dtpConsultation.MinDate = String2Date("01.01.1970")
        ' This fires the picker's own change logic with the stored date; the range is narrowed
        ' only afterwards.
        dtpConsultation.Value = dtConsultation

        ' Compares the Date2ISODate texts, not the dates. When the stored date lies before the
        ' allowed minimum, the user is warned and the floor moves down to the stored date so the
        ' picker can still hold it. Example: minimum 01.03, stored 15.02 gives a warning and
        ' MinDate 15.02. Any exception leaves the 1970 floor in place.
        Try
            If Date2ISODate(dtpConsultation.Value) < Date2ISODate(dtMinDateOfConsultation) Then
                MessageBox.Show(oLanguage.CT("Untersuchungsdatum") & " " & dtpConsultation.Value.ToShortDateString & " " & oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtMinDateOfConsultation.ToShortDateString & " - " & dtMaxDateOfConsultation.ToShortDateString)
                dtpConsultation.MinDate = dtpConsultation.Value
            Else
                dtpConsultation.MinDate = dtMinDateOfConsultation
            End If
        Catch
        End Try

        ' Mirror of the minimum check. A stored date after the allowed maximum is reported and
        ' becomes the new ceiling; otherwise the caller's maximum applies. An exception leaves the
        ' picker's default maximum.
        Try
            If Date2ISODate(dtpConsultation.Value) > Date2ISODate(dtMaxDateOfConsultation) Then
                MessageBox.Show(oLanguage.CT("Untersuchungsdatum") & " " & dtpConsultation.Value.ToShortDateString & " " & oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtMinDateOfConsultation.ToShortDateString & " - " & dtMaxDateOfConsultation.ToShortDateString)
                dtpConsultation.MaxDate = dtpConsultation.Value
            Else
                dtpConsultation.MaxDate = dtMaxDateOfConsultation
            End If
        Catch
        End Try

        ' The label is bolded with the same family and size, so only the weight changes.
        lbConsultation.Font = New System.Drawing.Font(lbConsultation.Font.FontFamily, lbConsultation.Font.Size, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        ' The picker is switched to user painting before its BackColor is set below.
        dtpConsultation.UserPaint = True
        ' The dark style highlights the date in DarkRed; every other style uses Gold.
        If oLanguage.Style = Language.ControlStyle.Dark Then
            dtpConsultation.BackColor = Color.DarkRed
        Else
            dtpConsultation.BackColor = Color.Gold
        End If
    End Sub

    ''' <summary>
    ''' Entry point for showing the data. The first call fills lists and values and marks the panel
    ''' as holding data, whether or not a row existed. Every call, including later ones, re-checks
    ''' the age lock below.
    ''' </summary>
    Public Sub LoadWadAnamnese()
        ' Lädt die Daten für die Anamnese entgegen
        ' --------------------------------------------------------------------------------
        If Not bStart Then
            LoadAnamnese()
            bHasData = True
            bStart = True
        End If
        Dim nYears As Integer
        ' "YearsOld" sets the age limit; without it the limit is 2 years. A value of 0 or less
        ' switches the lock off.
        If oOptions.ContainsKey("YearsOld") Then
            nYears = Convert.ToInt32(oOptions("YearsOld"))
        Else
            nYears = 2
        End If

        If nYears > 0 Then
            ' Locks the inputs when the consultation is older than the limit. Example: limit 2,
            ' consultation three years ago, so today minus 2 years is later than it and every
            ' listed input is disabled. The pick buttons are not in the list.
            If DateTime.Now.AddYears(-1 * nYears) > dtpConsultation.Value Then
                dtpConsultation.Enabled = False
                coRhinAllergica.Enabled = False
                coAtopDermatitis.Enabled = False
                coAllerAstma.Enabled = False
                coJob1.Enabled = False
                coJob2.Enabled = False
                coJob3.Enabled = False
                coJob4.Enabled = False
                coJob1a.Enabled = False
                coJob2a.Enabled = False
                coJob3a.Enabled = False
                coJob4a.Enabled = False
                coJob1Text.Enabled = False
                coJob2Text.Enabled = False
                coJob3Text.Enabled = False
                coJob4Text.Enabled = False
                nuY1.Enabled = False
                nuY2.Enabled = False
                nuY3.Enabled = False
                nuY4.Enabled = False
                nuM1.Enabled = False
                nuM2.Enabled = False
                nuM3.Enabled = False
                nuM4.Enabled = False
                dfEditor.Enabled = False

            End If
        End If
        ' Explicit return kept in the style of the other loaders.
        Return
    End Sub

    ''' <summary>
    ''' Fills every selection list, then the values. The code lists (17) and level lists (17a) come
    ''' from the same rows in the same catvalue order, so index i in coJobN and coJobNa belong to
    ''' one code. The text lists are sorted by cattext and are matched through dic17 instead.
    ''' </summary>
    Public Sub LoadAnamnese()
        Dim asSelection() As String

        'Job 1
        asSelection = PopulateSelection("17")
        coJob1.Items.AddRange(asSelection)
        'Job 2
        coJob2.Items.AddRange(asSelection)
        'Job 3
        coJob3.Items.AddRange(asSelection)
        'Job 4
        coJob4.Items.AddRange(asSelection)

        'Job 1
        asSelection = PopulateSelection("17a")
        coJob1a.Items.AddRange(asSelection)
        'Job 2
        coJob2a.Items.AddRange(asSelection)
        'Job 3
        coJob3a.Items.AddRange(asSelection)
        'Job 4
        coJob4a.Items.AddRange(asSelection)

        'Job 1 Text
        asSelection = PopulateSelectionText("17")
        coJob1Text.Items.AddRange(asSelection)
        'Job 2 Text
        coJob2Text.Items.AddRange(asSelection)
        'Job 3 Text
        coJob3Text.Items.AddRange(asSelection)
        'Job 4 Text
        coJob4Text.Items.AddRange(asSelection)

        ' Atopy lists have no blank entry (bNotNull True), and this call fills dic104 before the
        ' stored atopy codes are turned into text.
        asSelection = PopulateSelectionText("104", True)
        coAtopDermatitis.Items.AddRange(asSelection)
        coRhinAllergica.Items.AddRange(asSelection)
        coAllerAstma.Items.AddRange(asSelection)

        ' When the case has no row or the query fails, all three atopy combos show the catalog 104
        ' text for code "3". If that code is absent from dic104, ChangeText returns "" and the
        ' combos stay blank.
        If Not PopulateAnamnese() Then
            Dim sNo As String = ChangeText("3", "104")
            coAtopDermatitis.Text = sNo
            coRhinAllergica.Text = sNo
            coAllerAstma.Text = sNo
        End If
        Return
    End Sub

    ''' <summary>
    ''' Lets the user pick job 1 in the WadJob dialog. Its ShowDialog returns a list: item 0 becomes
    ''' the code, item 1 the text. Setting coJob1.Text fires its TextChanged handler. If the list is
    ''' Nothing nothing changes; if it has one item only the code is set, because the index error is
    ''' swallowed.
    ''' </summary>
    Private Sub pbJob1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbJob1.Click
        Using frmWadJob As New WadJob(tConnection, oOptions, bExtendedGender)

            Dim asResults As Generic.List(Of String) = frmWadJob.ShowDialog()

            Try
                coJob1.Text = asResults(0).ToString

                coJob1Text.Text = asResults(1).ToString
            Catch
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Same dialog flow as job 1, writing into the job 2 code and text.
    ''' </summary>
    Private Sub pbJob2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbJob2.Click
        Using frmWadJob As New WadJob(tConnection, oOptions, bExtendedGender)

            Dim asResults As Generic.List(Of String) = frmWadJob.ShowDialog()

            Try
                coJob2.Text = asResults(0).ToString

                coJob2Text.Text = asResults(1).ToString
            Catch
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Same dialog flow as job 1, writing into the job 3 code and text.
    ''' </summary>
    Private Sub pbJob3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbJob3.Click
        Using frmWadJob As New WadJob(tConnection, oOptions, bExtendedGender)

            Dim asResults As Generic.List(Of String) = frmWadJob.ShowDialog()

            Try
                coJob3.Text = asResults(0).ToString

                coJob3Text.Text = asResults(1).ToString
            Catch
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Same dialog flow as job 1, writing into the job 4 code and text.
    ''' </summary>
    Private Sub pbJob4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbJob4.Click
        Using frmWadJob As New WadJob(tConnection, oOptions, bExtendedGender)

            Dim asResults As Generic.List(Of String) = frmWadJob.ShowDialog()

            Try
                coJob4.Text = asResults(0).ToString

                coJob4Text.Text = asResults(1).ToString
            Catch
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Reverse lookup from text to code in the database. Blank text gives "" without a query.
    ''' Single quotes are doubled so text like an apostrophe stays inside the literal. Only the
    ''' first row is used. SqlDataSet's result is treated as an error text, where blank means the
    ''' query ran.
    ''' </summary>
    Private Function ChangeNumber(ByVal sText As String, ByVal sCatId As String) As String
        ' Gibt zurück welche Zahl der Berufsbeschreibung zuzuordnen ist
        ' --------------------------------------------------------------------------------
        If String.IsNullOrWhiteSpace(sText) Then Return ""
        Dim sSQL As String
        ' For catalog 17 before any single-code lookup, rows with catgroupid 9999 are excluded.
        ' Afterwards, and for every other catalog, all rows count and the highest catvalue comes
        ' first. Example: one text under codes 120 and 340 yields "340".
        If sCatId = "17" AndAlso bObsolete = False Then
            sSQL = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND cattext = '" & sText.Replace("'", "''") & "' AND catgroupid <> 9999 "

        Else
            sSQL = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND cattext = '" & sText.Replace("'", "''") & "' ORDER BY catvalue desc "
        End If

        ' No matching row, or a failed query, yields "", which callers treat as no code.
        Using cDb As New Database(tConnection, "tblSelectionCat")
            'selects rows and returns them
            If String.IsNullOrWhiteSpace(cDb.SqlDataSet(sSQL)) AndAlso cDb.DataRowCount() > 0 Then
                Dim asResult() As String = Nothing
                cDb.GetDataRow(asResult, 0)
                Return asResult(0)
            Else
                Return ""
            End If
        End Using
    End Function

    ''' <summary>
    ''' Turns a code into its display text. Catalogs 17, 104, 11 and 14 come from the dictionaries
    ''' filled by PopulateSelectionText; any other catalog is queried directly. Blank or unknown
    ''' codes give "".
    ''' </summary>
    Private Function ChangeText(ByVal sNumber As String, ByVal sCatId As String) As String
        ' Gibt zurück welche Beschreibung der Zahl zuzuordnen ist
        ' --------------------------------------------------------------------------------
        If String.IsNullOrWhiteSpace(sNumber) Then Return ""

        Select Case sCatId
            Case "17"
                ' A code missing from dic17 is looked up on its own, but only during the first
                ' load. This lets a stored value outside the filtered list still be shown.
                If dic17.ContainsKey(sNumber) Then
                    Return dic17(sNumber)
                Else
                    'Try to load obsolete name
                    If Not bStart Then
                        ' The code and its text are appended to the end of all four code and text
                        ' lists and cached in dic17, so later lookups hit the dictionary.
                        Dim sObsolete As String = GetObsoleteJob(sCatId, sNumber)
                        If Not String.IsNullOrEmpty(sObsolete) Then
                            dic17.Add(sNumber, sObsolete)
                            coJob1.Items.Add(sNumber)
                            coJob2.Items.Add(sNumber)
                            coJob3.Items.Add(sNumber)
                            coJob4.Items.Add(sNumber)
                            coJob1Text.Items.Add(sObsolete)
                            coJob2Text.Items.Add(sObsolete)
                            coJob3Text.Items.Add(sObsolete)
                            coJob4Text.Items.Add(sObsolete)
                            ' The level is appended to the four level lists too.
                            ' GetObsoleteJobCatlevel returns "" rather than Nothing when it finds
                            ' none, so a level entry is still added and the code and level lists
                            ' keep the same length and index pairing.
                            sObsolete = GetObsoleteJobCatlevel(sCatId, sNumber)
                            If sObsolete IsNot Nothing Then
                                coJob1a.Items.Add(sObsolete)
                                coJob2a.Items.Add(sObsolete)
                                coJob3a.Items.Add(sObsolete)
                                coJob4a.Items.Add(sObsolete)
                            End If
                            Return dic17(sNumber)
                        Else
                            Return "" '17
                        End If
                    Else
                        ' After the first load, codes missing from dic17 are not looked up again
                        ' and show as blank text.
                        Return "" '17
                    End If
                End If
            ' Atopy codes are served only from dic104; a code outside it gives "".
            Case "104"
                If dic104.ContainsKey(sNumber) Then
                    Return dic104(sNumber)
                Else
                    Return "" '104
                End If
            Case "11"
                If dic11.ContainsKey(sNumber) Then
                    Return dic11(sNumber)
                Else
                    Return "" '11
                End If
            Case "14"
                If dic14.ContainsKey(sNumber) Then
                    Return dic14(sNumber)
                Else
                    Return "" '14
                End If
            Case Else
                ' Fallback for catalogs without a dictionary; the code is inserted unquoted, so it
                ' must be numeric text.
                Dim sSQL As String = "SELECT cattext FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catvalue = " & sNumber
                Using cDb As New Database(tConnection, "tblSelectionCat")
                    'selects rows and returns them
                    If String.IsNullOrWhiteSpace(cDb.SqlDataSet(sSQL)) AndAlso cDb.DataRowCount() > 0 Then
                        Dim asResult() As String = Nothing
                        cDb.GetDataRow(asResult, 0)
                        Return asResult(0)
                    Else
                        Return ""
                    End If
                End Using
        End Select
    End Function

    ''' <summary>
    ''' Runs only when the user drives coJob1 or during load, so changes made here to the other
    ''' combos do not start a loop back. It looks up the text in dic17, then selects the level at
    ''' the same index. Example: code at index 5 selects level index 5, the level of that code.
    ''' </summary>
    Private Sub coJob1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob1.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob1.Focused OrElse bLoad) Then Return
        coJob1Text.Text = ChangeText(coJob1.Text, "17")
        coJob1a.SelectedIndex = coJob1.SelectedIndex
    End Sub
    ''' <summary>
    ''' A chosen level selects the code at the same index and then its text. When several codes
    ''' share a level, the clicked row's index decides, not the level value.
    ''' </summary>
    Private Sub coJob1a_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob1a.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob1a.Focused OrElse bLoad) Then Return
        coJob1.SelectedIndex = coJob1a.SelectedIndex
        coJob1Text.Text = ChangeText(coJob1.Text, "17")
    End Sub

    ''' <summary>
    ''' Job 2 counterpart of the job 1 code handler: text from dic17, level by the same index.
    ''' </summary>
    Private Sub coJob2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob2.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob2.Focused OrElse bLoad) Then Return
        coJob2Text.Text = ChangeText(coJob2.Text, "17")
        coJob2a.SelectedIndex = coJob2.SelectedIndex
    End Sub
    ''' <summary>
    ''' Job 2 counterpart of the level handler: code by index, then text.
    ''' </summary>
    Private Sub coJob2a_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob2a.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob2a.Focused OrElse bLoad) Then Return
        coJob2.SelectedIndex = coJob2a.SelectedIndex
        coJob2Text.Text = ChangeText(coJob2.Text, "17")
    End Sub

    ''' <summary>
    ''' Job 3 counterpart of the job 1 code handler.
    ''' </summary>
    Private Sub coJob3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob3.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob3.Focused OrElse bLoad) Then Return
        coJob3Text.Text = ChangeText(coJob3.Text, "17")
        coJob3a.SelectedIndex = coJob3.SelectedIndex
    End Sub
    ''' <summary>
    ''' Job 3 counterpart of the level handler.
    ''' </summary>
    Private Sub coJob3a_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob3a.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob3a.Focused OrElse bLoad) Then Return
        coJob3.SelectedIndex = coJob3a.SelectedIndex
        coJob3Text.Text = ChangeText(coJob3.Text, "17")
    End Sub
    ''' <summary>
    ''' Job 4 counterpart of the job 1 code handler.
    ''' </summary>
    Private Sub coJob4_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob4.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob4.Focused OrElse bLoad) Then Return
        coJob4Text.Text = ChangeText(coJob4.Text, "17")
        coJob4a.SelectedIndex = coJob4.SelectedIndex
    End Sub
    ''' <summary>
    ''' Job 4 counterpart of the level handler.
    ''' </summary>
    Private Sub coJob4a_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob4a.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob4a.Focused OrElse bLoad) Then Return
        coJob4.SelectedIndex = coJob4a.SelectedIndex
        coJob4Text.Text = ChangeText(coJob4.Text, "17")
    End Sub

    ''' <summary>
    ''' Text to code goes through a database query, not dic17. Setting coJob1.Text selects the
    ''' matching code item, whose handler returns early because coJob1 lacks focus. The level then
    ''' follows the code's index. A text with no code gives "", leaving SelectedIndex -1 and
    ''' clearing the level.
    ''' </summary>
    Private Sub coJob1Text_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob1Text.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob1Text.Focused OrElse bLoad) Then Return
        coJob1.Text = ChangeNumber(coJob1Text.Text, "17")
        coJob1a.SelectedIndex = coJob1.SelectedIndex
    End Sub

    ''' <summary>
    ''' Job 2 counterpart of the text handler: code from the database, level from the code's index.
    ''' </summary>
    Private Sub coJob2Text_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob2Text.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob2Text.Focused OrElse bLoad) Then Return
        coJob2.Text = ChangeNumber(coJob2Text.Text, "17")
        coJob2a.SelectedIndex = coJob2.SelectedIndex
    End Sub

    ''' <summary>
    ''' Job 3 counterpart of the text handler.
    ''' </summary>
    Private Sub coJob3Text_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob3Text.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob3Text.Focused OrElse bLoad) Then Return
        coJob3.Text = ChangeNumber(coJob3Text.Text, "17")
        coJob3a.SelectedIndex = coJob3.SelectedIndex
    End Sub

    ''' <summary>
    ''' Job 4 counterpart of the text handler.
    ''' </summary>
    Private Sub coJob4Text_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coJob4Text.SelectedIndexChanged
        ' Tauscht ausgewählte Idéntifikationsnummer der Beschreibung aus und von der jeweiligen anderen Ausgabebox
        ' --------------------------------------------------------------------------------
        If Not (coJob4Text.Focused OrElse bLoad) Then Return
        coJob4.Text = ChangeNumber(coJob4Text.Text, "17")
        coJob4a.SelectedIndex = coJob4.SelectedIndex
    End Sub

    ''' <summary>
    ''' Returns one column of catalog values for the code or level lists, trimmed and sorted by
    ''' catvalue. "17a" reads catlevel from catalog 17 rows but sorts by catvalue, which keeps
    ''' levels index-aligned with codes. On a failed query it returns a single "" item.
    ''' </summary>
    Private Function PopulateSelection(ByVal sCatId As String, Optional ByVal bNotNull As Boolean = False) As String()
        ' Befüllt die Ausgabebox mit den zur Katalogspalte gehörenden Katalogeinträgen
        ' --------------------------------------------------------------------------------
        Dim asResult() As String = Nothing
        Dim sSQL As String

        ' bNotNull leaves out the blank entry; catalog 17 rows (and "17a") still skip catgroupid
        ' 9999.
        If bNotNull Then
            If sCatId = "17" Then
                sSQL = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY catvalue "
            ElseIf sCatId = "17a" Then
                sSQL = "SELECT catlevel FROM tblSelectionCat WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY catvalue "
            Else
                sSQL = "SELECT catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY catvalue "
            End If

        ElseIf tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC Then
            If sCatId = "17" Then
                sSQL = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat " &
                       "UNION SELECT catvalue, catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY sort "
            ElseIf sCatId = "17a" Then
                sSQL = "SELECT '' as catlevel, 0 AS sort FROM tblSelectionCat " &
                       "UNION SELECT catlevel, catvalue AS sort FROM tblSelectionCat WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY sort "
            Else
                sSQL = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat " &
                       "UNION SELECT catvalue, catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY sort "
            End If
        ElseIf sCatId = "17" Then
            sSQL = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat " &
                   "UNION SELECT CAST(catvalue AS VARCHAR), catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY sort "
        ElseIf sCatId = "17a" Then
            sSQL = "SELECT '' as catlevel, 0 AS sort FROM tblSelectionCat " &
                   "UNION SELECT CAST(catlevel AS VARCHAR), catvalue AS sort FROM tblSelectionCat WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY sort "
        Else
            sSQL = "SELECT '' as catvalue, 0 AS sort FROM tblSelectionCat " &
                   "UNION SELECT CAST(catvalue AS VARCHAR), catvalue AS sort FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY sort "
        End If

        Using cDb As New Database(tConnection, "tblSelectionCat")
            'selects rows and returns them
            If String.IsNullOrWhiteSpace(cDb.SqlDataSet(sSQL)) Then
                cDb.GetDataColumn(asResult, 0)
                For nCount As Integer = 0 To asResult.Length - 1
                    asResult(nCount) = asResult(nCount).Trim
                Next nCount
            Else
                ReDim asResult(0)
                asResult(0) = ""
            End If
        End Using

        Return asResult
    End Function
    ''' <summary>
    ''' Reads the level of one catalog code without the catgroupid filter. A successful query sets
    ''' bObsolete, changing later ChangeNumber queries. A failed query or no row gives "".
    ''' </summary>
    Private Function GetObsoleteJobCatlevel(ByVal sCatId As String, ByVal sCatvalue As String) As String
        Dim asResult() As String = Nothing
        Dim sSQL As String = "SELECT catlevel FROM tblSelectionCat WHERE catid = " & sCatId & " AND catvalue = " & sCatvalue & " AND LangID = " & sLanguageId & " "

        Using cDb As New Database(tConnection, "tblSelectionCat")
            'selects rows and returns them
            If String.IsNullOrWhiteSpace(cDb.SqlDataSet(sSQL)) Then
                cDb.GetDataColumn(asResult, 0)
                bObsolete = True
            Else
                Return ""
            End If
        End Using

        If asResult.Length > 0 Then
            Return asResult(0)
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Reads the text of one catalog code without the catgroupid filter and sets bObsolete when the
    ''' query runs. With no matching row it returns "".
    ''' </summary>
    Private Function GetObsoleteJob(ByVal sCatId As String, ByVal sCatvalue As String) As String
        Dim asResult() As String = Nothing
        Dim sSQL As String = "SELECT cattext FROM tblSelectionCat WHERE catid = " & sCatId & " AND catvalue = " & sCatvalue & " AND LangID = " & sLanguageId & " "

        Using cDb As New Database(tConnection, "tblSelectionCat")
            'selects rows and returns them
            If String.IsNullOrWhiteSpace(cDb.SqlDataSet(sSQL)) Then
                cDb.GetDataColumn(asResult, 0)
                bObsolete = True
            End If
        End Using

        If asResult.Length > 0 Then
            Return asResult(0)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Returns the texts of a catalog, sorted by cattext, and rebuilds that catalog's code-to-text
    ''' dictionary from the same rows. Unless bNotNull, a blank row with catvalue -99 is added, so
    ''' dic17 maps "-99" to "". On a failed query the dictionary is left as it was and one "" item
    ''' is returned.
    ''' </summary>
    Private Function PopulateSelectionText(ByVal sCatId As String, Optional ByVal bNotNull As Boolean = False) As String()
        ' Befüllt die Ausgabebox mit den Katalogbeschreibungen
        ' --------------------------------------------------------------------------------
        Dim asResult() As String = Nothing
        Dim sSQL As String
        If bNotNull Then
            If sCatId = "17" Then
                sSQL = "SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY cattext "
            ElseIf sCatId = "17a" Then
                sSQL = "SELECT cattext, catvalue, catlevel FROM tblSelectionCat WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY cattext "
            Else
                sSQL = "SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY cattext "
            End If
        Else
            If sCatId = "17" Then
                sSQL = "SELECT '' as cattext, -99 as catvalue FROM tblSelectionCat " &
                       "UNION SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY cattext "
            ElseIf sCatId = "17a" Then
                sSQL = "SELECT '' as cattext, -99 as catvalue, -99 as catlevel FROM tblSelectionCat " &
                       "UNION SELECT cattext, catvalue, catlevel FROM tblSelectionCat WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 ORDER BY cattext "
            Else
                sSQL = "SELECT '' as cattext, -99 as catvalue FROM tblSelectionCat " &
                       "UNION SELECT cattext, catvalue FROM tblSelectionCat WHERE catid = " & sCatId & " AND LangID = " & sLanguageId & " ORDER BY cattext "
            End If
        End If

        Using cDb As New Database(tConnection, "tblSelectionCat")
            'selects rows and returns them
            If String.IsNullOrWhiteSpace(cDb.SqlDataSet(sSQL)) Then
                Select Case sCatId
                    Case "17"
                        dic17.Clear()
                    Case "17a"
                        dic17a.Clear()
                    Case "104"
                        dic104.Clear()
                    Case "11"
                        dic11.Clear()
                    Case "14"
                        dic14.Clear()
                End Select

                ' Rows are read one by one to fill the dictionary; then the first column alone
                ' becomes the list items.
                For nCount As Integer = 0 To cDb.DataRowCount - 1
                    cDb.GetDataRow(asResult, nCount)
                    Select Case sCatId
                        Case "17"
                            dic17.Add(asResult(1), asResult(0))
                        Case "17a"
                            dic17.Add(asResult(0), asResult(2))
                        Case "104"
                            dic104.Add(asResult(1), asResult(0))
                        Case "11"
                            dic11.Add(asResult(1), asResult(0))
                        Case "14"
                            dic14.Add(asResult(1), asResult(0))
                    End Select
                Next nCount

                cDb.GetDataColumn(asResult, 0)
            End If
        End Using

        ' Guarantees callers an array with at least one item even when the query failed.
        If asResult Is Nothing Then
            ReDim asResult(0)
            asResult(0) = ""
        End If

        Return asResult
    End Function

    ''' <summary>
    ''' Reroutes the Enter key when the TabReturn option is True. Inside dfEditor, focus jumps to
    ''' the next control; elsewhere a Tab key is sent. Returning True swallows the Enter. A missing
    ''' TabReturn key throws inside the Try and falls back to the default handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Anwender soll in RichTextBox auch mit Tabulator Tabsprünge machen können
        ' --------------------------------------------------------------------------------
        Select Case keyData
            Case Keys.Enter
                Try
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
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Returns False when the case has no row or the query fails. The SELECT column order fixes the
    ''' asRow indices: 0 to 7 are the four occupations with their durations, 8 to 10 the atopy
    ''' codes, 11 kltx_letter_id.
    ''' </summary>
    Private Function PopulateAnamnese() As Boolean
        ' Laden der Anamnese
        ' --------------------------------------------------------------------------------
        bLoad = True
        ' asRow receives the row's values as strings, in SELECT column order.
        Dim asRow() As String = Nothing

        Dim sSQL As String = "SELECT occup1, occup1_duration , occup2, occup2_duration, prev_occup1, Prev_occup1_duration, prev_occup2, prev_occup2_duration, "
        sSQL = sSQL & "atop_dermatitis, rhin_allergica , aller_astma, kltx_letter_id "

        ' sCase is concatenated without quotes.
        sSQL &= "FROM tblCaseNorvivex WHERE fallid = " & sCase

        Using cDb As New Database(tConnection, "tblPatient")
            'selects rows and returns them
            If String.IsNullOrWhiteSpace(cDb.SqlDataSet(sSQL)) AndAlso cDb.DataRowCount > 0 Then
                cDb.GetDataRow(asRow, 0)


                ' Atopy codes are turned into text through dic104. An unknown code gives "", which
                ' leaves the combo blank because these lists have no blank item.
                coAtopDermatitis.Text = ChangeText(asRow(8), "104")
                coRhinAllergica.Text = ChangeText(asRow(9), "104")
                coAllerAstma.Text = ChangeText(asRow(10), "104")

                ' With a DefaultKltxLetterID option and no stored id (empty or "0"), the option's
                ' value is put into the editor as its text and sActualID stays unchanged.
                ' Otherwise the stored text is loaded and its id is kept for saving.
                If oOptions.ContainsKey("DefaultKltxLetterID") AndAlso (asRow(11).Length = 0 Or asRow(11) = "0") Then
                    dfEditor.Text = oOptions("DefaultKltxLetterID").ToString
                Else
                    Dim oFreeText As WadFreeTextS = New WadFreeTextS(tConnection, oOptions)

                    oFreeText.LoadText(asRow(11))
                    dfEditor.Text = oFreeText.GetText

                    sActualID = oFreeText.GetKltxId
                End If

                'error correction
                If asRow(0) = "0" Then asRow(0) = ""
                If asRow(4) = "0" Then asRow(4) = ""
                If asRow(2) = "0" Then asRow(2) = ""
                If asRow(6) = "0" Then asRow(6) = ""

                ' Each Text assignment fires TextChanged and SelectedIndexChanged. With bLoad
                ' True, those handlers fill the text and level combos to match.
                coJob1.Text = asRow(0)
                coJob3.Text = asRow(4)
                coJob2.Text = asRow(2)
                coJob4.Text = asRow(6)

                ' Durations are stored as total months. Example: 30 gives 30 Mod 12 = 6 months and
                ' 30 \ 12 = 2 years. A value that will not convert, or that falls outside the
                ' control's range, throws and is ignored, leaving that field as it was.
                Try
                    nuM1.Value = Convert.ToInt32(asRow(1)) Mod 12
                Catch
                End Try
                Try
                    nuM2.Value = Convert.ToInt32(asRow(3)) Mod 12
                Catch
                End Try
                Try
                    nuM3.Value = Convert.ToInt32(asRow(5)) Mod 12
                Catch

                End Try
                Try
                    nuM4.Value = Convert.ToInt32(asRow(7)) Mod 12
                Catch

                End Try

                ' Integer division (\) drops the months already placed in the month field.
                Try
                    nuY1.Value = Convert.ToInt32(asRow(1)) \ 12
                Catch
                End Try
                Try
                    nuY2.Value = Convert.ToInt32(asRow(3)) \ 12
                Catch
                End Try
                Try
                    nuY3.Value = Convert.ToInt32(asRow(5)) \ 12
                Catch
                End Try
                Try
                    nuY4.Value = Convert.ToInt32(asRow(7)) \ 12
                Catch
                End Try


                ' bLoad is reset on both paths so user-driven handlers go back to needing focus.
                bLoad = False
                Return True
            Else
                bLoad = False
                Return False
            End If
        End Using
    End Function

    ''' <summary>
    ''' Writes the panel back to the case row and returns False after showing an error. The order
    ''' matters: date event, job code check, free text save, then row update. The job codes are
    ''' checked before any write, so invalid input leaves the database untouched, but the free text
    ''' is stored even if the row update later fails.
    ''' </summary>
    Public Function SaveAnamnese() As Boolean
        If Not bHasData Then Return True
        Dim oArgs As New ChangeDateEventArgs
        oArgs.dtDate = dtpConsultation.Value
        RaiseEvent ChangeDate(Me, oArgs)

        Dim sOccup1 As String = JobCodeValue(coJob1.Text)
        Dim sOccup2 As String = JobCodeValue(coJob2.Text)
        Dim sPrevOccup1 As String = JobCodeValue(coJob3.Text)
        Dim sPrevOccup2 As String = JobCodeValue(coJob4.Text)
        ' Any job text that is not a whole number aborts the save with a generic error.
        If sOccup1 Is Nothing OrElse sOccup2 Is Nothing OrElse sPrevOccup1 Is Nothing OrElse sPrevOccup2 Is Nothing Then
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!"), oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        Dim sSQLWhere As String = ""
        ' Passed to SaveText as its description argument.
        Dim sDescription As String = "1"

        Dim oFreeText As WadFreeTextS = New WadFreeTextS(tConnection, oOptions)
        oFreeText.SaveText(sCase, sDescription, sActualID, dfEditor.Text.Trim)

        ' The id reported after saving replaces the previous one, so the row references the text
        ' just written.
        sActualID = oFreeText.GetKltxId

        Using cDb As New Database(tConnection, "tblCaseNorvivex")

            ' The date literal depends on the database type: SQL Server gets the ISO date plus
            ' "T00:00:00", ODBC gets it wrapped in # signs and passed with False as the third
            ' argument, and any other type gets the bare ISO date.
            Select Case tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    cDb.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value) & "T00:00:00", True, True)
                Case DB_Connection.eDatabaseType.DB_ODBC
                    cDb.AddValue("dateconsultation", "#" & Date2ISODate(dtpConsultation.Value) & "#", False, True)
                Case Else
                    cDb.AddValue("dateconsultation", Date2ISODate(dtpConsultation.Value), True, True)
            End Select

            ' Atopy text is turned back into its code with a database query. No match, including a
            ' blank combo, stores "0". ChangeNumber runs twice for a matched text.
            If String.IsNullOrEmpty(ChangeNumber(coAtopDermatitis.Text, "104")) Then
                cDb.AddValue("atop_dermatitis", "0", False, True)
            Else
                cDb.AddValue("atop_dermatitis", ChangeNumber(coAtopDermatitis.Text, "104"), False, True)
            End If
            If String.IsNullOrEmpty(ChangeNumber(coRhinAllergica.Text, "104")) Then
                cDb.AddValue("rhin_allergica", "0", False, True)
            Else
                cDb.AddValue("rhin_allergica", ChangeNumber(coRhinAllergica.Text, "104"), False, True)
            End If

            If String.IsNullOrEmpty(ChangeNumber(coAllerAstma.Text, "104")) Then
                cDb.AddValue("aller_astma", "0", False, True)
            Else
                cDb.AddValue("aller_astma", ChangeNumber(coAllerAstma.Text, "104"), False, True)
            End If

            ' Durations are saved as years × 12 + months. Example: 2 years and 6 months store 30,
            ' the inverse of the split in PopulateAnamnese.
            cDb.AddValue("occup1", sOccup1, False, True)
            cDb.AddValue("occup1_duration", (nuY1.Value * 12 + nuM1.Value).ToString, False, True)
            cDb.AddValue("occup2", sOccup2, False, True)
            cDb.AddValue("occup2_duration", (nuY2.Value * 12 + nuM2.Value).ToString, False, True)

            cDb.AddValue("prev_occup1", sPrevOccup1, False, True)
            cDb.AddValue("Prev_occup1_duration", (nuY3.Value * 12 + nuM3.Value).ToString, False, True)
            cDb.AddValue("prev_occup2", sPrevOccup2, False, True)
            cDb.AddValue("Prev_occup2_duration", (nuY4.Value * 12 + nuM4.Value).ToString, False, True)

            cDb.AddValue("kltx_letter_id", sActualID, False, True)

            Dim sSqlFields As String = "dateconsultation, atop_dermatitis, rhin_allergica, aller_astma, occup1, occup1_duration, occup2, occup2_duration, prev_occup1, Prev_occup1_duration, prev_occup2, prev_occup2_duration, kltx_letter_id"

            ' When the HFG option is True, an extra Update call with True as its last argument is
            ' made and its result is written to the log before the real update.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                oLogging.WriteLog(cDb.Update(sSqlFields, cDb.GetValueString, "", "WHERE fallid =" & sCase, True))
            End If

            ' Update returns an error text; blank means success.
            sSQLWhere = cDb.Update(sSqlFields, cDb.GetValueString, "", "WHERE fallid =" & sCase, False)
        End Using

        If String.IsNullOrWhiteSpace(sSQLWhere) Then
            Return True
        Else
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sSQLWhere, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Normalises a typed job code. Blank gives "0". An integer with optional sign and surrounding
    ''' spaces is reformatted invariantly, so " 0042 " gives "42". Anything else, such as "12a" or a
    ''' number beyond Long's range, gives Nothing, which makes SaveAnamnese refuse to save.
    ''' </summary>
    Private Function JobCodeValue(ByVal sText As String) As String
        ' Liefert die Berufsnummer als Zahl, "0" für leer, Nothing für ungültige Eingaben
        ' --------------------------------------------------------------------------------
        If String.IsNullOrWhiteSpace(sText) Then Return "0"
        Dim nValue As Long
        If Long.TryParse(sText.Trim, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, nValue) Then
            Return nValue.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Acts only when the typed text matches no item (SelectedIndex -1), passing it on to the
    ''' SelectedIndexChanged handler so text and level follow. A selected item already fires that
    ''' event itself. If reading the index throws, the handler is still called.
    ''' </summary>
    Private Sub coJob1_TextChanged(sender As Object, e As EventArgs) Handles coJob1.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob1.SelectedIndex = -1 Then Return
            coJob1_SelectedIndexChanged(coJob1, e)
        Catch
            coJob1_SelectedIndexChanged(coJob1, e)
        End Try
    End Sub
    ''' <summary>
    ''' Job 2 counterpart of the typed-code handler.
    ''' </summary>
    Private Sub coJob2_TextChanged(sender As Object, e As EventArgs) Handles coJob2.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob2.SelectedIndex = -1 Then Return
            coJob2_SelectedIndexChanged(coJob2, e)
        Catch
            coJob2_SelectedIndexChanged(coJob2, e)
        End Try
    End Sub
    ''' <summary>
    ''' Job 3 counterpart of the typed-code handler.
    ''' </summary>
    Private Sub coJob3_TextChanged(sender As Object, e As EventArgs) Handles coJob3.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob3.SelectedIndex = -1 Then Return
            coJob3_SelectedIndexChanged(coJob3, e)
        Catch
            coJob3_SelectedIndexChanged(coJob3, e)
        End Try
    End Sub
    ''' <summary>
    ''' Job 4 counterpart of the typed-code handler.
    ''' </summary>
    Private Sub coJob4_TextChanged(sender As Object, e As EventArgs) Handles coJob4.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob4.SelectedIndex = -1 Then Return
            coJob4_SelectedIndexChanged(coJob4, e)
        Catch
            coJob4_SelectedIndexChanged(coJob4, e)
        End Try
    End Sub

    ''' <summary>
    ''' While the user types text that matches no item, each change reaches the text handler, which
    ''' queries the database through ChangeNumber for an exact match.
    ''' </summary>
    Private Sub coJob1Text_TextChanged(sender As Object, e As EventArgs) Handles coJob1Text.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob1Text.SelectedIndex = -1 Then Return
            coJob1Text_SelectedIndexChanged(coJob1Text, e)
        Catch
            coJob1Text_SelectedIndexChanged(coJob1Text, e)
        End Try
    End Sub
    ''' <summary>
    ''' Job 2 counterpart of the typed-text handler.
    ''' </summary>
    Private Sub coJob2Text_TextChanged(sender As Object, e As EventArgs) Handles coJob2Text.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob2Text.SelectedIndex = -1 Then Return
            coJob2Text_SelectedIndexChanged(coJob2Text, e)
        Catch
            coJob2Text_SelectedIndexChanged(coJob2Text, e)
        End Try
    End Sub
    ''' <summary>
    ''' Job 3 counterpart of the typed-text handler.
    ''' </summary>
    Private Sub coJob3Text_TextChanged(sender As Object, e As EventArgs) Handles coJob3Text.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob3Text.SelectedIndex = -1 Then Return
            coJob3Text_SelectedIndexChanged(coJob3Text, e)
        Catch
            coJob3Text_SelectedIndexChanged(coJob3Text, e)
        End Try
    End Sub
    ''' <summary>
    ''' Job 4 counterpart of the typed-text handler.
    ''' </summary>
    Private Sub coJob4Text_TextChanged(sender As Object, e As EventArgs) Handles coJob4Text.TextChanged
        ' wenn man in das Feld reinklickt und direkt das Dropdown aufklappt, soll sich das Feld an das auswählte Element anpassen
        ' --------------------------------------------------------------------------------
        Try
            If Not coJob4Text.SelectedIndex = -1 Then Return
            coJob4Text_SelectedIndexChanged(coJob4Text, e)
        Catch
            coJob4Text_SelectedIndexChanged(coJob4Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Releases the translator when the panel is disposed; the null-conditional call skips it if it
    ''' is already Nothing.
    ''' </summary>
    Private Sub WadAnamneseNorvivex_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        oLanguage?.Dispose()
    End Sub

End Class
