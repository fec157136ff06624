''' <summary>
''' Job history of the case's patient: the current jobs of the anamnesis (codes of catalog 17)
''' and the stored occupations of tblOccupatHist with their periods and skin changes
''' (catalog 104), shown read-only.
''' </summary>
Public Class WadJobNorvivex

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Taken from the option AlternatingRowsColor as an ARGB integer. Without that option it is a
    ''' pale yellow (254, 254, 216).
    ''' </summary>
    Private oAlternatingRowsColor As Color
    Private sLanguageId As String = "2001"
    Private sCase As String

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sCase As String,
                   ByVal bCurrentJobs As Boolean, ByVal sJob1 As String, ByVal sJob2 As String,
                   ByVal bHistoric As Boolean, ByVal bExtendedGender As Boolean)

        MyBase.New()

        InitializeComponent()

        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = CInt(oOptions.Item("Style"))
            End If
            If oOptions.ContainsKey("language") Then sLanguageId = oOptions.Item("language").ToString
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")

        ' The field is read here rather than the parameter: the field stays a dictionary even when
        ' the caller passes Nothing.
        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            oAlternatingRowsColor = Color.FromArgb(CType(Me.oOptions.Item("AlternatingRowsColor"), System.Int32))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        Me.tConnection = tConnection
        ' The case is kept in its SqlNumber form because PopulateData puts it straight into the
        ' SQL text.
        Me.sCase = SqlNumber(sCase)

        ' The job labels get the gender form of the options, as in the printed case.
        Dim bHFG As Boolean = Me.oOptions.ContainsKey("HFG") AndAlso CBool(Me.oOptions("HFG"))
        ' The gender form is computed once and added to both job captions.
        Dim sGender As String = GetGenderString(tConnection, False, bHFG, bExtendedGender, sLanguageId)
        lbJob1.Text = lbJob1.Text & " " & sGender
        lbJob2.Text = lbJob2.Text & " " & sGender

        ' bCurrentJobs shows or hides the captions and the texts of both current jobs together.
        lbJob1.Visible = bCurrentJobs
        lbJob1Text.Visible = bCurrentJobs
        lbJob2.Visible = bCurrentJobs
        lbJob2Text.Visible = bCurrentJobs
        ' The code is followed by its catalog 17 text. For example, code 5 with text "Baker" gives
        ' "5 Baker". An empty code gives "", because CatText returns "" and Trim removes the
        ' blank.
        lbJob1Text.Text = (sJob1 & " " & CatText(sJob1, "17")).Trim
        lbJob2Text.Text = (sJob2 & " " & CatText(sJob2, "17")).Trim

        PopulateData()

    End Sub

    Private Sub PopulateData()

        Dim sData() As String = Nothing
        Dim sTable As String = "tblCaseALDATRA"
        ' The table that links the case to its patient depends on the NORVIVEX option.
        If oOptions.ContainsKey("NORVIVEX") AndAlso CBool(oOptions("NORVIVEX")) Then sTable = "tblCaseNorvivex"

        ' The columns are rebuilt on each call, so running PopulateData again does not add them
        ' twice.
        tblData.Columns.Clear()
        tblData.Columns.Add("occupid", oLanguage.CT("Beruf"))
        tblData.Columns.Add("occupation", oLanguage.CT("Berufsbezeichnung"))
        tblData.Columns.Add("active_from", oLanguage.CT("von"))
        tblData.Columns.Add("active_to", oLanguage.CT("bis"))
        tblData.Columns.Add("changes_skin", oLanguage.CT("Hautveränderungen"))
        tblData.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

        Using oDb As New Database(tConnection, "tblOccupatHist")
            ' The patient is found through the case, so an unknown case leaves the grid empty.
            ' Rows come oldest first by active_from.
            oDb.SqlDataSet("SELECT occupid, active_from, active_to, changes_skin FROM tblOccupatHist " &
                           "WHERE ipatid IN (SELECT ipatid FROM " & sTable & " WHERE fallid = " & sCase & ") ORDER BY active_from ")
            For i As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(sData, i)
                ' Each row calls CatText twice, and each call opens its own database query.
                tblData.Rows.Add(sData(0), CatText(sData(0), "17"), sData(1), sData(2), CatText(sData(3), "104"))
            Next
        End Using

        ' No row starts out selected.
        tblData.ClearSelection()

    End Sub

    ''' <summary>Text of a catalog value (tblSelectionCat) in the language; "" when none.</summary>
    Private Function CatText(ByVal sValue As String, ByVal sCatId As String) As String
        Dim sData() As String = Nothing
        ' A value that SqlNumber turns into NULL skips the query and gives no text.
        If SqlNumber(sValue) = "NULL" Then Return ""
        Using oDb As New Database(tConnection, "tblSelectionCat")
            ' Only the first matching row is used for this catalog id, value and language.
            oDb.SqlDataSet("SELECT cattext FROM tblSelectionCat WHERE catid = " & sCatId & " AND catvalue = " & SqlNumber(sValue) &
                           " AND LangID = " & SqlNumber(sLanguageId) & " ")
            If oDb.DataRowCount > 0 Then
                oDb.GetDataRow(sData, 0)
                Return sData(0)
            End If
        End Using
        Return ""
    End Function

    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F1 points the help provider at this window's topic and returns True, so the key goes no
        ' further.
        If keyData = Keys.F1 Then
            Me.hpHelp.SetHelpKeyword(Me, GetHelpIndex("WadJobNorvivex"))
            Me.hpHelp.HelpNamespace = GetHelpFile()
            Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub WadJobNorvivex_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' The language helper is released together with the form.
        oLanguage?.Dispose()
    End Sub

End Class
