Imports System.ComponentModel

''' <summary>
''' Relevance rating of the case: one row per substance with a positive reaction. Catalog
''' substances are rated in tblBewert (by substanceid), substances of patient blocks in
''' tblPatBewert (by blockid and position); the description is a free text (kltx_rel_id).
''' </summary>
Public Class WadRelevance

    ''' <summary>Context of the relevance descriptions in tblFreeTextContext.</summary>
    Private Const sTextContext As String = "2"

    ' Columns of tblReaction.
    Private Const nColSubstance As Integer = 0
    ''' <summary>
    ''' Cell indexes follow the order PopulateData adds the columns: the two text columns, the
    ''' relevance and contact combo columns, the description, then the six hidden key columns.
    ''' Adding or reordering columns there means changing these numbers as well.
    ''' </summary>
    Private Const nColTestart As Integer = 1
    Private Const nColRelevance As Integer = 2
    Private Const nColContact As Integer = 3
    Private Const nColDescription As Integer = 4
    Private Const nColUtype As Integer = 5
    Private Const nColSubstanceId As Integer = 6
    Private Const nColBlockId As Integer = 7
    Private Const nColPosition As Integer = 8
    Private Const nColKltxId As Integer = 9
    Private Const nColTestartId As Integer = 10

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private oLogging As WadLogging
    ''' <summary>
    ''' Holds the case id as returned by SqlNumber. It is concatenated as it stands into every
    ''' query, delete and insert below.
    ''' </summary>
    Private sCase As String
    ''' <summary>
    ''' Used as LangID in the catalog queries and the reaction and test type joins; the "language"
    ''' option overrides it.
    ''' </summary>
    Private sLanguageId As String = "2001"
    Private oOptions As New Dictionary(Of String, Object)
    Private bNorvivex As Boolean
    Private dtConsultation As Date
    ''' <summary>
    ''' Set by the first LoadWadRelevance. It keeps PopulateData from running again and makes
    ''' SaveRelevance return True without touching the database before the grid was ever filled.
    ''' </summary>
    Private bStart As Boolean = False
    Private oAlternatingRowsColor As Color

    ''' <summary>Catalog text to id: relevance (tblRelevanceCat) and contact (tblSelectionCat catid 11).</summary>
    Private dicRelevance As New Dictionary(Of String, String)
    ''' <summary>
    ''' Keys are the texts offered in the combo columns, values the catalog ids. When a text repeats
    ''' in the catalog, only the id seen first in the query's sort order is kept.
    ''' </summary>
    Private dicContact As New Dictionary(Of String, String)

    ''' <summary>
    ''' Hidden from designer serialization, so the designer never writes a value for it into the
    ''' form code. It is False after construction and True after the first load.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property TabOpen() As Boolean

    Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal oOptions As Dictionary(Of String, Object),
            ByVal bNorvivex As Boolean, ByVal dtConsultation As Date)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.ZoomFactor = nZoomFactor
        oLanguage.FormChangeLanguage(Me, "")

        ' With no options passed, the field keeps its own empty dictionary, so the later
        ' ContainsKey calls still work.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("language") Then sLanguageId = oOptions("language").ToString
            Me.oOptions = oOptions
        End If
        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds an ARGB integer. With no option, the pale yellow below is used.
            oAlternatingRowsColor = Color.FromArgb(CType(Me.oOptions.Item("AlternatingRowsColor"), System.Int32))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        Me.tConnection = tConnection
        Me.sCase = SqlNumber(sCase)
        Me.bNorvivex = bNorvivex
        Me.dtConsultation = dtConsultation
        oLogging = New WadLogging(tConnection)
        TabOpen = False

    End Sub

    ''' <summary>Loads the rows on the first call; later calls keep what the user entered.</summary>
    Public Sub LoadWadRelevance()

        If Not bStart Then
            PopulateData()
            TabOpen = True
            bStart = True
        End If

        ' The lock is checked on every call, and nothing here sets it back. With the default of 2
        ' years, a consultation three years ago lies before Now minus 2 years, so the grid becomes
        ' read-only. A value of 0 or less turns the lock off.
        Dim nYearOld As Integer = 2
        If oOptions.ContainsKey("YearsOld") Then nYearOld = Convert.ToInt32(oOptions("YearsOld"))
        If nYearOld > 0 AndAlso DateTime.Now.AddYears(-1 * nYearOld) > dtConsultation Then
            tblReaction.ReadOnly = True
        End If

    End Sub

    Private Sub PopulateData()

        Dim sData() As String = Nothing
        Dim sSql As String
        Dim sLang As String = SqlNumber(sLanguageId)

        tblReaction.Columns.Clear()
        tblReaction.Rows.Clear()

        If bNorvivex Then
            tblReaction.Columns.Add("substancename", oLanguage.CT("Substanzname"))
        Else
            tblReaction.Columns.Add("substancename", oLanguage.CT("Name"))
        End If
        tblReaction.Columns.Add("testart_def", oLanguage.CT("Testart"))

        ' Relevance and contact are combo columns filled from the catalogs. The blank first item
        ' lets the user clear a choice, which SaveRelevance stores as id 0.
        Dim oRelevance As New DataGridViewComboBoxColumn
        Dim oContact As New DataGridViewComboBoxColumn
        oRelevance.Name = "relevance_def"
        oRelevance.HeaderText = oLanguage.CT("Relevanz")
        oContact.Name = "cattext"
        oContact.HeaderText = oLanguage.CT("Kontaktstoff")
        oRelevance.Items.Add("")
        oContact.Items.Add("")

        dicRelevance.Clear()
        dicContact.Clear()
        Using oDb As New Database(tConnection, "tblRelevanceCat")
            oDb.SqlDataSet("SELECT relevanceid, relevance_def FROM tblRelevanceCat WHERE LangID = " & sLang & " ORDER BY relevanceid ")
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                ' The dictionary is keyed by text, so a repeated text is skipped rather than
                ' making Add throw.
                If Not dicRelevance.ContainsKey(sData(1)) Then
                    dicRelevance.Add(sData(1), sData(0))
                    oRelevance.Items.Add(sData(1))
                End If
            Next
            ' The same Database object is reused, so its first result is cleared before the
            ' contact catalog is read.
            oDb.ClearDataSet()
            oDb.SqlDataSet("SELECT catvalue, cattext FROM tblSelectionCat WHERE catid = 11 AND LangID = " & sLang & " ORDER BY catvalue ")
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                If Not dicContact.ContainsKey(sData(1)) Then
                    dicContact.Add(sData(1), sData(0))
                    oContact.Items.Add(sData(1))
                End If
            Next
        End Using

        ' Without a drop-down button the combo cells look like plain text until the user edits
        ' them.
        oRelevance.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        oContact.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing
        tblReaction.Columns.Add(oRelevance)
        tblReaction.Columns.Add(oContact)

        tblReaction.Columns.Add("description", oLanguage.CT("Beschreibung"))
        For Each sName As String In {"utype", "substanceid", "blockid", "position", "kltx_rel_id", "testartid"}
            ' Columns.Add returns the new column's index. These hidden columns carry the keys that
            ' PopulateRatings and SaveRelevance need, and their order must match nColUtype to
            ' nColTestartId.
            tblReaction.Columns(tblReaction.Columns.Add(sName, sName)).Visible = False
        Next
        ' Only relevance, contact and description stay editable.
        tblReaction.Columns(nColSubstance).ReadOnly = True
        tblReaction.Columns(nColTestart).ReadOnly = True
        tblReaction.Columns(nColSubstance).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        tblReaction.Columns(nColTestart).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        tblReaction.Columns(nColRelevance).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        tblReaction.Columns(nColDescription).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        tblReaction.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

        ' Catalog substances with a positive reaction (utype 1), one row per substance.
        sSql = "SELECT DISTINCT tblSubstance.substancename, tblTestartCat.testart_def, tblTestsubst.substanceid, tblReaction.blockid, tblReaction.[position], tblBlock.testartid "
        ' Only reactions whose catalog entry has positive > 0 are taken. Test types with
        ' RelevanceID -100 are left out, while a block whose test type has no catalog row (NULL
        ' from the LEFT JOIN) is kept. Sorting by name, block and position decides which
        ' occurrence AddRows keeps.
        sSql &= "FROM ((((((tblReaction INNER JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.positive > 0 AND tblReactionCat.LangID = " & sLang & ")) "
        sSql &= "INNER JOIN tblBlock ON (tblReaction.blockid = tblBlock.blockid)) "
        sSql &= "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " & sLang & ")) "
        sSql &= "INNER JOIN tblBlocksubst ON (tblReaction.blockid = tblBlocksubst.blockid AND tblReaction.[position] = tblBlocksubst.[position])) "
        sSql &= "INNER JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        sSql &= "INNER JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
        sSql &= "WHERE tblReaction.fallid = " & sCase & " AND (tblTestartCat.RelevanceID <> -100 OR tblTestartCat.RelevanceID IS NULL) "
        sSql &= "ORDER BY tblSubstance.substancename, tblReaction.blockid, tblReaction.[position] "
        AddRows(sSql, "1")

        ' Substances of patient blocks with a positive reaction (utype 2).
        sSql = "SELECT DISTINCT tblPatblocksubst.esubst_name, tblTestartCat.testart_def, -999, tblReaction.blockid, tblReaction.[position], tblPatBlock.testartid "
        ' -999 only fills the substanceid slot, since patient block substances have no catalog id;
        ' AddRows keys them by their trimmed name. tblPatBlock is also matched on fallid.
        sSql &= "FROM ((((tblReaction INNER JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.positive > 0 AND tblReactionCat.LangID = " & sLang & ")) "
        sSql &= "INNER JOIN tblPatBlock ON (tblReaction.blockid = tblPatBlock.blockid AND tblReaction.fallid = tblPatBlock.fallid)) "
        sSql &= "LEFT JOIN tblTestartCat ON (tblPatBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " & sLang & ")) "
        sSql &= "INNER JOIN tblPatblocksubst ON (tblReaction.blockid = tblPatblocksubst.blockid AND tblReaction.[position] = tblPatblocksubst.[position])) "
        sSql &= "WHERE tblReaction.fallid = " & sCase & " AND (tblTestartCat.RelevanceID <> -100 OR tblTestartCat.RelevanceID IS NULL) "
        sSql &= "ORDER BY tblPatblocksubst.esubst_name, tblReaction.blockid, tblReaction.[position] "
        AddRows(sSql, "2")

        ' Ratings are filled in only after both kinds of rows exist, because it walks every grid
        ' row.
        PopulateRatings()

        tblReaction.ClearSelection()

    End Sub

    ''' <summary>
    ''' Appends one row per new key. The key is the utype plus the substance id for catalog rows, or
    ''' the trimmed name for patient block rows.
    ''' </summary>
    Private Sub AddRows(ByVal sSql As String, ByVal sUtype As String)

        Dim sData() As String = Nothing
        Dim lstSeen As New List(Of String)

        ' Keys of rows already in the grid are loaded first, so a second call never repeats a
        ' substance. The utype prefix keeps catalog ids and patient names apart.
        For Each oRow As DataGridViewRow In tblReaction.Rows
            lstSeen.Add(oRow.Cells(nColUtype).Value.ToString & "|" & oRow.Cells(nColSubstanceId).Value.ToString)
        Next

        Using oDb As New Database(tConnection, "tblReaction")
            oDb.SqlDataSet(sSql)
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                ' A catalog substance tested in several blocks is rated once; patient block
                ' substances once per name.
                Dim sKey As String = sUtype & "|" & If(sUtype = "1", sData(2), sData(0).Trim)
                ' Example: substance 42 reacting in blocks 3 and 5 yields "1|42" twice. Only the
                ' first row, block 3 in the query's order, gets a grid row, and its block and
                ' position are the ones kept.
                If lstSeen.Contains(sKey) Then Continue For
                lstSeen.Add(sKey)
                Dim nRow As Integer = tblReaction.Rows.Add()
                With tblReaction.Rows(nRow)
                    .Cells(nColSubstance).Value = sData(0)
                    .Cells(nColTestart).Value = sData(1)
                    ' Cells start as empty strings rather than Nothing. The empty string matches
                    ' the blank combo item and is overwritten only when a stored rating exists.
                    .Cells(nColRelevance).Value = ""
                    .Cells(nColContact).Value = ""
                    .Cells(nColDescription).Value = ""
                    .Cells(nColUtype).Value = sUtype
                    ' For patient block rows this hidden "substanceid" holds the trimmed name.
                    ' Their ratings are looked up and saved by block and position instead.
                    .Cells(nColSubstanceId).Value = If(sUtype = "1", sData(2), sData(0).Trim)
                    .Cells(nColBlockId).Value = sData(3)
                    .Cells(nColPosition).Value = sData(4)
                    ' An empty id means no description text yet. SaveRelevance replaces it with
                    ' the id of the saved text or with 0.
                    .Cells(nColKltxId).Value = ""
                    .Cells(nColTestartId).Value = sData(5)
                End With
            Next
        End Using

    End Sub

    ''' <summary>Fills relevance, contact and description from the stored ratings.</summary>
    Private Sub PopulateRatings()

        Dim sData() As String = Nothing

        Using oDb As New Database(tConnection, "tblBewert")
            For Each oRow As DataGridViewRow In tblReaction.Rows
                ' The one Database object is reused for every row, so each row's lookup starts
                ' from a cleared result.
                oDb.ClearDataSet()
                If oRow.Cells(nColUtype).Value.ToString = "1" Then
                    ' Catalog ratings are matched by case and substance only, so one rating covers
                    ' the substance in every block where it reacted.
                    oDb.SqlDataSet("SELECT relevanceid, contactid, kltx_rel_id FROM tblBewert WHERE fallid = " & sCase &
                                   " AND substanceid = " & SqlNumber(oRow.Cells(nColSubstanceId).Value.ToString) & " ")
                Else
                    oDb.SqlDataSet("SELECT relevanceid, contactid, kltx_rel_id FROM tblPatBewert WHERE fallid = " & sCase &
                                   " AND blockid = " & SqlNumber(oRow.Cells(nColBlockId).Value.ToString) &
                                   " AND [position] = " & SqlNumber(oRow.Cells(nColPosition).Value.ToString) & " ")
                End If
                ' With no stored rating the row keeps its empty defaults. Otherwise only the first
                ' returned row is used.
                If oDb.DataRowCount = 0 Then Continue For
                oDb.GetDataRow(sData, 0)

                ' A stored id missing from the catalog, such as the 0 written for no choice, gives
                ' "" and so shows the blank item.
                oRow.Cells(nColRelevance).Value = FindText(dicRelevance, sData(0))
                oRow.Cells(nColContact).Value = FindText(dicContact, sData(1))
                oRow.Cells(nColKltxId).Value = sData(2)
                Dim oText As New WadFreeTextS(tConnection, oOptions)
                oText.LoadText(sData(2))
                oRow.Cells(nColDescription).Value = oText.GetText
            Next
        End Using

    End Sub

    ''' <summary>
    ''' Reverse lookup by linear search: it returns the first text whose id equals sId, or "" when
    ''' none does.
    ''' </summary>
    Private Shared Function FindText(ByVal dicCat As Dictionary(Of String, String), ByVal sId As String) As String
        For Each oPair As KeyValuePair(Of String, String) In dicCat
            If oPair.Value = sId Then Return oPair.Key
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Writes the ratings of all rows; a row without relevance, contact and description has its
    ''' rating removed. Returns True when everything was saved.
    ''' </summary>
    Public Function SaveRelevance() As Boolean

        If Not bStart Then Return True

        Dim sError As String = ""
        ' When the "HFG" option is set, each delete and insert statement is also passed to
        ' oLogging.
        Dim bHFG As Boolean = oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG"))
        Dim sWhere As String
        Dim sTable As String

        ' Commits a cell still being edited, so the loop reads its new value.
        tblReaction.EndEdit()

        Using oDb As New Database(tConnection, "tblBewert")
            For Each oRow As DataGridViewRow In tblReaction.Rows

                ' If(value, "") turns empty cells (Nothing) into "", so ToString cannot fail.
                Dim sRelevance As String = If(oRow.Cells(nColRelevance).Value, "").ToString
                Dim sContact As String = If(oRow.Cells(nColContact).Value, "").ToString
                ' Trailing blanks are trimmed, so a description of spaces alone counts as empty.
                Dim sText As String = If(oRow.Cells(nColDescription).Value, "").ToString.TrimEnd
                Dim sKltxId As String = If(oRow.Cells(nColKltxId).Value, "").ToString
                Dim bUtype1 As Boolean = oRow.Cells(nColUtype).Value.ToString = "1"

                If bUtype1 Then
                    sTable = "tblBewert"
                    sWhere = "WHERE fallid = " & sCase & " AND substanceid = " & SqlNumber(oRow.Cells(nColSubstanceId).Value.ToString) & " "
                Else
                    sTable = "tblPatBewert"
                    sWhere = "WHERE fallid = " & sCase & " AND blockid = " & SqlNumber(oRow.Cells(nColBlockId).Value.ToString) &
                             " AND [position] = " & SqlNumber(oRow.Cells(nColPosition).Value.ToString) & " "
                End If

                If bHFG Then oLogging.WriteLog("DELETE FROM " & sTable & " " & sWhere, "")
                ' Every row's stored rating is deleted first and then rewritten if anything is
                ' left. Each error text is appended to sError.
                sError &= oDb.ExecuteSql("DELETE FROM " & sTable & " " & sWhere)

                ' A row with no catalog relevance, no catalog contact and no description ends
                ' here, so its rating stays deleted.
                If Not dicRelevance.ContainsKey(sRelevance) AndAlso Not dicContact.ContainsKey(sContact) AndAlso sText = "" Then
                    Continue For
                End If

                ' The description is kept as a free text of the case; an empty one keeps id 0.
                Dim nKltxId As Long
                ' The free text is saved when there is text, or when the row already has a
                ' positive id, so clearing a description also updates the existing text. The code
                ' counts a True result of SaveText as an error.
                If sText <> "" OrElse (Long.TryParse(sKltxId, nKltxId) AndAlso nKltxId > 0) Then
                    Dim oText As New WadFreeTextS(tConnection, oOptions)
                    If oText.SaveText(sCase, sTextContext, sKltxId, sText) Then sError &= "tblFreeText "
                    ' The id is written back to the hidden cell, so the next save reuses the same
                    ' text instead of adding another.
                    sKltxId = oText.GetKltxId
                    oRow.Cells(nColKltxId).Value = sKltxId
                End If
                ' Example: no text and an empty id skip the block above, TryParse fails here, and
                ' kltx_rel_id is stored as 0.
                If Not Long.TryParse(sKltxId, nKltxId) Then sKltxId = "0"

                ' The table is set per row, because catalog rows and patient block rows go to
                ' different tables.
                oDb.DataTableName = sTable
                oDb.ClearValues()
                oDb.AddValue("fallid", sCase)
                If bUtype1 Then
                    oDb.AddValue("substanceid", SqlNumber(oRow.Cells(nColSubstanceId).Value.ToString))
                Else
                    oDb.AddValue("blockid", SqlNumber(oRow.Cells(nColBlockId).Value.ToString))
                    oDb.AddValue("[position]", SqlNumber(oRow.Cells(nColPosition).Value.ToString))
                End If
                oDb.AddValue("testartid", oRow.Cells(nColTestartId).Value.ToString, True, True)
                ' A text that is not in the catalog is stored as 0, the same as the blank item.
                oDb.AddValue("relevanceid", If(dicRelevance.ContainsKey(sRelevance), dicRelevance(sRelevance), "0"))
                oDb.AddValue("contactid", If(dicContact.ContainsKey(sContact), dicContact(sContact), "0"))
                oDb.AddValue("kltx_rel_id", SqlNumber(sKltxId))
                If bHFG Then oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
                sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)
            Next
        End Using

        ' True only when every delete, insert and text save added nothing but whitespace to
        ' sError.
        Return String.IsNullOrWhiteSpace(sError)

    End Function

    ''' <summary>
    ''' Handling the event, even with an empty body, keeps the grid from showing its default data
    ''' error dialog, for example for a cell value the combo items lack.
    ''' </summary>
    Private Sub tblReaction_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblReaction.DataError

    End Sub

    Private Sub WadRelevance_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        oLanguage?.Dispose()
    End Sub

End Class
