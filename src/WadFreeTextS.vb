''' <summary>
''' Free texts of a case: the text itself is kept in tblFreeText as numbered lines (kltxid,
''' [lineno], textfield), and tblFreeTextContext (fallid, kltxid, context) ties a text to a case
''' and a context ("1" letter/findings, "99" plain text, ...). Relevance and other rows keep only
''' the kltxid.
''' </summary>
Public Class WadFreeTextS

    ''' <summary>Length of one stored line of tblFreeText.textfield.</summary>
    Private Const nLineLength As Integer = 250

    Private tConnection As DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging
    Private sText As String = ""
    Private sKltxId As String = ""

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        Me.tConnection = tConnection
        If Not oOptions Is Nothing Then Me.oOptions = oOptions
        oLogging = New WadLogging(tConnection)
    End Sub

    Public Function GetText() As String
        Return sText
    End Function

    Public Function GetKltxId() As String
        Return sKltxId
    End Function

    ''' <summary>
    ''' Loads the text with this id. Returns False when the id is empty or no line is stored; the
    ''' id is kept all the same.
    ''' </summary>
    Public Function LoadText(ByVal sKltxId As String) As Boolean

        sText = ""
        Me.sKltxId = ""
        If Not IsId(sKltxId) Then Return False
        Me.sKltxId = sKltxId.Trim

        Dim sLine() As String = Nothing
        Dim oText As New System.Text.StringBuilder
        Using oDb As New Database(tConnection, "tblFreeText")
            If Not String.IsNullOrWhiteSpace(oDb.SqlDataSet("SELECT textfield FROM tblFreeText WHERE kltxid = " & Me.sKltxId & " ORDER BY [lineno] ")) Then
                Return False
            End If
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sLine, i)
                oText.Append(sLine(0))
            Next
            sText = oText.ToString
            Return oDb.DataRowCount > 0
        End Using

    End Function

    ''' <summary>
    ''' Loads the text of a case in a context. Returns False when the case has no text in this
    ''' context.
    ''' </summary>
    Public Function LoadText(ByVal sCase As String, ByVal sContext As String) As Boolean

        sText = ""
        sKltxId = ""
        If Not IsId(sCase) OrElse Not IsId(sContext) Then Return False

        Dim sId As String = FindKltxId(sCase, sContext)
        If String.IsNullOrWhiteSpace(sId) Then Return False

        LoadText(sId)
        sKltxId = sId
        Return True

    End Function

    ''' <summary>
    ''' Writes the text under sKltxId (a new id when empty) and ties it to the case and context.
    ''' Returns True when an error occurred.
    ''' </summary>
    Public Function SaveText(ByVal sCase As String, ByVal sContext As String, ByVal sKltxId As String, ByVal sText As String) As Boolean

        Dim sError As String = ""
        Dim sOldValues As String
        Dim bHFG As Boolean = oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG"))

        If Not IsId(sCase) OrElse Not IsId(sContext) Then Return True
        If sText Is Nothing Then sText = ""

        ' An empty id gets a new one; the caller reads it back with GetKltxId.
        If Not IsId(sKltxId) Then sKltxId = GetNextKltxId()
        sKltxId = sKltxId.Trim

        Using oDb As New Database(tConnection, "tblFreeText")

            If bHFG Then
                sOldValues = ""
                oDb.SqlDataSet("SELECT * FROM tblFreeText WHERE kltxid = " & sKltxId & " ")
                For i As Integer = 0 To oDb.DataRowCount - 1
                    Dim sRow As String = ""
                    oDb.GetDataRow(sRow, i)
                    sOldValues &= sRow & Environment.NewLine
                Next
                oDb.ClearDataSet()
                oLogging.WriteLog("DELETE FROM tblFreeText WHERE kltxid = " & sKltxId & " ", sOldValues)
            End If
            sError &= oDb.ExecuteSql("DELETE FROM tblFreeText WHERE kltxid = " & sKltxId & " ")

            Dim nLine As Integer = 1
            Dim nPos As Integer = 0
            Do While nPos < sText.Length
                Dim sPart As String = sText.Substring(nPos, Math.Min(nLineLength, sText.Length - nPos))
                oDb.ClearValues()
                oDb.AddValue("kltxid", sKltxId)
                oDb.AddValue("[lineno]", nLine.ToString)
                oDb.AddValue("textfield", sPart, True)
                If bHFG Then oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
                sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)
                nPos += nLineLength
                nLine += 1
            Loop

            ' The context row ties the text to the case, so that deleting the case deletes it.
            oDb.DataTableName = "tblFreeTextContext"
            oDb.ClearDataSet()
            oDb.SqlDataSet("SELECT kltxid FROM tblFreeTextContext WHERE fallid = " & sCase.Trim & " AND kltxid = " & sKltxId & " ")
            If oDb.DataRowCount = 0 Then
                oDb.ClearValues()
                oDb.AddValue("fallid", sCase.Trim)
                oDb.AddValue("kltxid", sKltxId)
                oDb.AddValue("context", sContext.Trim)
                If bHFG Then oLogging.WriteLog(oDb.Insert(oDb.GetColumnString, oDb.GetValueString, True), "-")
                sError &= oDb.Insert(oDb.GetColumnString, oDb.GetValueString)
            End If

        End Using

        Me.sKltxId = sKltxId
        Me.sText = sText

        Return Not String.IsNullOrWhiteSpace(sError)

    End Function

    Private Function FindKltxId(ByVal sCase As String, ByVal sContext As String) As String
        Dim sData() As String = Nothing
        Using oDb As New Database(tConnection, "tblFreeTextContext")
            oDb.SqlDataSet("SELECT kltxid FROM tblFreeTextContext WHERE fallid = " & sCase.Trim & " AND context = " & sContext.Trim & " ")
            If oDb.DataRowCount > 0 Then
                oDb.GetDataRow(sData, 0)
                Return sData(0)
            End If
        End Using
        Return ""
    End Function

    ''' <summary>
    ''' The next id lies above every id in use, as texts without lines keep their id in the
    ''' context table.
    ''' </summary>
    Private Function GetNextKltxId() As String
        Dim nMax As Long = 0
        Dim nValue As Long
        Dim sData() As String = Nothing
        Using oDb As New Database(tConnection, "tblFreeText")
            For Each sSql As String In {"SELECT MAX(kltxid) FROM tblFreeText", "SELECT MAX(kltxid) FROM tblFreeTextContext"}
                oDb.ClearDataSet()
                oDb.SqlDataSet(sSql)
                If oDb.DataRowCount > 0 Then
                    oDb.GetDataRow(sData, 0)
                    If Long.TryParse(sData(0), nValue) AndAlso nValue > nMax Then nMax = nValue
                End If
            Next
        End Using
        Return (nMax + 1).ToString
    End Function

    ''' <summary>Ids and contexts are whole numbers; "0" counts as no id.</summary>
    Private Shared Function IsId(ByVal sValue As String) As Boolean
        Dim nValue As Long
        Return Not String.IsNullOrWhiteSpace(sValue) AndAlso Long.TryParse(sValue.Trim, nValue) AndAlso nValue <> 0
    End Function

End Class
