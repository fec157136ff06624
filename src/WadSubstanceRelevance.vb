' Lets the user mark each test type of one language as relevant or not in a grid, and writes
' changed marks back to tblTestartCat. On load, PopulateRelevance reads the test types with their
' current relevance text, then adds an editable combo column seeded with a copy of that text.
' SaveData compares the combo column with the hidden original column and issues an UPDATE only for
' rows that differ. Key handling can save and close (Home), confirm cancel (End), capture the form
' as PNG (F12), set up help (F1) and turn Enter into Tab, each governed by entries in the shared
' options dictionary.
#Region "Imports"
Imports System.Windows.Forms
#End Region

Public Class WadSubstanceRelevance

#Region "Variablen"
    Private oLanguage As New Language
    Private oAlternatingRowsColor As Drawing.Color
    ''' <summary>
    ''' Replaced by the connection passed to the constructor, which also feeds the logging object.
    ''' </summary>
    Private tConnection As New DB_Connection
    ''' <summary>
    ''' Starts as an empty dictionary, so ContainsKey calls elsewhere work even when the constructor
    ''' receives Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging
    Private sLanguageId As String
#End Region


#Region "Initialisierung"
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        InitializeComponent()
        If Not (oOptions Is Nothing) Then
            If oOptions.ContainsKey("Style") Then
                ' Style is set before FormChangeLanguage runs, so it is already in effect for that
                ' call.
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
            End If
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "") 'Sprachanpassung
        Me.tConnection = tConnection
        oLogging = New WadLogging(tConnection)
    End Sub

    Private Sub WadSubstanceRelevance_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Both values fall back to defaults when the options lack them; the language id is
        ' inserted directly into the SQL text in PopulateRelevance.
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            oAlternatingRowsColor = Drawing.Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Else
            oAlternatingRowsColor = Drawing.Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions("language").ToString
        Else
            sLanguageId = "2001"
        End If
        ' Runs after the language id is set, since both queries filter on it.
        PopulateRelevance()
    End Sub
#End Region

#Region "Aktionen"
    Private Sub pbSave_Click(sender As Object, e As EventArgs) Handles pbSave.Click
        SaveData()
        Close()
    End Sub

    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click

        Close()
    End Sub
#End Region

