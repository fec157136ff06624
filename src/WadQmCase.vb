' Checks one case for completeness and shows the result for each required item as an OK, warning
' or error picture, plus a "fehlt" text when a value is missing. The constructor reads the options
' and runs CaseValidation, which queries the database item by item and binds tblTimeId (blocks
' with their reading counts) and tblRelevance (positive substances still without a relevance
' rating). Load and RefreshData then put a button column back at index 2 of both grids and call
' CaseValidation2, which tints each block row in tblTimeId by the days on which it was read. The
' order matters: CaseValidation removes the button columns before rebinding, and CaseValidation2
' finds rows by the block number in column 0, so it must run after binding. The buttons and grid
' button cells hand off to the shared WadCase object, and ProcessCmdKey adds help, screenshot and
' option-driven keys.
Imports System.Drawing.Printing
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp
Imports System.Reflection
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports Controls1

''' <summary>
''' Dialog for one case. The same instance is revalidated through RefreshData instead of being
''' recreated.
''' </summary>
Public Class WadQmCase
    ' Sprache / Language
    Private oLanguage As Language = New Language()
    ''' <summary>
    ''' Replaced by the connection passed to the constructor; every query in this form goes through
    ''' it.
    ''' </summary>
    Private tConnection As DB_Connection = New DB_Connection()
    ''' <summary>
    ''' Kept as an empty dictionary when the caller passes Nothing, so the ContainsKey calls in the
    ''' constructor still work. ProcessCmdKey reads Home, Ende and TabReturn from it.
    ''' </summary>
    Private oOptions As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
    Private sLanguageId As String
    Private oAlternatingRowsColor As System.Drawing.Color
    ''' <summary>
    ''' Selects the Norvivex case table instead of the ALDATRA one in every query. It also changes
    ''' where the contact button navigates. The constructor always overwrites this initial value.
    ''' </summary>
    Private bNorvivex As Boolean = True

    Private nStyle As Integer = 0
    Private bStart As Boolean = True
    ''' <summary>
    ''' Case id as given by the caller. An empty value makes Load and RefreshData skip grid setup,
    ''' and a non-numeric value makes CaseIdSql return Nothing, which skips both validations.
    ''' </summary>
    Private sActualCase As String = ""
    Private dicNotIn As Dictionary(Of String, String) = New Dictionary(Of String, String)
    ''' <summary>
    ''' Receives every navigation request from the buttons and grid cells, with this form passed as
    ''' the owner.
    ''' </summary>
    Private oWadCase As WadCase
    Private sEmptyMessageStore As String


    ''' <summary>
    ''' Patientendaten anzeigen
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sActualCase As String, ByRef oWadCase As WadCase)

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
        Me.oWadCase = oWadCase
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        If Not oOptions Is Nothing Then
            ' The Style value goes to the language object as given and is also converted to an
            ' integer. Convert.ToInt32 throws if the value is not numeric.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions.Item("Style")
                nStyle = System.Convert.ToInt32(oOptions.Item("Style"))
            End If
            Me.oOptions = oOptions
        End If
        ' Runs before the case id is appended to the caption below.
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.sActualCase = sActualCase
        ' Defaults when an option is absent: language id 2001, NORVIVEX off (overriding the
        ' field's True initializer), and a pale yellow alternating row colour.
        If Me.oOptions.ContainsKey("language") Then
            sLanguageId = Me.oOptions.Item("language").ToString
        Else
            sLanguageId = "2001"
        End If
        If Me.oOptions.ContainsKey("NORVIVEX") Then
            ' The stored object is converted to Boolean implicitly, so a string such as "True"
            ' also works.
            bNorvivex = Me.oOptions.Item("NORVIVEX")
        Else
            bNorvivex = False
        End If

        Me.Text = Me.Text & " " & sActualCase

        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The stored value is taken as one packed ARGB integer.
            oAlternatingRowsColor = System.Drawing.Color.FromArgb(Me.oOptions.Item("AlternatingRowsColor"))
        Else
            ' This three-argument overload gives full opacity.
            oAlternatingRowsColor = System.Drawing.Color.FromArgb(254, 254, 216)
        End If
        tblRelevance.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
        ' Runs before the form loads. At this point the grids have no button columns yet, so only
        ' the data columns get bound.
        CaseValidation()

    End Sub

    Private Sub WadQmCase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Pinning both limits to the current size stops the user from resizing the dialog.
        MaximumSize = Size
        MinimumSize = Size

        If Not String.IsNullOrEmpty(sActualCase) Then
            Try

                ' Same setup as in RefreshData. Both must leave the button at index 2, because the
                ' CellPainting and CellClick handlers test for column 2.
                Using objButtonColumn = New DataGridViewButtonColumn()
                    objButtonColumn.HeaderText = ""
                    objButtonColumn.Text = ""
                    objButtonColumn.Name = "OpenReaction"
                    objButtonColumn.ReadOnly = False
                    ' The lookup by name keeps a repeated call from adding a second button column.
                    If Me.tblTimeId.Columns("OpenReaction") Is Nothing Then
                        ' Index 2 places the button after the two query columns, block number and
                        ' reading count. If the grid has fewer than two columns, Insert throws and
                        ' the empty Catch silently skips the rest of this block.
                        Me.tblTimeId.Columns.Insert(2, objButtonColumn)
                    End If
                End Using

                tblTimeId.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                tblTimeId.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                tblTimeId.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                tblTimeId.Columns(0).Width = 60
                ' Matching the width to the header height keeps the button cell roughly square for
                ' the icon, which is sized from the cell height.
                tblTimeId.Columns(2).Width = tblTimeId.ColumnHeadersHeight
                tblTimeId.ClearSelection()
            Catch
            End Try

            Try
                Using objButtonColumnRelevance = New DataGridViewButtonColumn()
                    objButtonColumnRelevance.HeaderText = ""
                    objButtonColumnRelevance.Text = ""
                    objButtonColumnRelevance.Name = "OpenRelevance"
                    objButtonColumnRelevance.ReadOnly = False
                    If Me.tblRelevance.Columns("OpenRelevance") Is Nothing Then
                        ' The query columns here are block number and substance. The substance
                        ' column at index 1 is what tblRelevance_CellClick passes on.
                        Me.tblRelevance.Columns.Insert(2, objButtonColumnRelevance)
                    End If
                End Using

                tblRelevance.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                tblRelevance.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                tblRelevance.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                tblRelevance.Columns(0).Width = 60
                tblRelevance.Columns(2).Width = tblRelevance.ColumnHeadersHeight
                tblRelevance.ClearSelection()
            Catch
            End Try

            ' These legend labels use the same three colours that CaseValidation2 applies to block
            ' rows.
            lbCaption1.BackColor = Color.Turquoise
            lbCaption2.BackColor = Color.Orange
            lbCaption3.BackColor = Color.IndianRed


            ' Must come after the grid is bound and the button column is inserted, because it
            ' looks up rows by the value in column 0.
            CaseValidation2()
        End If
    End Sub

    ''' <summary>
    ''' Zeichnet das icon in die tblTimeId datagridview Zelle für die [...] schaltfläche
    ''' </summary>
    Private Sub tblTimeId_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles tblTimeId.CellPainting
        ' RowIndex -1 is the header row, so only data cells in the button column are drawn over.
        If e.RowIndex > -1 AndAlso e.ColumnIndex = 2 Then
            ' Setting Handled stops the grid from painting the cell again over the icon.
            e.Handled = True

            ' Paints background, border and button first, so the icon is drawn on top of them.
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            ' The resource base name is the assembly's simple name, with spaces turned into
            ' underscores, plus ".Bitmaps". For example, "My App, Version=..." gives
            ' "My_App.Bitmaps". A new ResourceManager is created on every paint.
            Dim oResMng As New System.Resources.ResourceManager([Assembly].GetExecutingAssembly().FullName.Split(New [Char]() {","c})(0).Replace(" "c, "_"c) + ".Bitmaps", Me.[GetType]().Assembly)
            Using oImage As Image = DirectCast(oResMng.GetObject("Search35x35"), Image)
                ' Draws a square with side CellBounds.Height - 6, centred horizontally and 3
                ' pixels below the top. Example: X=100, Width=30, Height=26 gives side 20, left
                ' 100 + 15 - 10 = 105, top Y + 3.
                e.Graphics.DrawImage(oImage, New Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2.0 - ((e.CellBounds.Height - 6) / 2.0)), e.CellBounds.Y + 3, e.CellBounds.Height - 6, e.CellBounds.Height - 6))
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Same drawing as for tblTimeId, applied to the relevance grid's button column.
    ''' </summary>
    Private Sub tblRelevance_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles tblRelevance.CellPainting
        If e.RowIndex > -1 AndAlso e.ColumnIndex = 2 Then
            e.Handled = True

            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            Dim oResMng As New System.Resources.ResourceManager([Assembly].GetExecutingAssembly().FullName.Split(New [Char]() {","c})(0).Replace(" "c, "_"c) + ".Bitmaps", Me.[GetType]().Assembly)
            Using oImage As Image = DirectCast(oResMng.GetObject("Search35x35"), Image)
                e.Graphics.DrawImage(oImage, New Rectangle(CInt(e.CellBounds.X + e.CellBounds.Width / 2.0 - ((e.CellBounds.Height - 6) / 2.0)), e.CellBounds.Y + 3, e.CellBounds.Height - 6, e.CellBounds.Height - 6))
            End Using
        End If
    End Sub


    ''' <summary>
    ''' Runs five checks one after another on a single Database object: age, patch test count,
    ''' blocks without readings, unrated positive substances, and the anamnesis and diagnosis
    ''' fields. Each check clears the DataSet before the next query, so row 0 always refers to the
    ''' latest result.
    ''' </summary>
    Private Sub CaseValidation()
        Dim sSql As String
        Dim sRow() As String = Nothing
        ' The id is normalised to plain digits before it is concatenated into every SQL string
        ' below.
        Dim sCaseId As String = CaseIdSql()
        If Not String.IsNullOrEmpty(sActualCase) AndAlso sCaseId IsNot Nothing Then


            ' Presets every field to missing, so a field keeps that text until a later check
            ' clears it.
            dfOccupid.Text = oLanguage.CT("fehlt")
            dfEczema.Text = oLanguage.CT("fehlt")
            dfContactid.Text = oLanguage.CT("fehlt")
            dfDiag1.Text = oLanguage.CT("fehlt")
            dfLoc1.Text = oLanguage.CT("fehlt")
            dfOccupCaused.Text = oLanguage.CT("fehlt")

            ' The button columns are removed before the grids are rebound. RemoveAt(2) relies on
            ' the named column sitting at index 2, where Load and RefreshData inserted it.
            If Not IsNothing(Me.tblTimeId.Columns("OpenReaction")) Then
                Me.tblTimeId.Columns.RemoveAt(2)
            End If
            If Not IsNothing(Me.tblRelevance.Columns("OpenRelevance")) Then
                Me.tblRelevance.Columns.RemoveAt(2)
            End If

            ' The table name given here is the DataSet table that
            ' GetDataSet().Tables("tblCaseAldatra") reads later.
            Using oDB As Database = New Database(tConnection, "tblCaseAldatra")

                ' Returns the birth date and the latest consultation date for the case's patient,
                ' grouped so there is one row per patient.
                sSql = "SELECT tblPatient.ipatid, tblPatient.birthdate, MAX(dateconsultation) AS dateconsultation "
                sSql += "FROM tblPatient LEFT JOIN tblCaseALDATRA ON (tblPatient.ipatid = tblCaseALDATRA.ipatid) "
                sSql += "WHERE tblCaseALDATRA.fallid = " & sCaseId & " "
                sSql += "GROUP BY tblPatient.ipatid, tblPatient.birthdate "

                ' Replace is case sensitive. Only the upper-case "ALDATRA" in the SQL is swapped;
                ' the DataSet table name "tblCaseAldatra" stays as it is.
                If bNorvivex Then
                    sSql = sSql.Replace("ALDATRA", "Norvivex")
                End If
                oDB.SqlDataSet(sSql)
                ' GetDataRow fills sRow with row 0 as strings: index 1 is the birth date, index 2
                ' the last consultation date.
                oDB.GetDataRow(sRow, 0)
                dfAge.Text = sRow(1)
                ' Age in whole years at the last consultation, computed by WadFunctions.Age.
                dfAge2.Text = WadFunctions.Age(DateAndTime.String2Date(sRow(1)), DateAndTime.String2Date(sRow(2))).ToString
                If Not String.IsNullOrWhiteSpace(dfAge2.Text) Then
                    Dim nYears As Integer = CInt(dfAge2.Text)
                    ' Ranges: below 0 and above 110 are errors, 100 to 110 is a warning, 0 to 99
                    ' is OK. For example, 105 gives the warning picture.
                    If nYears < 0 Then
                        dfAgeMessage.Text = oLanguage.CT("Unzulässiges Alter!")
                        pbAge.Picture = PushButton.ePicture.Erroricon

                    ElseIf nYears > 110 Then
                        dfAgeMessage.Text = oLanguage.CT("Korrektur des Geburtsdatums erforderlich!")
                        pbAge.Picture = PushButton.ePicture.Erroricon

                    ElseIf nYears > 99 Then
                        dfAgeMessage.Text = oLanguage.CT("Überprüfung des Geburtsdatums erforderlich!")
                        pbAge.Picture = PushButton.ePicture.Warnicon

                    Else
                        dfAgeMessage.Text = ""
                        pbAge.Picture = PushButton.ePicture.OK

                    End If

                End If
                oDB.ClearDataSet()


                ' Counts the patch test rows of the case. The count text is shown directly and is
                ' reused below in the readings check.
                sSql = "SELECT COUNT(1) FROM tblPatchTest WHERE fallid = " & sCaseId
                oDB.SqlDataSet(sSql)
                oDB.GetDataRow(sRow, 0)
                dfPatchTest.Text = sRow(0)
                ' No patch test at all counts as an error.
                If CInt(sRow(0)) > 0 Then
                    pbPatchTest.Picture = PushButton.ePicture.OK
                Else
                    pbPatchTest.Picture = PushButton.ePicture.Erroricon
                End If
                oDB.ClearDataSet()

                ' Lists standard blocks (tblBlock) and patient-specific blocks (tblPatBlock) with
                ' the number of readings for each. Because of the left join, COUNT(timeid) gives 0
                ' for a block without readings. UNION drops rows that appear in both parts. The
                ' column headers are translated.
                sSql = "SELECT tblBlock.blocknr AS [" & oLanguage.CT("Block-Nr") & "], " & _
                "COUNT(tblReading.timeid) AS [" & oLanguage.CT("Ablesezeitpunkte") & "] " + _
                "FROM ((tblPatchTest LEFT JOIN tblBlock ON (tblPatchTest.blockid = tblBlock.blockid)) " + _
                "LEFT JOIN tblReading ON (tblPatchTest.fallid = tblReading.fallid AND tblPatchTest.blockid = tblReading.blockid)) " + _
                "WHERE tblPatchTest.fallid = " & sCaseId & " AND tblBlock.blocknr IS NOT NULL " + _
                "GROUP BY tblBlock.blocknr " + _
                "UNION " + _
                "SELECT tblPatBlock.blocknr AS [" & oLanguage.CT("Block-Nr") & "], " & _
                "COUNT(tblReading.timeid) AS [" & oLanguage.CT("Ablesezeitpunkte") & "] " + _
                "FROM ((tblPatchTest LEFT JOIN tblReading ON (tblPatchTest.fallid = tblReading.fallid AND tblPatchTest.blockid = tblReading.blockid)) " + _
                "LEFT JOIN tblPatBlock ON (tblPatchTest.fallid = tblPatBlock.fallid AND tblPatchTest.blockid = tblPatBlock.blockid)) " + _
                "WHERE tblPatchTest.fallid = " & sCaseId & " AND tblPatBlock.blocknr IS NOT NULL " & _
                "GROUP BY tblPatBlock.blocknr "
                Using buisDB As New Database(tConnection, "tblCaseAldatra")
                    oDB.SqlDataSet(sSql)
                    ' The grid shows the result as it is. The button column is added later by Load
                    ' or RefreshData.
                    tblTimeId.DataSource = oDB.GetDataSet().Tables("tblCaseAldatra")
                End Using
                Dim nCount As Integer = 0
                dfTimeId.Text = "0"
                ' Counts the blocks whose reading count in column 1 is the string "0".
                For nLoop As Integer = 0 To oDB.DataRowCount - 1
                    oDB.GetDataRow(sRow, nLoop)
                    If sRow(1) = "0" Then
                        nCount += 1
                    End If
                Next
                dfTimeId.Text = nCount.ToString
                ' OK only when every block has at least one reading and a patch test exists.
                ' Example: 3 patch tests with counts 2 and 0 give nCount 1, so the error picture
                ' is shown.
                If nCount = 0 AndAlso dfPatchTest.Text <> "0" Then
                    pbTimeId.Picture = PushButton.ePicture.OK
                Else
                    pbTimeId.Picture = PushButton.ePicture.Erroricon
                End If
                oDB.ClearDataSet()

                ' Distinct block and substance pairs of type 4 cases with test type 'A' and a
                ' positive reaction in the current language. The case must have status 'N', an
                ' agreement that is not 'N', and no relevance rating (relevanceid 0 or NULL).
                ' These are the substances whose relevance still has to be entered.
                sSql = "SELECT DISTINCT tblBlock.blocknr AS [" & oLanguage.CT("Block-Nr") & "], tblSubstance.substancename AS [" & oLanguage.CT("Substanz") & "] FROM "
                sSql += "(((((((( tblPatchTest LEFT JOIN tblBlock ON (tblBlock.blockid = tblPatchTest.blockid AND tblPatchTest.fallid = " & sCaseId & ")) " + _
                "LEFT JOIN tblBlocksubst ON (tblBlock.blockid = tblBlocksubst.blockid)) " + _
                "LEFT JOIN tblTestsubst ON ( tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) " + _
                "LEFT JOIN tblSubstance ON ( tblTestsubst.substanceid = tblSubstance.substanceid)) " + _
                "LEFT JOIN tblReaction ON (tblBlocksubst.blockid = tblReaction.blockid "
                sSql += "AND tblBlocksubst.[position] = tblReaction.[position])) " + _
                "LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.positive = 1 AND tblReactionCat.LangID = " & sLanguageId & ")) " + _
                "LEFT JOIN tblCaseALDATRA ON  (tblPatchTest.fallid = tblCaseALDATRA.fallid)) " + _
                "LEFT JOIN tblBewert ON (tblSubstance.substanceid = tblBewert.substanceid AND tblBewert.fallid = " & sCaseId & ")) "

                sSql += "WHERE [typ] = 4 AND tblBlock.testartid = 'A' AND tblReaction.fallid = tblPatchTest.fallid AND tblreactionCat.positive =1 AND status = 'N' AND (tblCaseALDATRA.statement_of_agreement <> 'N' OR tblCaseALDATRA.statement_of_agreement IS NULL) AND (tblBewert.relevanceid = 0 OR tblBewert.relevanceid IS NULL) "


                ' Also swaps the case table named in the join and in the WHERE clause.
                If bNorvivex Then
                    sSql = sSql.Replace("ALDATRA", "Norvivex")
                End If

                oDB.SqlDataSet(sSql)

                tblRelevance.DataSource = oDB.GetDataSet().Tables("tblCaseAldatra")
                ' An empty list means nothing is left to rate.
                If tblRelevance.Rows.Count <= 0 Then
                    pbRelevance.Picture = PushButton.ePicture.OK
                Else
                    pbRelevance.Picture = PushButton.ePicture.Erroricon
                End If
                oDB.ClearDataSet()

                ' Both branches return nine columns in the same order: 0 typ, 1 occupation, 2
                ' eczema or atopic dermatitis, 5 contact, 6 diagnosis, 7 location, 8 occupational
                ' cause. The indices below therefore work for either table. In the ALDATRA branch,
                ' the occupation is the highest occupid in the patient's occupational history.
                If bNorvivex Then
                    sSql = "SELECT DISTINCT [typ], occup1 AS occupid, tblCaseNorvivex.atop_dermatitis, " & _
                        "tblCaseNorvivex.aller_astma, tblCaseNorvivex.rhin_allergica, tblCaseNorvivex.contactid_1, tblCaseNorvivex.diag1, " & _
                        "tblCaseNorvivex.site1_diag1, tblCaseNorvivex.occ_factors " & _
                        "FROM tblCaseNorvivex LEFT JOIN tblPatient ON (tblCaseNorvivex.ipatid = tblPatient.ipatid)" & _
                        "WHERE tblCaseNorvivex.fallid = " & sCaseId
                Else
                    sSql = "SELECT DISTINCT [typ], " & _
                        "(SELECT Max(tblOccupatHist.occupid) FROM ((tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid)) LEFT JOIN tblOccupatHist ON (tblPatient.ipatid = tblOccupatHist.ipatid)) WHERE tblCaseALDATRA.fallid = " & sCaseId & " ) AS occupid, " & _
                        "tblCaseALDATRA.eczema, tblCaseALDATRA.asthma, tblCaseALDATRA.rhinoconjunctivitis, tblCaseALDATRA.contactid_1, " & _
                        "tblCaseALDATRA.diagid_a1, tblCaseALDATRA.loc_diag_1_id, tblCaseALDATRA.occup_caused " & _
                        "FROM ((tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid)) LEFT JOIN tblOccupatHist ON (tblPatient.ipatid = tblOccupatHist.ipatid)) " & _
                        "WHERE tblCaseALDATRA.fallid = " & sCaseId
                End If

                oDB.SqlDataSet(sSql)
                oDB.GetDataRow(sRow, 0)

                ' A field counts as missing when it is blank or "0". The same rule is used for
                ' every field below.
                If Not String.IsNullOrWhiteSpace(sRow(1)) AndAlso sRow(1) <> "0" Then
                    pbOccupid.Picture = PushButton.ePicture.OK
                    dfOccupid.Text = ""
                Else
                    pbOccupid.Picture = PushButton.ePicture.Erroricon
                    dfOccupid.Text = oLanguage.CT("fehlt")
                End If
                If Not String.IsNullOrWhiteSpace(sRow(6)) AndAlso sRow(6) <> "0" Then
                    pbDiag1.Picture = PushButton.ePicture.OK
                    dfDiag1.Text = ""
                Else
                    pbDiag1.Picture = PushButton.ePicture.Erroricon
                    dfDiag1.Text = oLanguage.CT("fehlt")
                End If
                ' For typ "1" the remaining checks do not apply. Their controls are disabled and
                ' cleared, the relevance frame is switched off, and Exit Sub leaves the Using
                ' block, which disposes oDB.
                If sRow(0) = "1" Then
                    pbEczema.Enabled = False
                    dfEczema.Text = ""
                    lbEczema.Enabled = False
                    pbContactid.Enabled = False
                    lbContactid.Enabled = False
                    dfContactid.Text = ""
                    pbLoc1.Enabled = False
                    lbLoc1.Enabled = False
                    dfLoc1.Text = ""
                    pbOccupCaused.Enabled = False
                    lbOccupCaused.Enabled = False
                    dfOccupCaused.Text = ""

                    frRelevance.Enabled = False
                    tblRelevance.Enabled = False
                    tblTimeId.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                    Exit Sub
                End If
                If Not String.IsNullOrWhiteSpace(sRow(2)) AndAlso sRow(2) <> "0" Then
                    pbEczema.Picture = PushButton.ePicture.OK
                    dfEczema.Text = ""
                Else
                    pbEczema.Picture = PushButton.ePicture.Erroricon
                    dfEczema.Text = oLanguage.CT("fehlt")
                End If
                If Not String.IsNullOrWhiteSpace(sRow(5)) AndAlso sRow(5) <> "0" Then
                    pbContactid.Picture = PushButton.ePicture.OK
                    dfContactid.Text = ""
                Else
                    pbContactid.Picture = PushButton.ePicture.Erroricon
                    dfContactid.Text = oLanguage.CT("fehlt")
                End If
                If Not String.IsNullOrWhiteSpace(sRow(7)) AndAlso sRow(7) <> "0" Then
                    pbLoc1.Picture = PushButton.ePicture.OK
                    dfLoc1.Text = ""
                Else
                    pbLoc1.Picture = PushButton.ePicture.Erroricon
                    dfLoc1.Text = oLanguage.CT("fehlt")
                End If
                If Not String.IsNullOrWhiteSpace(sRow(8)) AndAlso sRow(8) <> "0" Then
                    pbOccupCaused.Picture = PushButton.ePicture.OK
                    dfOccupCaused.Text = ""
                Else
                    pbOccupCaused.Picture = PushButton.ePicture.Erroricon
                    dfOccupCaused.Text = oLanguage.CT("fehlt")
                End If


            End Using


        End If
    End Sub

    ''' <summary>
    ''' Reads block number and reading day for type 4, test type 'A' cases, then walks the rows
    ''' grouped by block. nOk counts readings (days &gt;= 1) and nFirstOk counts readings on day 1
    ''' or 2. bOk stays True while a block has at most one reading. bSecondTime turns False when a
    ''' reading after day 2 follows an early reading, or when there are more than two readings.
    ''' Colours per block: no reading is turquoise, exactly one reading is IndianRed, and more than
    ''' one reading is orange while bSecondTime is still True. Otherwise the row keeps its colour.
    ''' </summary>
    Private Sub CaseValidation2()
        Dim sSql As String
        Dim sRow() As String = Nothing

        Dim bOk As Boolean = True ' true= keine 2. Ablesung nötig; false = red
        Dim bSecondTime As Boolean = True ' false = orange
        Dim sBlock As String = ""   ' aktuelle Blocknummer
        Dim nFirstOk As Integer = 0 ' Anzahl der Ablesungen im ersten Zeitintervall
        Dim nOk As Integer = 0      ' Anzahl der Ablesungen
        Dim nDays As Integer = 0    ' Zeitintervall
        Dim sCaseId As String = CaseIdSql()
        ' A non-numeric case id leaves all rows uncoloured.
        If sCaseId Is Nothing Then
            Exit Sub
        End If

        Using oDB As Database = New Database(tConnection, "tblCaseAldatra")

            ' The ORDER BY on blocknr and days at the end is required: rows of one block must be
            ' consecutive for the change-of-block grouping below, and days must ascend so early
            ' readings are counted before later ones.
            sSql = "Select tblBlock.blocknr, [days] FROM ((((tblPatchTest LEFT JOIN tblBlock On (tblPatchTest.blockid = tblBlock.blockid)) " & _
                "LEFT JOIN tblReading On (tblPatchTest.fallid = tblReading.fallid And tblPatchTest.blockid = tblReading.blockid)) "
            sSql += "LEFT JOIN tblTimeCat On (tblReading.timeid = tblTimeCat.timeid And tblTimeCat.LangID = " & sLanguageId & ")) " & _
                "LEFT JOIN tblCaseALDATRA On (tblPatchTest.fallid = tblCaseALDATRA.fallid)) "
            sSql += "WHERE tblPatchTest.fallid = " & sCaseId & " And tblBlock.blocknr Is Not NULL And tblBlock.testartid = 'A' AND [typ] = 4 "
            sSql += "UNION " & _
                "SELECT tblPatBlock.blocknr, [days] " & _
                "FROM ((((tblPatchTest LEFT JOIN tblReading ON (tblPatchTest.fallid = tblReading.fallid AND tblPatchTest.blockid = tblReading.blockid)) " & _
                "LEFT JOIN tblPatBlock ON (tblPatchTest.fallid = tblPatBlock.fallid AND tblPatchTest.blockid = tblPatBlock.blockid)) "
            sSql += "LEFT JOIN tblTimeCat ON (tblReading.timeid = tblTimeCat.timeid AND tblTimeCat.LangID = " & sLanguageId & ")) " & _
                "LEFT JOIN tblCaseALDATRA ON (tblPatchTest.fallid = tblCaseALDATRA.fallid)) "
            sSql += "WHERE tblPatchTest.fallid = " & sCaseId & " AND tblPatBlock.blocknr IS NOT NULL AND tblPatBlock.testartid = 'A' AND [typ] = 4 ORDER BY blocknr, [days] "

            If bNorvivex Then
                sSql = sSql.Replace("ALDATRA", "Norvivex")
            End If

            oDB.SqlDataSet(sSql)

            For nLoop As Integer = 0 To oDB.DataRowCount - 1
                oDB.GetDataRow(sRow, nLoop)

                ' A block without readings yields NULL days from the left join. That fails to
                ' parse and is treated as 0, which is not counted as a reading.
                If Not Integer.TryParse(sRow(1), nDays) Then
                    nDays = 0
                End If

                ' The first row opens the first group.
                If String.IsNullOrWhiteSpace(sBlock) Then
                    sBlock = sRow(0)
                    If nDays = 1 OrElse nDays = 2 Then
                        nFirstOk += 1
                    ElseIf nFirstOk > 1 AndAlso nDays > 2 Then
                        bSecondTime = False
                    End If
                    If nDays >= 1 Then
                        nOk += 1
                    End If
                    If nOk > 1 Then
                        bOk = False
                    End If
                ElseIf sBlock = sRow(0) Then
                    If nDays = 1 OrElse nDays = 2 Then
                        nFirstOk += 1
                    ElseIf nFirstOk > 1 AndAlso nDays > 2 OrElse nFirstOk = 1 AndAlso nDays > 2 Then
                        bSecondTime = False
                    End If
                    If nDays >= 1 Then
                        nOk += 1
                    End If
                    If nOk > 1 Then
                        bOk = False
                    End If
                    If nOk > 2 Then
                        bSecondTime = False
                    End If
                ElseIf sBlock <> sRow(0) Then
                    If bOk Then
                        If nOk = 0 Then
                            For Each row As DataGridViewRow In tblTimeId.Rows
                                ' Rows are matched by the value in column 0, so every grid row of
                                ' that block number is tinted.
                                If row.Cells(0).Value.ToString = sBlock Then
                                    row.DefaultCellStyle.BackColor = Color.Turquoise
                                End If
                            Next
                        Else
                            For Each row As DataGridViewRow In tblTimeId.Rows
                                If row.Cells(0).Value.ToString = sBlock Then
                                    row.DefaultCellStyle.ForeColor = Color.White
                                    row.DefaultCellStyle.BackColor = Color.IndianRed
                                End If
                            Next

                        End If
                    ElseIf bSecondTime Then
                        For Each row As DataGridViewRow In tblTimeId.Rows
                            If row.Cells(0).Value.ToString = sBlock Then
                                row.DefaultCellStyle.ForeColor = Color.White
                                row.DefaultCellStyle.BackColor = Color.Orange
                            End If
                        Next
                    End If
                    bOk = True
                    nOk = 0
                    bSecondTime = True
                    nFirstOk = 0
                    sBlock = sRow(0)
                    If nDays = 1 OrElse nDays = 2 Then
                        nFirstOk += 1
                    ElseIf nFirstOk > 1 AndAlso nDays > 2 OrElse nFirstOk = 1 AndAlso nDays > 2 Then
                        bSecondTime = False
                    End If
                    If nDays >= 1 Then
                        nOk += 1
                    End If
                    If nOk > 1 Then
                        bOk = False
                    End If
                    If nOk > 2 Then
                        bSecondTime = False
                    End If

                End If
            Next
            ' The last group has no following row to trigger the change branch, so it is coloured
            ' here. With no result rows, sBlock is empty and only a row whose block column is
            ' empty would be tinted.
            If bOk Then

                If nOk = 0 Then
                    For Each row As DataGridViewRow In tblTimeId.Rows
                        If row.Cells(0).Value.ToString = sBlock Then
                            row.DefaultCellStyle.BackColor = Color.Turquoise
                        End If
                    Next

                Else


                    For Each row As DataGridViewRow In tblTimeId.Rows
                        If row.Cells(0).Value.ToString = sBlock Then
                            row.DefaultCellStyle.ForeColor = Color.White
                            row.DefaultCellStyle.BackColor = Color.IndianRed
                        End If
                    Next

                End If


            ElseIf bSecondTime Then

                For Each row As DataGridViewRow In tblTimeId.Rows
                    If row.Cells(0).Value.ToString = sBlock Then
                        row.DefaultCellStyle.ForeColor = Color.White
                        row.DefaultCellStyle.BackColor = Color.Orange
                    End If
                Next

            End If
        End Using

    End Sub

    ''' <summary>
    ''' Parses the case id as a Long with invariant culture and returns its canonical digits, for
    ''' example " 0042 " becomes "42". Input such as "12a" returns Nothing, and callers then skip
    ''' their queries.
    ''' </summary>
    Private Function CaseIdSql() As String
        Dim nCaseId As Long
        If Long.TryParse(sActualCase, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, nCaseId) Then
            Return nCaseId.ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return Nothing
    End Function

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub pbAge_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbAge.Click
        ' Each button below passes this form and its own fixed arguments to WadCase, which opens
        ' the matching editor.
        oWadCase.OpenPatient(Me)
    End Sub

    Private Sub pbPatchTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbPatchTest.Click
        oWadCase.OpenBlock(Me)
    End Sub

    Private Sub pbTimeId_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbTimeId.Click
        ' An empty block argument opens the reactions without a specific block.
        oWadCase.OpenReaction(Me, "")
    End Sub

    Private Sub tblTimeId_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblTimeId.CellClick
        If e.ColumnIndex = 2 AndAlso e.RowIndex >= 0 Then
            ' Passes the block number from column 0 of the clicked row.
            oWadCase.OpenReaction(Me, tblTimeId.Rows(e.RowIndex).Cells(0).Value.ToString())
        End If
    End Sub

    Private Sub tblRelevance_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblRelevance.CellClick
        If e.ColumnIndex = 2 AndAlso e.RowIndex >= 0 Then
            ' Passes the substance name from column 1 of the clicked row. The relevance button
            ' below passes an empty string instead.
            oWadCase.OpenCaseData("tpRelevance", Me, 7, tblRelevance.Rows(e.RowIndex).Cells(1).Value.ToString)
        End If
    End Sub

    Private Sub pbRelevance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbRelevance.Click
        oWadCase.OpenCaseData("tpRelevance", Me, 7, "")
    End Sub

    Private Sub pbOccupid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOccupid.Click
        oWadCase.OpenCaseData("tpAnamnese", Me, 1, "")
    End Sub

    Private Sub pbEczema_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbEczema.Click
        oWadCase.OpenCaseData("tpAnamnese", Me, 2, "")
    End Sub

    Private Sub pbContactid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbContactid.Click
        ' In NORVIVEX mode the contact field is on the documentation page, otherwise on the
        ' anamnesis page.
        If bNorvivex Then
            oWadCase.OpenCaseData("tpDocumentation", Me, 3, "")

        Else
            oWadCase.OpenCaseData("tpAnamnese", Me, 3, "")

        End If
    End Sub

    Private Sub pbDiag1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDiag1.Click
        oWadCase.OpenCaseData("tpDocumentation", Me, 4, "")
    End Sub

    Private Sub pbLoc1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbLoc1.Click
        oWadCase.OpenCaseData("tpDocumentation", Me, 5, "")
    End Sub

    Private Sub ppbOccupCaused_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOccupCaused.Click
        oWadCase.OpenCaseData("tpDocumentation", Me, 6, "")
    End Sub

    Private Sub pbQM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbQM.Click
        ' Opens the quality management dialog modally with the same connection and options. It is
        ' disposed after it closes.
        Using oQm As WadQm = New WadQm(tConnection, oOptions, True, False, False)
            oQm.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Reruns both validations after data was edited elsewhere. CaseValidation comes first because
    ''' it removes the button columns while rebinding, and the rest repeats the Load steps to
    ''' restore them and recolour the rows. Unlike Load, the window size is not pinned again.
    ''' </summary>
    Public Sub RefreshData()
        CaseValidation()
        If Not String.IsNullOrEmpty(sActualCase) Then
            Try


                Using objButtonColumn = New DataGridViewButtonColumn()
                    objButtonColumn.HeaderText = ""
                    objButtonColumn.Text = ""
                    objButtonColumn.Name = "OpenReaction"
                    objButtonColumn.ReadOnly = False
                    If Me.tblTimeId.Columns("OpenReaction") Is Nothing Then
                        Me.tblTimeId.Columns.Insert(2, objButtonColumn)
                    End If
                End Using

                tblTimeId.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                tblTimeId.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                tblTimeId.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                tblTimeId.Columns(0).Width = 60
                tblTimeId.Columns(2).Width = tblTimeId.ColumnHeadersHeight
                tblTimeId.ClearSelection()
            Catch
            End Try

            Try
                Using objButtonColumnRelevance = New DataGridViewButtonColumn()
                    objButtonColumnRelevance.HeaderText = ""
                    objButtonColumnRelevance.Text = ""
                    objButtonColumnRelevance.Name = "OpenRelevance"
                    objButtonColumnRelevance.ReadOnly = False
                    If Me.tblRelevance.Columns("OpenRelevance") Is Nothing Then
                        Me.tblRelevance.Columns.Insert(2, objButtonColumnRelevance)
                    End If
                End Using

                tblRelevance.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                tblRelevance.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                tblRelevance.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                tblRelevance.Columns(0).Width = 60
                tblRelevance.Columns(2).Width = tblRelevance.ColumnHeadersHeight
                tblRelevance.ClearSelection()
            Catch
            End Try

            lbCaption1.BackColor = Color.Turquoise
            lbCaption2.BackColor = Color.Orange
            lbCaption3.BackColor = Color.IndianRed


            CaseValidation2()
        End If
    End Sub

    ''' <summary>
    ''' Returning True marks a key as handled. F1 and F12 reach that final return, while keys whose
    ''' option is off or missing go to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                ' Help
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_WADQmCase"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile
                hpHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Case Keys.F12         ' Screenshot speichern
                Using oSave As New System.Windows.Forms.SaveFileDialog
                    oSave.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oSave.Filter = "PNG (*.png)|*.png"
                    ' The default name is the caption with invalid characters removed, an
                    ' underscore, the ISO date without hyphens, and ".png".
                    oSave.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    ' Uses the error log folder as the start folder when one is set, otherwise the
                    ' base directory.
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        oSave.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oSave.InitialDirectory = Directorys.GetBaseDirectory
                    End If
                    ' The form is captured before the dialog opens, so the dialog does not appear
                    ' in the image.
                    Using bm As New Bitmap(Me.Width, Me.Height)
                        Dim rect As New System.Drawing.Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(bm, rect)
                        If oSave.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                            bm.Save(oSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home ' Fenster schließen
                Try
                    ' A missing key throws, and the Catch then hands the key to the base handler.
                    ' The stored value is converted to Boolean implicitly.
                    If oOptions.Item("Home") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End ' Fenster schließen
                Try
                    ' Same pattern as Home, using the Ende option.
                    If oOptions.Item("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter ' ENTER als TAB
                Try
                    If oOptions.Item("TabReturn") Then
                        ' Enter is turned into Tab, which moves the focus to the next control.
                        System.Windows.Forms.SendKeys.Send("{TAB}")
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

End Class
