Imports System.Windows.Forms
Public Class WadAdditionalQuestions

    ''' <summary>
    ''' Language object that sets the control style and zoom, translates the form and supplies the
    ''' translated header and message texts through CT; it is disposed in the Disposed handler.
    ''' </summary>
    Private oLanguage As New Language
    ''' <summary>
    ''' Starts as an empty dictionary and is replaced only by a non-null argument, so the
    ''' ContainsKey checks below never run against Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging
    Private oAlternatingRowsColor As Color
    Private tConnection As DB_Connection
    Private sCase As String
    ''' <summary>
    ''' Holds the answer options for every field (addonfieldid, auspr_codeid, auspr_text), ordered
    ''' by field and code; it stays open after loading because RowsAdded and SaveAdditionalQuestions
    ''' still read it.
    ''' </summary>
    Private dbAnaAuspr As Database
    ''' <summary>
    ''' Shared with tblData_RowsAdded: PopulateData sets it to the current field id just before
    ''' Rows.Add, and the handler uses it to choose which options go into the new row's combo box.
    ''' </summary>
    Private sAddonField As String = ""
    Private sDate As String
    Private bHasData As Boolean = False
    ''' <summary>
    ''' Maps each addonfieldid to the code it had when loaded, or "-" if none was stored; it is
    ''' filled only when the "HFG" option is true and is passed to the log on save.
    ''' </summary>
    Private dicOldValues As New Dictionary(Of String, String)
    ''' <summary>
    ''' Makes sure columns and rows are built only on the first call to LoadWadAdditionalQuestions.
    ''' </summary>
    Private bStart As Boolean = False
    Private dtConsultation As Date

    ''' <summary>
    ''' sCase is only copied, so the ByRef has no effect on the caller; sDate is the ISO form of the
    ''' consultation date that PopulateData splices into its validity filter.
    ''' </summary>
    Public Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByRef sCase As String, ByVal dtConsultation As Date)
        Me.InitializeComponent()

        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(CInt(oOptions("Style")), Language.ControlStyle)
            End If
            Me.oOptions = oOptions
        End If

        oLanguage.ZoomFactor = nZoomFactor
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.sCase = sCase
        sDate = Date2ISODate(dtConsultation)
        oLogging = New WadLogging(tConnection)
        Me.dtConsultation = dtConsultation
    End Sub

    ''' <summary>
    ''' Must be called after construction to fill the grid; later calls only check the read-only
    ''' rule again.
    ''' </summary>
    Public Sub LoadWadAdditionalQuestions()
        If Not bStart Then
            If oOptions.ContainsKey("AlternatingRowsColor") Then
                oAlternatingRowsColor = Color.FromArgb(CType(oOptions("AlternatingRowsColor"), Integer))
            Else
                ' The default colour is used when the options give no "AlternatingRowsColor"; it
                ' has to be set before PopulateData, which applies it to the grid.
                oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
            End If

            PopulateData()
            bHasData = True
            bStart = True
        End If

        Dim nOlder As Integer
        If oOptions.ContainsKey("YearsOld") Then
            nOlder = Convert.ToInt32(oOptions("YearsOld"))
        Else
            nOlder = 2
        End If

        ' Example: with YearsOld = 2 and a consultation three years old, Now minus two years is
        ' later than the consultation, so the grid becomes read-only. A value of zero or less
        ' turns the check off, and nothing here ever sets ReadOnly back to False.
        If nOlder > 0 Then
            If Date.Now.AddYears(-1 * nOlder) > dtConsultation Then
                tblData.ReadOnly = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returning True swallows the key. End and Home are swallowed when their options are true, and
    ''' Enter becomes a Tab when "TabReturn" is true; a missing key or a value that cannot be
    ''' converted throws, and the Catch falls back to default handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.End
                Try
                    If Not CBool(oOptions("Ende")) Then
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter
                Try
                    If CBool(oOptions("TabReturn")) Then
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Home
                Try
                    If Not CBool(oOptions("Home")) Then
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        Return True
    End Function

    ''' <summary>
    ''' The column order is fixed: 0 is the hidden field id, 1 the question text, 2 the hidden code
    ''' and 3 the answer combo. Cells(3) in RowsAdded and indices 0 and 3 in SaveAdditionalQuestions
    ''' depend on this order.
    ''' </summary>
    Private Sub PopulateData()
        Dim sOutput() As String = Nothing
        Dim sOutput2() As String = Nothing
        Dim sSql As String

        Using c As New DataGridViewTextBoxColumn
            c.HeaderText = "addonfieldid"
            c.Name = "addonfieldid"
            c.Visible = False
            tblData.Columns.Add(c)
        End Using

        Using c As New DataGridViewTextBoxColumn
            c.HeaderText = oLanguage.CT("Zusatzfragen")
            c.Name = "addonfieldid"
            c.ReadOnly = True
            tblData.Columns.Add(c)
        End Using

        Using c As New DataGridViewTextBoxColumn
            c.HeaderText = "auspr_codeid"
            c.Name = "auspr_codeid"
            c.Visible = False
            tblData.Columns.Add(c)
        End Using

        Using c As New DataGridViewComboBoxColumn
            c.HeaderText = oLanguage.CT("Zusatzfragenausprägung")
            c.Name = "auspr_text"
            c.FlatStyle = FlatStyle.Flat
            tblData.Columns.Add(c)
        End Using

        'Add alternating rows color
        tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor


        Using dbWadAddonFields As New Database(tConnection, "tblAna_text")
            Using dbData As New Database(tConnection, "tblAna_data")

                sSql = "SELECT addonfieldid, addonfieldtext FROM tblAna_text "
                ' A field is listed when the consultation date falls between valid_from and
                ' valid_to, or after valid_from with an open valid_to. Only the date literal
                ' syntax differs: SQL Server adds a time part, Access uses # delimiters, and other
                ' databases use a plain quoted string.
                Select Case tConnection.nDatabaseTypeIndex
                    Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                        sSql += "WHERE ('" & sDate & "T00:00:00' BETWEEN valid_from AND valid_to) OR ('" & sDate & "T00:00:00' >= valid_from AND valid_to IS NULL) "
                    Case DB_Connection.eDatabaseType.DB_ACCESS, DB_Connection.eDatabaseType.DB_ACCESS_2007
                        sSql += "WHERE (#" & sDate & "# BETWEEN valid_from AND valid_to) OR (#" & sDate & "# >= valid_from AND valid_to IS NULL) "
                    Case Else
                        sSql += "WHERE ('" & sDate & "' BETWEEN valid_from AND valid_to) OR ('" & sDate & "' >= valid_from AND valid_to IS NULL) "
                End Select
                dbWadAddonFields.SqlDataSet(sSql)
                dbAnaAuspr = New Database(tConnection, "tblAna_auspr")
                sSql = "SELECT addonfieldid, auspr_codeid, auspr_text FROM tblAna_auspr ORDER BY addonfieldid, auspr_codeid "
                dbAnaAuspr.SqlDataSet(sSql)

                ' The LEFT JOIN keeps stored answers even when their code has no matching option
                ' text.
                sSql = "SELECT tblAna_data.addonfieldid, tblAna_data.auspr_codeid, auspr_text FROM  tblAna_data LEFT JOIN tblAna_auspr "
                sSql += "ON (tblAna_data.addonfieldid = tblAna_auspr.addonfieldid AND tblAna_data.auspr_codeid = tblAna_auspr.auspr_codeid) "
                sSql += "WHERE fallid = " & sCase & " ORDER BY tblAna_data.addonfieldid "
                dbData.SqlDataSet(sSql)

                For i As Integer = 0 To dbWadAddonFields.DataRowCount - 1
                    dbWadAddonFields.GetDataRow(sOutput, i)
                    sAddonField = sOutput(0)
                    Dim bContains As Boolean = False
                    ' Linear search for the first stored answer of this field. After Exit For,
                    ' sOutput2 still holds the matching row, which is then used in Rows.Add.
                    For m As Integer = 0 To dbData.DataRowCount - 1
                        dbData.GetDataRow(sOutput2, m)
                        If sOutput2(0) = sAddonField Then
                            bContains = True
                            Exit For
                        End If
                    Next

                    If bContains Then
                        ' Example: field "7" with stored code "2" and text "Ja" gives the row
                        ' ("7", question text, "2", "Ja"). Rows.Add raises RowsAdded, which fills
                        ' this row's combo box using sAddonField.
                        tblData.Rows.Add(sOutput(0), sOutput(1), sOutput2(1), sOutput2(2))
                        If oOptions.ContainsKey("HFG") Then
                            If oOptions("HFG") Then
                                ' Dictionary.Add throws if the same addonfieldid comes back twice
                                ' from the text query.
                                dicOldValues.Add(sOutput(0), sOutput2(1))
                            End If
                        End If

                    Else
                        tblData.Rows.Add(sOutput(0), sOutput(1), "", "")
                        If oOptions.ContainsKey("HFG") Then
                            If oOptions("HFG") Then
                                dicOldValues.Add(sOutput(0), "-")
                            End If
                        End If
                    End If
                Next
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Only the row at e.RowIndex gets items, and only the options whose field id equals
    ''' sAddonField, added as their display text.
    ''' </summary>
    Private Sub tblData_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles tblData.RowsAdded
        Dim sOutput2() As String = Nothing
        For i As Integer = 0 To dbAnaAuspr.DataRowCount - 1
            dbAnaAuspr.GetDataRow(sOutput2, i)
            If sOutput2(0) = sAddonField Then
                CType(tblData.Rows(e.RowIndex).Cells(3), DataGridViewComboBoxCell).Items.Add(sOutput2(2))
            End If
        Next
    End Sub


    ''' <summary>
    ''' Returns True without touching the database if the grid was never loaded.
    ''' </summary>
    Public Function SaveAdditionalQuestions() As Boolean
        If Not bHasData Then Return True

        Dim sSql As String = ""
        Dim sOutput() As String = Nothing
        Dim sError As String

        Using dbData As New Database(tConnection, "tblAna_Data")
            For i As Integer = 0 To tblData.RowCount - 1
                dbData.ClearValues()
                dbData.AddValue("fallid", sCase, False, True)
                dbData.AddValue("addonfieldid", tblData(0, i).Value.ToString, False, True)

                ' A row is saved only if its combo text matches an option of the same field; that
                ' match supplies the code. An empty answer therefore matches nothing unless some
                ' option text is empty.
                For m As Integer = 0 To dbAnaAuspr.DataRowCount - 1
                    dbAnaAuspr.GetDataRow(sOutput, m)
                    If sOutput(0) = tblData(0, i).Value.ToString AndAlso sOutput(2) = tblData(3, i).Value.ToString Then
                        dbData.AddValue("auspr_codeid", sOutput(1), False, True)
                        If oOptions.ContainsKey("HFG") Then
                            If oOptions("HFG") Then
                                ' When "HFG" is true, the statement built with the True flag is
                                ' logged together with the value recorded at load time.
                                oLogging.WriteLog(dbData.UpdateInsert(dbData.GetColumnString, dbData.GetValueString, "", "WHERE fallid =" & sCase & " AND addonfieldid = " & tblData(0, i).Value.ToString, True), dicOldValues(tblData(0, i).Value.ToString).ToString)
                            End If
                        End If

                        ' Text returned by the calls with the False flag is collected; afterwards
                        ' the method treats any non-blank collected text as a failure, shows it in
                        ' the error box and returns False.
                        sSql &= dbData.UpdateInsert(dbData.GetColumnString, dbData.GetValueString, "", "WHERE fallid =" & sCase & " AND addonfieldid = " & tblData(0, i).Value.ToString, False)
                        Exit For
                    End If
                Next
            Next
        End Using

        If Not String.IsNullOrWhiteSpace(sSql) Then
            sError = oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sSql
            MessageBox.Show(sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' With a handler present, even an empty one, the DataGridView does not show its own error
    ''' dialog, for example when a combo cell's value is not among its items.
    ''' </summary>
    Private Sub tblData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblData.DataError

    End Sub

    Private Sub WadAdditionalQuestions_Disposed(sender As Object, e As System.EventArgs) Handles MyBase.Disposed
        ' The null-conditional call is needed because dbAnaAuspr is created only by PopulateData.
        dbAnaAuspr?.Dispose()
        oLanguage?.Dispose()
    End Sub
End Class