#Region "Methoden"
    Private Sub PopulateRelevance()

        Dim sSql_Select As String
        ' The LEFT JOIN keeps test types that have no matching relevance entry; their
        ' relevance_def then comes back as a database null.
        sSql_Select = "SELECT testart_def, relevance_def, testartid FROM tblTestartCat LEFT JOIN tblRelevanceCat ON "
        sSql_Select &= " (tblTestartCat.RelevanceID = tblRelevanceCat.RelevanceID AND tblTestartCat.LangID = tblRelevanceCat.LangID) " & _
            "WHERE tblTestartCat.LangID = " & sLanguageId & " "

        sSql_Select &= "ORDER BY testartId "

        Using db_view As New Database(tConnection, "tblData")
            Using db_combo As New Database(tConnection, "tblSelect")
                db_view.SqlDataSet(sSql_Select)
                db_view.DataTableName = "tblSelect"
                ' The UNION removes duplicates, so the first branch yields a single empty entry;
                ' the second adds the relevance text stored under id -100 for this language.
                sSql_Select = "SELECT '' AS relevance_def FROM tblRelevanceCat " & _
                    "UNION SELECT relevance_def FROM tblRelevanceCat WHERE relevanceid= -100 AND LangID = " & sLanguageId & " "

                db_combo.SqlDataSet(sSql_Select)


                ' Expected layout: column 0 test type text, column 1 original relevance text
                ' (hidden), column 2 test type id (hidden); the combo column added below becomes
                ' column 3.
                tblData.DataSource = db_view.GetDataSet().Tables("tblData")
                'Aktivieren der AlternateRowsColors
                Try
                    tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                    tblData.Columns(0).HeaderText = oLanguage.CT("Testart")
                    tblData.Columns(0).ReadOnly = True

                    tblData.Columns(1).Visible = False
                    tblData.Columns(2).Visible = False

                Catch
                End Try

                Using oCombo As New DataGridViewComboBoxColumn()
                    oCombo.HeaderText = oLanguage.CT("Relevanz")
                    oCombo.Name = "relevance_def2"
                    oCombo.FlatStyle = Windows.Forms.FlatStyle.Flat
                    Dim teile() As String = Nothing
                    Try
                        ' The first element returned for result rows 0 and 1 becomes a combo item,
                        ' giving an empty choice and the relevance text.
                        db_combo.GetDataRow(teile, 0)
                        oCombo.Items.Add(teile(0))
                        db_combo.GetDataRow(teile, 1)
                        oCombo.Items.Add(teile(0))

                    Catch
                    End Try
                    tblData.Columns.Add(oCombo)
                End Using
            End Using
        End Using

        Try
            ' Copies each original value into the combo column so SaveData can detect edits by
            ' comparing column 3 with column 1.
            For iRow As Integer = 0 To tblData.RowCount - 1
                tblData.Rows(iRow).Cells(3).Value = tblData.Rows(iRow).Cells(1).Value
            Next
            ' Sorting is switched off for all four columns, so the rows stay in the testartId
            ' order of the query.
            tblData.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            tblData.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblData.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            tblData.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
        Catch
        End Try

        tblData.Refresh()
        ' Processes pending window messages so the filled grid is painted before the load
        ' continues.
        Application.DoEvents()
    End Sub

    Private Sub SaveData()
        Using db_save As New Database(tConnection, "tblData")
            For iRow = 0 To tblData.RowCount - 1
                ' Replacing Nothing with an empty string lets the ToString comparison below run; a
                ' database null already gives an empty string through ToString.
                If tblData.Rows(iRow).Cells(1).Value Is Nothing Then
                    tblData.Rows(iRow).Cells(1).Value = ""
                End If

                If tblData.Rows(iRow).Cells(3).Value Is Nothing Then
                    tblData.Rows(iRow).Cells(3).Value = ""
                End If

                ' Example: column 1 holds the relevance text and the user picks the empty entry in
                ' column 3; the values differ, the new value is blank, so sRelevanz is "0" and the
                ' statement becomes UPDATE tblTestartCat SET RelevanceID =0 WHERE testartid = '…'.
                If tblData.Rows(iRow).Cells(3).Value.ToString <> tblData.Rows(iRow).Cells(1).Value.ToString Then
                    Dim sRelevanz As String
                    If String.IsNullOrWhiteSpace(tblData.Rows(iRow).Cells(3).Value.ToString) Then
                        sRelevanz = "0"
                    Else
                        sRelevanz = "-100"
                    End If

                    ' Doubling single quotes keeps an id such as O'x intact inside the quoted
                    ' literal, giving O''x.
                    Dim sTestartId As String = tblData.Rows(iRow).Cells(2).Value.ToString.Replace("'", "''")
                    Dim sSql As String = "UPDATE tblTestartCat SET RelevanceID =" & sRelevanz & " WHERE testartid = '" & sTestartId & "' "
                    ' When the HFG option is true, the current row is read before ExecuteSql runs,
                    ' so the log records the planned statement next to the state before the
                    ' change.
                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                        Dim psWert = ""
                        db_save.SqlDataSet("SELECT * FROM tblTestartCat WHERE testartid = '" & sTestartId & "' ")
                        db_save.GetDataRow(psWert, 0)
                        oLogging.WriteLog(sSql, psWert)
                    End If
                    db_save.ExecuteSql(sSql)
                End If
            Next
        End Using
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F12
                'Formular als Bild speichern
                Using dlg As New SaveFileDialog()
                    dlg.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    dlg.Filter = "PNG (*.png)|*.png"
                    ' The name is built from the form caption with characters unsuitable for file
                    ' names removed, plus the date with its hyphens stripped.
                    dlg.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        dlg.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        dlg.InitialDirectory = GetBaseDirectory()
                    End If
                    ' The form is drawn into a bitmap of its full size before the dialog opens;
                    ' the file is written only when the user confirms with OK.
                    Using bmp As New Drawing.Bitmap(Width, Height)
                        Dim rect As New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(bmp, rect)
                        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            bmp.Save(dlg.FileName, Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home
                Try
                    ' A missing Home option throws from the dictionary lookup and lands in the
                    ' Catch, which passes the key on. EndEdit commits a pending cell edit so
                    ' SaveData sees the last choice.
                    If CType(oOptions("Home"), Boolean) Then
                        '+++ Daten speichern +++
                        tblData.EndEdit()
                        SaveData()

                        Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    ' Cancelling needs a Yes answer; the default button is No.
                    If CType(oOptions("Ende"), Boolean) Then
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            'Close Form
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.F1
                ' Sets the help keyword, help file and topic navigation on the help provider; the
                ' key is then reported as handled.
                hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_testart_relevanz"))
                hpHelp.HelpNamespace = GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.Return
                Try
                    ' With TabReturn set, Enter is replaced by a Tab keystroke, so focus moves to
                    ' the next control.
                    If CType(oOptions("TabReturn"), Boolean) Then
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
        ' Reaching here means the key was handled, so it is not passed to the base class.
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Because a handler is attached, the grid does not show its default error dialog, for example
    ''' when a cell value is not among the combo items.
    ''' </summary>
    Private Sub tblData_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles tblData.DataError


    End Sub

    Private Sub tblData_GotFocus(sender As Object, e As EventArgs) Handles tblData.GotFocus
        ' Cell tooltips are shown only while the grid has focus and are switched off again in
        ' LostFocus.
        tblData.ShowCellToolTips = True
    End Sub

    Private Sub tblData_LostFocus(sender As Object, e As EventArgs) Handles tblData.LostFocus
        tblData.ShowCellToolTips = False
    End Sub

    Private Sub WadSubstanceRelevance_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' oLanguage is created with the form and released here when the form is disposed.
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub
End Class
