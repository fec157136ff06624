''' <summary>
''' Dialog that shows and edits the external case id held in column fallidkis for one case. The
''' constructor translates the form, normalizes the case number, stores the connection and options,
''' then loads the current value into dfExternCaseId and sStore. OK writes back only when the text
''' differs from sStore. It picks the table by the NORVIVEX option and, when HFG is set, logs the
''' update statement with the old value. Both buttons close the form.
''' </summary>
Public Class WadKisCaseId

    Dim oOptions As New Dictionary(Of String, Object)
    'objects
    Dim oLanguage As New Language

    Dim tConnection As New DB_Connection
    'form values 
    Dim sCase As String = "-1" 'nur num

    Public Sub New(ByVal sCase As String, ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'change to language
        oLanguage.FormChangeLanguage(Me, "")
        Dim lCase As Long
        ' Parsing to Long and back keeps only a numeric value for the SQL text, e.g. " 42" becomes
        ' "42" while "4a" leaves "-1".
        If Long.TryParse(sCase, lCase) Then Me.sCase = lCase.ToString()
        Me.tConnection = tConnection
        Me.oOptions = oOptions

        PopulateExternFallId()
    End Sub

    ''' <summary>
    ''' Holds the loaded value so OK can detect an edit and log the previous value; it stays "" when
    ''' no row exists, so any non-empty text then counts as a change.
    ''' </summary>
    Dim sStore As String = ""
    Private Sub PopulateExternFallId()
        Using tDatabase As New Database(tConnection, "tblData")
            Dim sSql As String = "SELECT fallidkis FROM "
            ' A missing NORVIVEX key selects tblCaseALDATRA, the same table as a false value.
            If oOptions.ContainsKey("NORVIVEX") AndAlso CBool(oOptions("NORVIVEX")) = True Then
                sSql &= "tblCaseNorvivex "
            Else
                sSql &= "tblCaseALDATRA "
            End If

            sSql &= "WHERE fallid = " & sCase & " "
            tDatabase.SqlDataSet(sSql)

            If tDatabase.DataRowCount > 0 Then
                Dim oData() As String = Nothing
                ' Only the first column of the first row is used.
                tDatabase.GetDataRow(oData, 0)

                dfExternCaseId.Text = oData(0)
                sStore = oData(0)
            End If
        End Using
    End Sub

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        'update 
        If dfExternCaseId.Text <> sStore Then

            Using tDatabase As New Database(tConnection, "tblData")

                ' Single quotes in the text are doubled so it stays one SQL string literal.
                If oOptions.ContainsKey("NORVIVEX") AndAlso CBool(oOptions("NORVIVEX")) = True Then
                    'table
                    tDatabase.ExecuteSql("UPDATE tblCaseNorvivex " & _
                                            "SET fallidkis = '" & dfExternCaseId.Text.Replace("'", "''") & "' " & _
                                            "WHERE fallid = " & sCase & " ")

                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                        'HFG only 
                        Dim tLog As New WadLogging(tConnection)
                        ' Rebuilt exactly as the executed statement, so the log records what ran.
                        Dim sSql As String = "UPDATE tblCaseNorvivex " & _
                                "SET fallidkis = '" & dfExternCaseId.Text.Replace("'", "''") & "' " & _
                                "WHERE fallid = " & sCase & " "
                        tLog.WriteLog(sSql, sStore)
                    End If
                Else
                    'table
                    tDatabase.ExecuteSql("UPDATE tblCaseALDATRA " & _
                                            "SET fallidkis = '" & dfExternCaseId.Text.Replace("'", "''") & "' " & _
                                            "WHERE fallid = " & sCase & " ")

                    If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                        'HFG only 
                        Dim tLog As New WadLogging(tConnection)
                        Dim sSql As String = "UPDATE tblCaseALDATRA " & _
                                "SET fallidkis = '" & dfExternCaseId.Text.Replace("'", "''") & "' " & _
                                "WHERE fallid = " & sCase & " "
                        tLog.WriteLog(sSql, sStore)
                    End If
                End If

            End Using
        End If
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Releases the language object once the form is disposed.
    ''' </summary>
    Private Sub WadKisCaseId_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub
End Class
