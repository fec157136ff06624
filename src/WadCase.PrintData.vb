' Builds the data behind the printed findings of the current case and supplies the header, footer,
' logo and export file name used with it. GetRelevance puts together one SQL UNION over three
' sources of positive patch-test reactions for sActualCase in language sLanguageId and runs it
' through Database. It then prunes and enriches the resulting tblReaction table in memory and
' records the duplicates it drops in the shared lstSubdata list. GetDescription and
' FindingsTextData load free texts through WadFreeTextS. The option getters and CreateKisFilename
' read the shared Options collection, and CreateKisFilename fills its placeholders from the
' patient text, case fields and GetFallIdKis.
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

#Region "Private Structure"
    ''' <summary>
    ''' Record of one result row that GetRelevance dropped as a duplicate. It holds the substance
    ''' name and id, the numeric block taken from the block id, the raw block id, the position and
    ''' the patch test date as an ISO string.
    ''' </summary>
    Private Structure SUBDATA
        Dim sSubstanceName As String
        Dim sSubstance As String
        Dim nBlock As Integer
        Dim sBlockId As String
        Dim sPosition As String
        Dim sDate As String
    End Structure
#End Region
#Region "Private Properties"
#End Region
#Region "Events"
    ''' <summary>
    ''' Handler signatures for this control's events; each takes the sender plus a BoolEventArgs,
    ''' BoolBoolEventArgs or TextEventArgs payload.
    ''' </summary>
    Public Delegate Sub HasAnamneseTextEventHandler(ByVal sender As Object, ByVal e As BoolEventArgs)
    Public Delegate Sub HasPatientEventHandler(ByVal sender As Object, ByVal e As BoolBoolEventArgs)
    Public Delegate Sub HistoricEventHandler(ByVal sender As Object, ByVal e As BoolEventArgs)
    Public Delegate Sub LogFileEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub PatientDataEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub RefreshMenueEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
    Public Delegate Sub StatusEventHandler(ByVal sender As Object, ByVal e As TextEventArgs)
#End Region
#Region "Private Functions / Procedures"
    ''' <summary>
    ''' Returns a DataSet whose tblReaction table lists the positive reactions of the current case.
    ''' Later code reads the columns only by index: 0 substancename, 1 testart_def, 2 relevance_def,
    ''' 3 catvalue, 4 cattext, 5 position, 6 blockid, 7 test-type RelevanceID, 8 utype, 9
    ''' kltx_rel_id, 10 Description, 11 datepatchtest, 12 substanceid and 13 assessment RelevanceID.
    ''' All three SELECT lists of the UNION must keep this order.
    ''' </summary>
    Private Function GetRelevance(ByVal bReducedReactionPrinting As Boolean, ByVal bShowAll As Boolean, ByVal bTestartSort As Boolean, Optional ByVal bType4Only As Boolean = False) As DataSet
        Dim sSql As String

        ' tblBewert Utype 1
        sSql = "SELECT DISTINCT tblSubstance.substancename, tblTestartCat.testart_def,  " & _
               "tblRelevanceCat.relevance_def, tblSelectionCat.catvalue, tblSelectionCat.cattext, " & _
               "tblReaction.[position], tblReaction.blockid, tblTestartCat.RelevanceID, 1 AS utype, tblBewert.kltx_rel_id, '' AS Description, tblPatchTest.datepatchtest, " & _
               "tblTestsubst.substanceid, tblRelevanceCat.RelevanceID "
        ' When bReducedReactionPrinting is set and the FullReactionOnly option is true, only
        ' reaction categories with positive = 1 join; otherwise any positive > 0 joins. The same
        ' switch is repeated in the other two UNION branches.
        If bReducedReactionPrinting AndAlso Options.ContainsKey("FullReactionOnly") AndAlso CType(Options.Item("FullReactionOnly"), Boolean) = True Then
            sSql = sSql & "FROM ((((((((((tblReactionCat LEFT JOIN tblReaction ON (tblReaction.reactid = tblReactionCat.reactid " & _
                                        "AND tblReactionCat.positive = 1 AND tblReactionCat.LangID =  " & sLanguageId & ")) "
        Else
            sSql = sSql & "FROM ((((((((((tblReactionCat LEFT JOIN tblReaction ON (tblReaction.reactid = tblReactionCat.reactid " & _
                                        "AND tblReactionCat.positive > 0 AND tblReactionCat.LangID =  " & sLanguageId & ")) "
        End If
        sSql = sSql & "LEFT JOIN tblBlock ON (tblBlock.blockid = tblReaction.blockid)) "
        ' In the utype 1 branch, test types with RelevanceID -100 are always kept out at join
        ' time. Because the WHERE clause then requires testart_def <> '', rows whose test type did
        ' not join (NULL) are dropped as well.
        sSql = sSql & "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid " & _
                                                  "AND tblTestartCat.LangID = " & sLanguageId & " AND (tblTestartCat.RelevanceID <> -100 OR tblTestartCat.RelevanceID IS NULL))) "
        sSql = sSql & "LEFT JOIN tblBlocksubst ON (tblReaction.blockid = tblBlocksubst.blockid " & _
                                                  "AND tblReaction.[position] = tblBlocksubst.[position])) "
        sSql = sSql & "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        sSql = sSql & "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
        ' Assessments come from tblBewert for this case only. The WHERE clause below keeps just
        ' rows with a kltx_rel_id, so utype 1 rows are assessed standard substances.
        sSql = sSql & "LEFT JOIN tblBewert ON (tblSubstance.substanceid = tblBewert.substanceid AND tblBewert.fallid = " & sActualCase & ")) "
        ' Category 11 of tblSelectionCat supplies the contact value and text for the assessment's
        ' contactid.
        sSql = sSql & "LEFT JOIN tblSelectionCat ON (tblBewert.contactid = tblSelectionCat.catvalue AND tblSelectionCat.catid = 11 " & _
                                                  "AND tblSelectionCat.LangID = " & sLanguageId & ")) "
        sSql = sSql & "LEFT JOIN tblRelevanceCat ON (tblBewert.relevanceid = tblRelevanceCat.relevanceid AND tblRelevanceCat.LangID = " & sLanguageId & ")) "
        sSql = sSql & "LEFT JOIN tblPatchTest ON (tblReaction.fallid = tblPatchTest.fallid " & _
                                                  "AND tblReaction.blockid = tblPatchTest.blockid)) "
        sSql = sSql & "WHERE tblTestartCat.testart_def <>'' AND tblReaction.fallid = " & sActualCase & " AND tblBewert.kltx_rel_id IS NOT NULL "
        ' bType4Only repeats the -100 exclusion as a WHERE filter in every branch. This matters
        ' for branches 2 and 3, where bShowAll may have let those test types through the join.
        If bType4Only Then
            sSql = sSql & " AND tblTestartCat.RelevanceID <> -100 "
        End If
        sSql = sSql & "UNION "
        ' tblPatBewert Utype 2
        Select Case tConnection.nDatabaseTypeIndex
            Case DB_Connection.eDatabaseType.MsAccess
                sSql = sSql & "SELECT DISTINCT tblPatblocksubst.esubst_name AS substancename, tblTestartCat.testart_def,  " & _
                       "tblRelevanceCat.relevance_def, iif(isnull(tblSelectionCat.catvalue), 0, tblSelectionCat.catvalue), " & _
                       "iif(isnull(tblSelectionCat.cattext), " & _
                               "(SELECT cattext FROM  tblSelectionCat " & _
                               "WHERE tblSelectionCat.catvalue = 0 AND tblSelectionCat.catid = 11 AND tblSelectionCat.LangID = " & sLanguageId & "), " & _
                               "tblSelectionCat.cattext), " & _
                       "tblReaction.[position], tblReaction.blockid, tblTestartCat.RelevanceID, 2 AS utype, tblPatBewert.kltx_rel_id, '' AS Description , tblPatchTest.datepatchtest, -999 AS substanceid, " & _
                       "tblRelevanceCat.RelevanceID "
            Case Else
                sSql = sSql & "SELECT DISTINCT tblPatblocksubst.esubst_name AS substancename, tblTestartCat.testart_def,  " & _
                       "tblRelevanceCat.relevance_def,  COALESCE(tblSelectionCat.catvalue, 0), " & _
                       "COALESCE(tblSelectionCat.cattext, (SELECT cattext FROM  tblSelectionCat " & _
                                                             "WHERE tblSelectionCat.catvalue = 0 AND tblSelectionCat.catid = 11 AND tblSelectionCat.LangID = " & sLanguageId & ")), " & _
                       "tblReaction.[position], tblReaction.blockid, tblTestartCat.RelevanceID, 2 AS utype, tblPatBewert.kltx_rel_id, '' AS Description , tblPatchTest.datepatchtest, -999 AS substanceid , " & _
                       "tblRelevanceCat.RelevanceID "
        End Select
        sSql = sSql & "FROM ((((((((tblPatblock LEFT JOIN tblPatblocksubst ON (tblPatblock.blockid = tblPatblocksubst.blockid)) "
        sSql = sSql & "LEFT JOIN tblPatBewert ON (tblPatblocksubst.blockid = tblPatBewert.blockid " & _
                                                 "AND tblPatblocksubst.[position] =  tblPatBewert.[position])) "
        sSql = sSql & "LEFT JOIN tblTestartCat ON (tblPatBlock.testartid = tblTestartCat.testartid AND  tblTestartCat.LangID = " & sLanguageId
        ' bShowAll keeps test types with RelevanceID -100 in branches 2 and 3; branch 1 excludes
        ' them in either case.
        If bShowAll Then
            sSql = sSql & " )) "
        Else
            sSql = sSql & " AND (tblTestartCat.RelevanceID <> -100 OR tblTestartCat.RelevanceID IS NULL))) "
        End If
        sSql = sSql & "LEFT JOIN tblRelevanceCat ON (tblPatBewert.relevanceid = tblRelevanceCat.relevanceid AND  " & _
                                                  "tblRelevanceCat.LangID = " & sLanguageId & ")) "
        sSql = sSql & "LEFT JOIN tblReaction ON (tblPatblocksubst.blockid = tblReaction.blockid " & _
                                               "AND tblPatblocksubst.[position] = tblReaction.[position])) "
        If bReducedReactionPrinting AndAlso Options.ContainsKey("FullReactionOnly") AndAlso CType(Options.Item("FullReactionOnly"), Boolean) = True Then
            sSql = sSql & "LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.positive = 1 AND tblReactionCat.LangID =  " & sLanguageId & ")) "
        Else
            sSql = sSql & "LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.positive > 0 AND tblReactionCat.LangID =  " & sLanguageId & ")) "
        End If
        sSql = sSql & "LEFT JOIN tblSelectionCat ON (tblPatBewert.contactid = tblSelectionCat.catvalue AND tblSelectionCat.catid = 11  " & _
                                                  "AND tblSelectionCat.LangID  = " & sLanguageId & ")) "
        sSql = sSql & "LEFT JOIN tblPatchTest ON (tblReaction.fallid = tblPatchTest.fallid AND tblReaction.blockid = tblPatchTest.blockid)) "
        ' The positive filter is also repeated in WHERE here, so patient substances without a
        ' positive reaction drop out instead of appearing with NULL reaction columns.
        If bReducedReactionPrinting AndAlso Options.ContainsKey("FullReactionOnly") AndAlso CType(Options.Item("FullReactionOnly"), Boolean) = True Then
            sSql = sSql & "where tblTestartCat.testart_def <>'' AND tblReactionCat.positive = 1 AND tblPatblock.fallid = " & sActualCase & " "
        Else
            sSql = sSql & "where tblTestartCat.testart_def <>'' AND tblReactionCat.positive > 0 AND tblPatblock.fallid = " & sActualCase & " "
        End If
        If bType4Only Then
            sSql = sSql & " AND tblTestartCat.RelevanceID <> -100 "
        End If
        sSql = sSql & "UNION "
        ' tblReaction, utype 3
        sSql = sSql & "SELECT DISTINCT tblSubstance.substancename, tblTestartCat.testart_def, '' AS relevance_def, " & _
                       "0 AS catvalue, " & _
                       "(SELECT cattext FROM  tblSelectionCat " & _
                               "WHERE tblSelectionCat.catvalue = 0 AND tblSelectionCat.catid = 11 AND tblSelectionCat.LangID = " & sLanguageId & ") AS cattext, " & _
                       "tblReaction.[position], tblReaction.blockid, tblTestartCat.RelevanceID, 3 AS utype, 0 AS kltx_rel_id, '' AS Description , tblPatchTest.datepatchtest, " & _
                       "tblTestsubst.substanceid, 0 AS RelevanceID "
        If bReducedReactionPrinting AndAlso Options.ContainsKey("FullReactionOnly") AndAlso CType(Options.Item("FullReactionOnly"), Boolean) = True Then
            sSql = sSql & "FROM (((((((tblReactionCat LEFT JOIN tblReaction ON (tblReaction.reactid = tblReactionCat.reactid " & _
                                        "AND tblReactionCat.positive = 1 AND tblReactionCat.LangID = " & sLanguageId & ")) "
        Else
            sSql = sSql & "FROM (((((((tblReactionCat LEFT JOIN tblReaction ON (tblReaction.reactid = tblReactionCat.reactid " & _
                                        "AND tblReactionCat.positive > 0 AND tblReactionCat.LangID = " & sLanguageId & ")) "
        End If
        sSql = sSql & "LEFT JOIN tblBlock ON (tblBlock.blockid = tblReaction.blockid)) "
        sSql = sSql & "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid " & _
                                                  "AND tblTestartCat.LangID = " & sLanguageId
        If bShowAll Then
            sSql = sSql & " )) "
        Else
            sSql = sSql & " AND (tblTestartCat.RelevanceID <> -100 OR tblTestartCat.RelevanceID IS NULL))) "
        End If

        sSql = sSql & "LEFT JOIN tblBlocksubst ON (tblReaction.blockid = tblBlocksubst.blockid " & _
                                                  "AND tblReaction.[position] = tblBlocksubst.[position])) "
        sSql = sSql & "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        sSql = sSql & "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
        sSql = sSql & "LEFT JOIN tblPatchTest ON (tblReaction.fallid = tblPatchTest.fallid " & _
                                                  "AND tblReaction.blockid = tblPatchTest.blockid)) "
        sSql = sSql & "WHERE tblTestartCat.testart_def <>'' AND tblReaction.fallid = " & sActualCase & " "
        If bType4Only Then
            sSql = sSql & " AND tblTestartCat.RelevanceID <> -100 "
        End If
        ' This ORDER BY applies to the whole UNION; bTestartSort groups rows by test type before
        ' sorting by substance name.
        If bTestartSort Then
            sSql = sSql & "ORDER BY tblTestartCat.testart_def, substancename, tblReaction.blockid, tblReaction.[position] "
        Else
            sSql = sSql & "ORDER BY substancename, tblReaction.blockid, tblReaction.[position] "
        End If
        Dim ds As DataSet
        Using dbase As New Database(tConnection, "tblReaction")
            Dim sErrorText As String = dbase.SqlDataSet(sSql)
            If String.IsNullOrWhiteSpace(sErrorText) Then
                Dim sData() As String = Nothing
                ' Column 8 holds the utype, so the pruning pass below runs only when at least one
                ' utype 1 row came back.
                dbase.GetDataColumn(sData, 8)
                If Not Array.IndexOf(sData, "1") = -1 Then
                    For Each row As DataRow In dbase.GetDataSet.Tables("tblReaction").Rows
                        Try
                            ' A utype 3 row is deleted once a utype 1 row with the same substance
                            ' name is found, so an assessed substance appears with its assessment
                            ' and not a second time as a bare reaction.
                            If row(8).ToString = "3" Then
                                For Each row1 As DataRow In dbase.GetDataSet.Tables("tblReaction").Rows
                                    Try
                                        If row1(8).ToString = "1" AndAlso row(0).ToString = row1(0).ToString AndAlso row(0).ToString = row1(0).ToString Then
                                            row.Delete()
                                            Exit For
                                        End If
                                    Catch ex As Exception

                                    End Try
                                Next
                            End If
                        Catch ex As Exception

                        End Try

                    Next
                End If
                If Not (dbase.GetDataSet.Tables("tblReaction") Is Nothing) Then
                    For Each r As DataRow In dbase.GetDataSet.Tables("tblReaction").Rows
                        Try
                            ' Column 10 receives the free text for the kltx_rel_id in column 9; if
                            ' loading it throws, the column stays empty.
                            r(10) = GetDescription(r(9).ToString)
                        Catch ex As Exception

                        End Try
                        Try
                            ' For a test type marked -100, the relevance text becomes
                            ' sRelevanceText. Otherwise dicRelevanceId maps the assessment
                            ' RelevanceID in column 13 to its text, and an id missing from the
                            ' dictionary keeps the text from the database.
                            If r(7).ToString = "-100" Then
                                r(2) = sRelevanceText
                            Else
                                If dicRelevanceId.ContainsKey(r(13).ToString) Then
                                    r(2) = dicRelevanceId(r(13).ToString)
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                    ' lstSubdata is cleared on every call and then refilled with the rows this
                    ' pass drops as duplicates.
                    lstSubdata.Clear()
                    ' Both loops run backwards over every ordered pair of rows. Rows i and j count
                    ' as duplicates when they share a real substanceid (not -999), or when both
                    ' are patient substances (-999) with the same name. Row i is then recorded and
                    ' deleted. Any exception within a pair is swallowed and that pair is skipped.
                    For i As Integer = dbase.GetDataSet.Tables("tblReaction").Rows.Count - 1 To 0 Step -1
                        For j As Integer = dbase.GetDataSet.Tables("tblReaction").Rows.Count - 1 To 0 Step -1
                            Try
                                If i <> j Then
                                    Dim bFound1 As Boolean = (dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(12).ToString = _
                                           dbase.GetDataSet.Tables("tblReaction").Rows(j).Item(12).ToString) AndAlso
                                           dbase.GetDataSet.Tables("tblReaction").Rows(j).Item(12).ToString <> "-999" AndAlso
                                           dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(12).ToString <> "-999"
                                    Dim bFound2 As Boolean = (dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(0).ToString = _
                                            dbase.GetDataSet.Tables("tblReaction").Rows(j).Item(0).ToString) AndAlso
                                            dbase.GetDataSet.Tables("tblReaction").Rows(j).Item(12).ToString = "-999" AndAlso
                                            dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(12).ToString = "-999"
                                    If bFound1 Or bFound2 Then
                                        Dim subdata As New SUBDATA
                                        subdata.sSubstanceName = dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(0).ToString
                                        subdata.sSubstance = dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(12).ToString
                                        ' The numeric block is the block id minus its last six
                                        ' characters, so blockid "12000003" gives 12. A block id
                                        ' of six characters or fewer throws, and the pair is
                                        ' skipped without recording or deleting.
                                        subdata.nBlock = Convert.ToInt32(dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(6).ToString.Substring(0, dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(6).ToString.Length - 6))
                                        subdata.sBlockId = dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(6).ToString
                                        subdata.sPosition = dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(5).ToString
                                        ' CDate throws on a NULL patch test date, and then neither
                                        ' the record nor the delete below takes place.
                                        subdata.sDate = Date2ISODate(CDate(dbase.GetDataSet.Tables("tblReaction").Rows(i).Item(11)))
                                        lstSubdata.Add(subdata)

                                        dbase.GetDataSet.Tables("tblReaction").Rows(i).Delete()
                                    End If
                                End If
                            Catch ex As Exception

                            End Try
                        Next
                    Next
                End If
            Else
                ' On a SQL error, only the error text and the full statement are logged. The utype
                ' 2 pass below still runs and the Database's data set is still returned.
                Using sr As New Log("", 1, True)
                    If Not String.IsNullOrWhiteSpace(sErrorText) Then
                        sr.WriteLog("WadCasePrinting GetRelevance : " & sErrorText & Environment.NewLine & "   SQL :" & sSql, 1)
                    End If
                End Using
            End If

            ' Runs on both paths. Patient substances (utype 2) are cut down to the first row for
            ' each trimmed name, whatever their block or position; later rows with the same name
            ' are deleted.
            Dim dictestart As New Dictionary(Of String, String)
            Try
                If dbase.GetDataSet.Tables.Count > 0 Then
                    For Each r As DataRow In dbase.GetDataSet.Tables("tblReaction").Rows
                        Try
                            If r(8).ToString = "2" Then
                                If dictestart.ContainsKey(r(0).ToString.Trim) Then
                                    r.Delete()
                                Else
                                    dictestart.Add(r(0).ToString.Trim, "")
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                End If
            Catch ex As Exception

            End Try
            ' The reference is taken inside the Using block, so the set edited by the passes above
            ' is what the caller gets after the Database is disposed.
            ds = dbase.GetDataSet
        End Using
        Return ds
    End Function
    ''' <summary>
    ''' Returns the free text with the given id via WadFreeTextS. A null, empty or whitespace id
    ''' returns an empty string without any lookup.
    ''' </summary>
    Private Function GetDescription(ByVal sDescriptionId As String) As String
        Dim wfs As WadFreeTextS
        If Not String.IsNullOrWhiteSpace(sDescriptionId) Then
            wfs = New WadFreeTextS(tConnection, oOptions)
            wfs.LoadText(sDescriptionId)
            Return wfs.GetText
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Loads, through WadFreeTextS, the free text stored for the current case under the second key
    ''' "1", and returns it.
    ''' </summary>
    Private Function FindingsTextData() As String
        Dim wfs As New WadFreeTextS(tConnection, oOptions)
        wfs.LoadText(sActualCase, "1")
        Return wfs.GetText
    End Function
    ''' <summary>
    ''' Returns the Header option as text; if reading it throws for any reason, an empty string is
    ''' returned.
    ''' </summary>
    Private Function GetHeader() As String
        Try
            Return Options.Item("Header").ToString()
        Catch ex As Exception

        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Same pattern as GetHeader, applied to the Footer option.
    ''' </summary>
    Private Function GetFooter() As String
        Try
            Return Options.Item("Footer").ToString
        Catch ex As Exception

        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Same pattern as GetHeader for the LogoFile option; the stored value is returned unchanged.
    ''' </summary>
    Private Function GetLogo() As String
        Try
            Return Options.Item("LogoFile").ToString
        Catch ex As Exception

        End Try
        Return ""
    End Function
    ''' <summary>
    ''' Builds a file name from the KisFormatstring option by replacing placeholders written in
    ''' either case. %F is the case id and %K the KIS case id. %N, %V, %D and %S are fields 0, 1, 3
    ''' and 4 of the comma-separated patient text, with %D converted to an ISO date. %P is the
    ''' patient id and %C the consultation date in ISO form. If the option cannot be read, the
    ''' result is empty.
    ''' </summary>
    Private Function CreateKisFilename() As String
        Dim sReturn As String = ""
        ' The patient box text is split at commas; field 2 is not used. If a field is missing, the
        ' index error is caught and its placeholder stays in the name.
        Dim sData() As String = coPatient.Text.Split(","c)
        Try
            sReturn = Options.Item("KisFormatstring").ToString()
            If sReturn.Contains("%F") OrElse sReturn.Contains("%f") Then
                Try
                    sReturn = sReturn.Replace("%F", sActualCase.Trim)
                    sReturn = sReturn.Replace("%f", sActualCase.Trim)
                Catch ex As Exception
                End Try
            End If
            If sReturn.Contains("%K") OrElse sReturn.Contains("%k") Then
                Try
                    ' GetFallIdKis runs its query once for each of these two Replace lines.
                    sReturn = sReturn.Replace("%K", GetFallIdKis())
                    sReturn = sReturn.Replace("%k", GetFallIdKis())
                Catch ex As Exception
                End Try
            End If
            If sReturn.Contains("%N") OrElse sReturn.Contains("%n") Then
                Try
                    sReturn = sReturn.Replace("%N", sData(0).Trim)
                    sReturn = sReturn.Replace("%n", sData(0).Trim)
                Catch ex As Exception
                End Try
            End If
            If sReturn.Contains("%V") OrElse sReturn.Contains("%v") Then
                Try
                    sReturn = sReturn.Replace("%V", sData(1).Trim)
                    sReturn = sReturn.Replace("%v", sData(1).Trim)
                Catch ex As Exception
                End Try
            End If
            If sReturn.Contains("%D") OrElse sReturn.Contains("%d") Then
                Try
                    sReturn = sReturn.Replace("%D", String2ISODate(sData(3)).Trim)
                    sReturn = sReturn.Replace("%d", String2ISODate(sData(3)).Trim)
                Catch ex As Exception
                End Try
            End If
            If sReturn.Contains("%S") OrElse sReturn.Contains("%s") Then
                Try
                    sReturn = sReturn.Replace("%S", sData(4).Trim)
                    sReturn = sReturn.Replace("%s", sData(4).Trim)
                Catch ex As Exception
                End Try
            End If
            If sReturn.Contains("%P") OrElse sReturn.Contains("%p") Then
                Try
                    sReturn = sReturn.Replace("%P", sActualPatient.Trim)
                    sReturn = sReturn.Replace("%p", sActualPatient.Trim)
                Catch ex As Exception
                End Try
            End If
            If sReturn.Contains("%C") OrElse sReturn.Contains("%c") Then
                Try
                    sReturn = sReturn.Replace("%C", Date2ISODate(dtpConsultation.Value).Trim)
                    sReturn = sReturn.Replace("%c", Date2ISODate(dtpConsultation.Value).Trim)
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception

        End Try
        ' Characters that are not allowed in file names become "_", then surrounding spaces and
        ' one trailing "_" are removed. For example, format "%F_%S" with case 123 and an empty
        ' field 4 gives "123_", which becomes "123".
        sReturn = RemoveInvalidFileNameChars(sReturn, "_")
        sReturn = sReturn.Trim
        If sReturn.EndsWith("_") Then
            sReturn = sReturn.Substring(0, sReturn.Length - 1)
        End If
        Return sReturn
    End Function
    ''' <summary>
    ''' Reads the KIS case id from the NORVIVEX or IVDK case table, depending on bNorvivex. It returns ""
    ''' when no row exists.
    ''' </summary>
    Private Function GetFallIdKis() As String
        Dim sReturn As String
        Dim sSql As String
        ' bNorvivex selects tblCaseNorvivex; otherwise tblCaseALDATRA is read. In both cases the
        ' row is looked up by the current fallid.
        If bNorvivex Then
            sSql = "SELECT fallidkis FROM tblCaseNorvivex WHERE fallid = " & sActualCase & " "
        Else
            sSql = "SELECT fallidkis FROM tblCaseALDATRA WHERE fallid = " & sActualCase & " "
        End If
        ' The table name passed to Database is the same for both queries; the SQL text decides
        ' which table is actually read.
        Using db As New Database(tConnection, "tblCaseALDATRA")
            db.SqlDataSet(sSql)
            If db.DataRowCount > 0 Then
                ' Only column 0 of row 0 is used, trimmed, so if several rows exist for the case,
                ' the first one returned wins.
                Dim sData() As String = Nothing : db.GetDataRow(sData, 0)
                sReturn = sData(0).Trim
            Else
                sReturn = ""
            End If
        End Using
        Return sReturn
    End Function
#End Region
End Class
