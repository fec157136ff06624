' Implements the setup and lookup side of an anamnesis input control: the constructor reads an
' options dictionary for style, language and Norvivex flags, localises the controls, sets
' tooltips, stores the connection and case data, and limits the consultation date picker to the
' allowed range. LoadWadAnamnese must be called after construction; on its first call it fills the
' paired number and text combo boxes for selection categories 17, 104, 11 and 14, loads stored
' answers, and marks the form historic and read-only when the consultation is older than the
' YearsOld option. ChangeNumber and ChangeText convert between a displayed text and its stored
' catvalue number, using the shared dictionaries and tblSelectionCat. The job buttons open dialogs
' whose results are written back into the job combos.
Imports Controls1


Partial Public Class WadAnamnese
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Holds the style, zoom factor and CT translation used by every message, tooltip and caption;
    ''' Style and ZoomFactor are set before FormChangeLanguage runs.
    ''' </summary>
    Private oLanguage As New Language

    ''' <summary>
    ''' Starts as an empty dictionary so the ContainsKey calls in LoadWadAnamnese still work when
    ''' the constructor receives Nothing; a non-null argument replaces it by reference and is passed
    ''' on to the job dialogs.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)

    Private sActualID As String = ""
    ''' <summary>
    ''' Set to True once the first load has filled the form.
    ''' </summary>
    Private bHasData As Boolean = False
    Private bLoad As Boolean = False
    ''' <summary>
    ''' Stays False while LoadAnamnese runs and becomes True right after it, so the load runs once
    ''' and ChangeText adds obsolete entries only during that first load.
    ''' </summary>
    Private bStart As Boolean = False
    Private bShift As Boolean = False
    ''' <summary>
    ''' When False, ChangeNumber for category 17 ignores rows with catgroupid 9999.
    ''' </summary>
    Private bObsolete As Boolean = False    ' 23.04.2012 Wird benötigt, um  Konvertierung von Text in Nummer zu sperren
    ''' <summary>
    ''' Set by LoadWadAnamnese from the YearsOld check and handed to the Norvivex dialog.
    ''' </summary>
    Private bHistoric As Boolean = False    ' 15.01.2013 false = aktuell, true = historisch (älter als 2 Jahre)
    ''' <summary>
    ''' Integer copy of the Style option, kept next to oLanguage.Style.
    ''' </summary>
    Private nStyle As Integer = 0           ' 24.10.2013 
    ''' <summary>
    ''' Passed to GetGenderString when the job frame caption is built.
    ''' </summary>
    Private bNorvivex As Boolean = False       ' 10.03.2015 E.S.S.C.A

    ' 25.01.2011 Deklarieren Dictionary, die wir können bei allen Funktionen verwenden
    Dim dic17 As New Dictionary(Of String, String)  'Job  '(<Nummer>, <Text>)
    ''' <summary>
    ''' This dictionary and dic17, dic11 and dic14 map a catvalue number string to its display text
    ''' for one category each; ChangeText answers those four categories from them, and for 17 and 11
    ''' it may add obsolete entries with trimmed keys.
    ''' </summary>
    Dim dic104 As New Dictionary(Of String, String)  'Tri/...(<Nummer>, <Text>)
    Dim dic11 As New Dictionary(Of String, String)  'Contact(<Nummer>, <Text>)
    Dim dic14 As New Dictionary(Of String, String)  'Familie  '(<Nummer>, <Text>)

    ' 02.09.2014

    Public Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, _
                   ByVal sCase As String, ByVal sPatient As String, _
                   ByVal oOptions As Dictionary(Of String, Object), ByVal nType As Integer, _
                   ByVal dtConsultation As Date, _
                   ByVal dtMinDateOfConsultation As Date, _
                   ByVal dtMaxDateOfConsultation As Date, _
                   ByVal bExtendedGender As Boolean)

        ' InitializeComponent must run before any control below is touched.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' 25.09.2013
        If Not oOptions Is Nothing Then
            ' The Style value goes to oLanguage unchanged and to nStyle through Convert.ToInt32,
            ' which throws if the value cannot be converted.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions.Item("Style")
                nStyle = Convert.ToInt32(oOptions.Item("Style"))

                oLanguage.ChangeRtfStyle = True ' 19.03.2015
            End If

            ' The language id is put directly into the SQL of ChangeNumber and ChangeText and
            ' passed to GetGenderString; when oOptions is Nothing this block is skipped and
            ' sLanguageId is not set here.
            If oOptions.ContainsKey("language") Then
                sLanguageId = oOptions("language").ToString
            Else
                sLanguageId = "2001"
            End If

            ' 10.03.2015 E.S.S.C.A.
            If oOptions.ContainsKey("NORVIVEX") Then
                ' CBool accepts Boolean values and convertible strings such as "True".
                bNorvivex = CBool(oOptions.Item("NORVIVEX"))
            End If

            ' 09.03.2016
            If oOptions.ContainsKey("WithNorvivexAnamnese") Then
                ' The Norvivex button stays usable only if WithNorvivexAnamnese is present and
                ' true; a missing key hides it just like False.
                If Not CBool(oOptions.Item("WithNorvivexAnamnese")) Then
                    Me.pbJobNorvivex.Enabled = False
                    Me.pbJobNorvivex.Visible = False
                End If
            Else
                Me.pbJobNorvivex.Enabled = False
                Me.pbJobNorvivex.Visible = False
            End If

            ' 08.03.2013
            Me.oOptions = oOptions       ' 08.03.2013
        End If
        ' 25.09.2013 Ende

        ' 06.02.2012
        oLanguage.ZoomFactor = nZoomFactor

        ' Set text to current language
        oLanguage.FormChangeLanguage(Me, "")

        ' 15.07.2011 Tooltips
        Dim oToolTips As ToolTip = New ToolTip()
        ' Each tooltip text is translated by CT first and then passed to LineBreakText with 60, so
        ' translated and original texts are wrapped the same way.
        oToolTips.SetToolTip(Me.coAtopDermatitis, LineBreakText(oLanguage.CT("Diese Diagnose (synonym: Neurodermitis, endogenes Ekzem) wird angenommen, wenn bei atopischer Diathese ein manifestes Ekzem vorliegt oder vorgelegen hat, sei es in den großen Beugen, am Hals, im Gesicht oder in anderen Lokalisationen. Die pruriginöse Form des Ekzems ist ausdrücklich eingeschlossen. Ausschließliche Minimalformen wie z.B. Pulpitis sicca oder Lichen Vidal oder nur das Vorhandensein von ""atopischen Stigmata"" wie Ichthyosis-Händen, periorbitaler Verschattung, Dennie-Morgan-Falten, Hertoghe-Zeichen o.ä. sollten nicht berücksichtigt werden. Ebenso reicht ""Milchschorf"" allein nicht aus, weil es sich in der Regel nicht um eine zuverlässige Angabe handelt."), 60))
        oToolTips.SetToolTip(Me.coAllerAstma, LineBreakText(oLanguage.CT("Hiermit ist ausschließlich ein jetziges oder früheres allergisches Asthma bronchiale gemeint. Ausdrücklich nicht gemeint sind durch Aspirin auslösbares Asthma, sog. intrinsisches  Asthma, durch Belastung induzierbares Asthma ohne Allergie oder andere Formen nicht-allergischer obstruktiver Atemwegserkrankungen. Ist aus den Angaben des Patienten oder dem Befund nicht eindeutig zu entnehmen, ob eine der drei genannten Erkrankungen (gemäß den o.g. Definitionen) vorgelegen hat oder vorliegt, so sollte ""Unbekannt"" gewählt werden. Gibt es keinen Hinweis für eine der drei atopischen Krankheiten, dann sollte hier ""Nein"" eingegeben werden."), 60))
        oToolTips.SetToolTip(Me.nuAtropie, LineBreakText(oLanguage.CT("Hier kann optional der Score für die atopische Hautdiathese nach Diepgen et. al. eingetragen werden [Lit.: Diepgen, T.L., Fartasch, M., Hornstein, O.P.: Kriterien zur Beurteilung der atopischen Hautdiathese. Dermatosen in Beruf und Umwelt 39, 79-83 (1991)]."), 60))
        oToolTips.SetToolTip(Me.coRhinAllergica, LineBreakText(oLanguage.CT("Hierunter fällt außer der jetzigen oder früheren saisonalen allergischen Rhinitis und/oder Conjunctivitis bei Soforttyp-Allergie gegen Pollen auch die allergische Rhinitis/Conjunctivitis nach Tierkontakt und die ganzjährige allergische Rhinitis/Conjunctivitis, z.B. bei Soforttyp-Allergie gegen Hausstaubmilben."), 60))
        oToolTips.SetToolTip(Me.coChangesSkin1, LineBreakText(oLanguage.CT("Ist nur dann mit ""Ja"" zu beantworten, wenn ein eindeutiger Zusammenhang zwischen der beruflichen Tätigkeit und den Hautveränderungen besteht, sei es in zeitlicher oder lokalisatorischer Hinsicht."), 60))
        oToolTips.SetToolTip(Me.coChangesSkin2, LineBreakText(oLanguage.CT("Ist nur dann mit ""Ja"" zu beantworten, wenn ein eindeutiger Zusammenhang zwischen der beruflichen Tätigkeit und den Hautveränderungen besteht, sei es in zeitlicher oder lokalisatorischer Hinsicht."), 60))

        Me.tConnection = tConnection
        Me.sCase = sCase
        Me.sPatient = sPatient
        Me.nType = nType
        Me.bExtendedGender = bExtendedGender ' 05.08.2015

        ' Initializing Logging
        oLogging = New WadLogging(tConnection)

        ' 21.08.2010 if Prevention, then disable following controls
        If nType = 1 Then
            ' 03.10.2012
            Me.lbAtopDermatitis.Enabled = False
            ' Type 1 disables the atopy questions, the skin change questions, the contact and
            ' indication frames and the Atropie score, and makes dfJob1To editable.
            Me.coAtopDermatitis.Enabled = False
            Me.lbRhinAllergica.Enabled = False
            Me.coRhinAllergica.Enabled = False
            Me.lbAllerAstma.Enabled = False
            Me.coAllerAstma.Enabled = False

            ' 07.04.2011 Funktionieren noch nicht
            Me.lbAtropie.Enabled = False
            Me.lbAtropie2.Enabled = False
            Me.nuAtropie.Enabled = False
            ' Disabled for type 1 even when WithNorvivexAnamnese enabled it above.
            Me.pbJobNorvivex.Enabled = False

            ' 06.06.2013
            Me.lbChangesSkin1.Enabled = False
            Me.coChangesSkin1.Enabled = False
            Me.lbChangesSkin2.Enabled = False
            Me.coChangesSkin2.Enabled = False
            ' Ende 06.06.2013

            Me.frContact.Enabled = False
            Me.frIndication.Enabled = False

            ' 30.08.2012
            dfJob1To.ReadOnlyField = False
        End If

        ' The fixed lower bound is set before Value so the incoming date can be assigned before
        ' the real limits are known; a dtConsultation earlier than this bound makes the assignment
        ' throw.
        Me.dtpConsultation.MinDate = String2Date("01.01.1970")
        Me.dtpConsultation.Value = dtConsultation

        ' 09.02.2012 Security of invalid date
        Try
            ' A consultation before the allowed minimum is kept: the user is warned and MinDate is
            ' lowered to the consultation date, because the picker cannot hold a Value below
            ' MinDate. Example: minimum 01.01.2015, consultation 10.06.2014 gives a message and
            ' MinDate 10.06.2014. The empty Catch leaves MinDate at 01.01.1970 if anything fails.
            If Date2ISODate(Me.dtpConsultation.Value) < Date2ISODate(dtMinDateOfConsultation) Then
                MessageBox.Show(oLanguage.CT("Untersuchungsdatum") + " " + _
                                Me.dtpConsultation.Value.ToShortDateString + " " + _
                                oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtMinDateOfConsultation.ToShortDateString + " - " + dtMaxDateOfConsultation.ToShortDateString)
                Me.dtpConsultation.MinDate = Me.dtpConsultation.Value
            Else
                Me.dtpConsultation.MinDate = dtMinDateOfConsultation
            End If
        Catch
        End Try

        ' 09.02.2012 Security of invalid date
        Try
            ' Same rule for the upper bound: a consultation after the allowed maximum raises
            ' MaxDate to that date instead of rejecting it, and a failure leaves the default
            ' MaxDate.
            If Date2ISODate(Me.dtpConsultation.Value) > Date2ISODate(dtMaxDateOfConsultation) Then
                MessageBox.Show(oLanguage.CT("Untersuchungsdatum") + " " +
                                Me.dtpConsultation.Value.ToShortDateString + " " +
                                oLanguage.CT("außerhalb des erlaubten Datumbereichs!"), dtMinDateOfConsultation.ToShortDateString + " - " + dtMaxDateOfConsultation.ToShortDateString)
                Me.dtpConsultation.MaxDate = Me.dtpConsultation.Value
            Else
                Me.dtpConsultation.MaxDate = dtMaxDateOfConsultation
            End If
        Catch
        End Try

        Me.lbConsultation.Font = New System.Drawing.Font( _
            Me.lbConsultation.Font.FontFamily, Me.lbConsultation.Font.Size, System.Drawing.FontStyle.Bold, _
            System.Drawing.GraphicsUnit.Point, CType(0, Byte))

        ' 13.04.2012
        Me.dtpConsultation.UserPaint = True
        ' The highlight colour of the self-painted picker depends on the style: DarkRed for the
        ' dark style, Gold for any other.
        If oLanguage.Style = Language.ControlStyle.Dark Then
            Me.dtpConsultation.BackColor = System.Drawing.Color.DarkRed
        Else
            Me.dtpConsultation.BackColor = System.Drawing.Color.Gold
        End If
        ' The picker uses the label's font family and size but in regular weight, while the label
        ' itself was made bold above.
        Me.dtpConsultation.Font = New System.Drawing.Font( _
            Me.lbConsultation.Font.FontFamily, Me.lbConsultation.Font.Size, System.Drawing.FontStyle.Regular, _
            System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ' End 13.04.2012
    End Sub

    ''' <summary>
    ''' Can be called more than once: the combos are filled only on the first call, but the historic
    ''' check runs on every call. bFirstLoad is taken before bStart changes so the gender text is
    ''' appended to the caption only once.
    ''' </summary>
    Public Sub LoadWadAnamnese()
        Dim bFirstLoad As Boolean = Not bStart
        ' Is formula already loaded?
        If bStart = False Then
            ' Runs while bStart is still False, so ChangeText can register obsolete values met
            ' while loading stored answers.
            LoadAnamnese()
            bHasData = True         ' 24.05.2010
            bStart = True           ' 09.11.2011 this workaround is for starting only one time. NewLoadWadAnamnese would start two times!!!
        End If

        ' 15.01.2013
        ' Gibt es neuere Anamnesen? Wenn ja, wird man über diese Dialoge Datum geleitet
        ' und hier angezeigte werden historisch gezeigt
        Dim nYearsOld As Integer
        ' YearsOld defaults to 2; zero or a negative value turns the historic check off and leaves
        ' bHistoric as it was.
        If oOptions.ContainsKey("YearsOld") Then
            nYearsOld = Convert.ToInt32(oOptions.Item("YearsOld"))
        Else
            nYearsOld = 2
        End If

        If nYearsOld > 0 Then
            ' Example with YearsOld 2: a consultation two years and one day before now is
            ' historic, one made a year ago is not.
            If Now.AddYears(-1 * nYearsOld) > dtpConsultation.Value Then
                ' bHistoric is also handed to the NORVIVEX dialog, so it must be set before
                ' pbJobNorvivex can be clicked.
                bHistoric = True
                ' Every input is disabled for a historic record; the Else branch only clears the
                ' flag and does not turn these controls back on.
                coJob1.Enabled = False
                coJob2.Enabled = False
                coJob1Text.Enabled = False
                coJob2Text.Enabled = False
                coAtopDermatitis.Enabled = False
                coRhinAllergica.Enabled = False
                coAllerAstma.Enabled = False
                coChangesSkin1.Enabled = False
                coChangesSkin2.Enabled = False
                coContact1.Enabled = False
                coContact2.Enabled = False
                coContact3.Enabled = False
                coContact1Text.Enabled = False
                coContact2Text.Enabled = False
                coContact3Text.Enabled = False
                coIndication.Enabled = False
                coIndicationText.Enabled = False
                pbJob2.Enabled = False
                pbJob1.Enabled = False
                dfJob2From.Enabled = False
                dfJob2To.Enabled = False
                dfJob1From.Enabled = False
                dfJob1To.Enabled = False
                nuAtropie.Enabled = False
                dtpConsultation.UserPaint = False
                dtpConsultation.Enabled = False         ' ComboBox sollte auch als Read-Only angezeigt werden

                dfEditor.Enabled = False                ' Editor ist rein "Unbeweglich"
            Else
                bHistoric = False
            End If
        End If

        ' 05.08.2015
        If bFirstLoad Then
            ' The HFG option only picks the third argument of GetGenderString; the result is
            ' appended after a space.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                ' The gender text is appended to frJob.Text only on the first call, like the load
                ' step above, which is guarded by bStart.
                frJob.Text += " " + WadFunctions.GetGenderString(tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
            Else
                frJob.Text += " " + WadFunctions.GetGenderString(tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills each number combo and its text combo from the same category so their item lists line
    ''' up, and does this before PopulateAnamnese so loaded answers and defaults can match existing
    ''' items.
    ''' </summary>
    Private Sub LoadAnamnese()
        Dim asSelection() As String

        ' Jobs
        asSelection = PopulateSelection("17", False)

        coJob1.Items.AddRange(asSelection)
        coJob2.Items.AddRange(asSelection)

        asSelection = PopulateSelectionText("17", False)

        coJob1Text.Items.AddRange(asSelection)
        coJob2Text.Items.AddRange(asSelection)

        ' Fill the first selection box with the right entries
        asSelection = PopulateSelectionText("104", True)

        ' The five questions share the category 104 text list and have no number combo.
        coAtopDermatitis.Items.AddRange(asSelection)
        coRhinAllergica.Items.AddRange(asSelection)
        coAllerAstma.Items.AddRange(asSelection)
        coChangesSkin1.Items.AddRange(asSelection)
        coChangesSkin2.Items.AddRange(asSelection)
        ' End

        ' 18.02.2011
        asSelection = PopulateSelection("11", True)

        coContact1.Items.AddRange(asSelection)
        coContact2.Items.AddRange(asSelection)
        coContact3.Items.AddRange(asSelection)

        asSelection = PopulateSelectionText("11", True)

        coContact1Text.Items.AddRange(asSelection)
        coContact2Text.Items.AddRange(asSelection)
        coContact3Text.Items.AddRange(asSelection)
        ' Ende 18.02.2011

        asSelection = PopulateSelection("14", True)

        coIndication.Items.AddRange(asSelection)

        asSelection = PopulateSelectionText("14", False)

        coIndicationText.Items.AddRange(asSelection)
        ' Fill in the antwort. Anamnese 
        If PopulateAnamnese() = False Then
            Dim sDefaultText As String = ChangeText("3", "104")

            coAtopDermatitis.Text = sDefaultText
            coRhinAllergica.Text = sDefaultText
            coAllerAstma.Text = sDefaultText

            ' 05.08.2015
            coChangesSkin1.Text = sDefaultText
            coChangesSkin2.Text = sDefaultText

            coContact1.SelectedIndex = 0
            coContact2.SelectedIndex = 0
            coContact3.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' This WadJob.ShowDialog returns a list: item 0 goes to the number combo, item 1 to the text
    ''' combo. The empty Catch ignores a short or missing list; if only item 1 is missing, coJob1 is
    ''' already changed and coJob1Text keeps its old text.
    ''' </summary>
    Private Sub pbJob1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbJob1.Click
        ' Open WadJob Form
        Using oForm As New WadJob(tConnection, oOptions, bExtendedGender)
            Dim erg As List(Of String) = oForm.ShowDialog()
            Try
                coJob1.Text = erg(0).ToString
                coJob1Text.Text = erg(1).ToString
            Catch             ' 10.02.2012
                ' Overflow oder Index ausserhalb des bereiches vom array
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Same as pbJob1_Click, but writes into the second job pair.
    ''' </summary>
    Private Sub pbJob2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbJob2.Click
        ' Open WadJob Form
        Using oForm As New WadJob(tConnection, oOptions, bExtendedGender)
            Dim erg As List(Of String) = oForm.ShowDialog()
            Try
                coJob2.Text = erg(0).ToString
                coJob2Text.Text = erg(1).ToString
            Catch               ' 10.02.2012
                ' Overflow oder Index ausserhalb des bereiches vom array
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Passes the current job texts and bHistoric; nothing from the dialog is read back here.
    ''' </summary>
    Private Sub pbJobNorvivex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbJobNorvivex.Click
        ' Open WadJobNorvivexForm
        Using oForm As WadJobNorvivex = New WadJobNorvivex(tConnection, oOptions, sCase, True, coJob1.Text, coJob2.Text, bHistoric, bExtendedGender)
            oForm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Reverse lookup: returns the catvalue stored for a displayed text in the current language, or
    ''' "" for blank text, no match or a failed query. Single quotes are doubled so a text such as
    ''' O'Neil stays inside the SQL string literal.
    ''' </summary>
    Private Function ChangeNumber(ByVal sText As String, ByVal sCatId As String) As String
        ' Schreiben, die Antwort. Anamnese
        If String.IsNullOrWhiteSpace(sText) Then
            Return ""
        Else
            ' 20.02.2013
            ' Hier ist beim Katid = 17 nur aktuelle Jobs, historisch wir sowieso wirkungslos, denn bei ""Datenimport"
            ' wird kein Job eingetragen, nur Moststly Post
            Dim sSelect As String
            ' For category 17 with bObsolete False only rows outside catgroupid 9999 count as
            ' current jobs; any other category, or bObsolete True, searches every row.
            If sCatId = "17" AndAlso bObsolete = False Then     ' 20.02.2013 Aktuellen Job
                sSelect = "SELECT catvalue FROM tblSelectionCat WHERE catid = " + sCatId + " AND LangID = " + sLanguageId + _
                          " AND cattext = '" + sText.Replace("'", "''") + "' AND catgroupid <> 9999 "
            Else
                sSelect = "SELECT catvalue FROM tblSelectionCat WHERE catid = " + sCatId + " AND LangID = " + sLanguageId + _
                          " AND cattext = '" + sText.Replace("'", "''") + "' "
            End If

            ' Ende 20.02.2013    ' Read Database
            Using oTable As New Database(tConnection, "tblSelectionCat")
                ' A non-blank result from SqlDataSet is treated as failure; otherwise the first
                ' column of the first row is returned trimmed.
                If String.IsNullOrWhiteSpace(oTable.SqlDataSet(sSelect)) AndAlso oTable.DataRowCount > 0 Then
                    Dim sResult() As String = Nothing
                    oTable.GetDataRow(sResult, 0)
                    Return sResult(0).Trim
                Else
                    Return ""
                End If
            End Using
        End If

    End Function

    ''' <summary>
    ''' Turns a stored number into its display text for one category, returning "" for a blank
    ''' number or an unknown value.
    ''' </summary>
    Private Function ChangeText(ByVal sNumber As String, ByVal sCatId As String) As String
        ' Lesen, die Antwort. Anamnese 
        If String.IsNullOrWhiteSpace(sNumber) Then
            Return ""
        Else
            Select Case sCatId
                Case "17"
                    ' Beruf usw.
                    ' 30.08.2011
                    If dic17.ContainsKey(sNumber) Then
                        Return dic17.Item(sNumber)
                    Else
                        ' 09.11.2011 Temporary inbetween (previous line?) or something other
                        If bStart = False Then
                            ' Only during the first load is an unknown job number looked up with
                            ' GetObsoleteValue; if a text is found, it is added to dic17 and
                            ' appended to both number and text job combos so the stored answer can
                            ' be shown. After the first load, unknown numbers give "".
                            Dim sObsoleteValue As String = GetObsoleteValue(sCatId, sNumber)
                            If Not sObsoleteValue Is Nothing Then
                                dic17.Add(sNumber.Trim, sObsoleteValue.Trim)
                                coJob1.Items.Add(sNumber.Trim)
                                coJob2.Items.Add(sNumber.Trim)
                                coJob1Text.Items.Add(sObsoleteValue.Trim)
                                coJob2Text.Items.Add(sObsoleteValue.Trim)
                                Return dic17.Item(sNumber)
                                ' Ende 09.11.2011
                            End If
                            Return ""
                        Else
                            Return ""
                        End If
                    End If
                ' Categories 104 and 14 are answered from their dictionaries only, with no
                ' obsolete fallback.
                Case "104"
                    ' Tri/...
                    ' 30.08.2011
                    If dic104.ContainsKey(sNumber) Then
                        Return dic104.Item(sNumber)
                    Else
                        Return ""
                    End If
                Case "11"
                    ' Contact
                    ' 30.08.2011
                    If dic11.ContainsKey(sNumber) Then
                        Return dic11.Item(sNumber)
                    Else
                        ' 09.11.2011 Temporary inbetween (previous line?) or something other
                        If bStart = False Then
                            ' Same obsolete handling as category 17, but the entry is added to all
                            ' three contact number combos and all three contact text combos.
                            Dim sObsoleteValue As String = GetObsoleteValue(sCatId, sNumber)
                            If Not sObsoleteValue Is Nothing Then
                                dic11.Add(sNumber.Trim, sObsoleteValue.Trim)
                                coContact1.Items.Add(sNumber.Trim)
                                coContact2.Items.Add(sNumber.Trim)
                                coContact3.Items.Add(sNumber.Trim)
                                coContact1Text.Items.Add(sObsoleteValue.Trim)
                                coContact2Text.Items.Add(sObsoleteValue.Trim)
                                coContact3Text.Items.Add(sObsoleteValue.Trim)
                                Return dic11.Item(sNumber)
                                ' Ende 09.11.2011
                            End If
                            Return ""
                        Else
                            Return ""
                        End If
                    End If
                Case "14"
                    ' Familie Antwort. Anamnese
                    ' 30.08.2011
                    If dic14.ContainsKey(sNumber) Then
                        Return dic14.Item(sNumber)
                    Else
                        Return ""
                    End If
                Case Else
                    ' Any other category is read from tblSelectionCat; sNumber must parse as Long,
                    ' so "12" queries catvalue = 12 while "abc" returns "" without a query.
                    Dim nValue As Long
                    If Not Long.TryParse(sNumber, nValue) Then
                        Return ""
                    End If

                    Dim sSelect As String

                    sSelect = "SELECT cattext FROM tblSelectionCat WHERE catid = " + sCatId + _
                        " AND LangID = " + sLanguageId + " AND catvalue = " + sNumber

                    ' Read Database
                    Using oTable As New Database(tConnection, "tblSelectionCat")                    ' -->> 02.11.2010                    
                        ' Same success test as in ChangeNumber: blank SqlDataSet result and at
                        ' least one row, first column trimmed.
                        If String.IsNullOrWhiteSpace(oTable.SqlDataSet(sSelect)) AndAlso oTable.DataRowCount > 0 Then
                            Dim sResult() As String = Nothing
                            oTable.GetDataRow(sResult, 0)
                            Return sResult(0).Trim
                        Else
                            Return ""
                        End If
                    End Using
            End Select
        End If
    End Function

End Class
