' A user control records whether a case has a tattoo and saves the answer to tblAnamExtended under
' the case id. The answer is a three-way radio choice, plus a category dropdown that is used only
' for "Yes". After construction, LoadWadTattoo must be called: its first call fills the dropdown
' and selects the stored answer. Every call then locks the inputs once the consultation is too
' old. SaveTattoo writes the choice back, and HasUnsaveData tells the host whether a "Yes" answer
' still lacks a dropdown value.
Imports System.ComponentModel

Public Class WadTattoo


    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private oLogging As WadLogging
    Private sCase As String
    ''' <summary>
    ''' Language id used in the category query when the options give no "language" entry.
    ''' </summary>
    Private sLanguageId As String = "2001"
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Stays False until LoadWadTattoo runs, so radio changes made before loading do not reach
    ''' ChangeState.
    ''' </summary>
    Private bLoad As Boolean = False
    ''' <summary>
    ''' Makes the data loading in LoadWadTattoo happen only on its first call.
    ''' </summary>
    Private bStart As Boolean = False
    Private dtConsultation As Date

#Region "Properties"
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property HasUnsaveData() As Boolean
        Get
            Return _HasUnsaveData
        End Get
        Set(ByVal value As Boolean)
            _HasUnsaveData = value
        End Set
    End Property
    Private _HasUnsaveData As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property TabOpen() As Boolean
        Get
            Return _TabOpen
        End Get
        Set(ByVal value As Boolean)
            _TabOpen = value
        End Set
    End Property
    Private _TabOpen As Boolean
#End Region

    Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal oOptions As Dictionary(Of String, Object), ByVal dtConsultation As Date)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.ZoomFactor = nZoomFactor
        oLanguage.FormChangeLanguage(Me, "")

        ' With no options passed, the field keeps its new empty dictionary, so later ContainsKey
        ' calls still work.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("language") Then
                sLanguageId = oOptions("language").ToString
            Else
                sLanguageId = "2001"
            End If
            Me.oOptions = oOptions
        End If
        Me.tConnection = tConnection
        Me.sCase = sCase
        oLogging = New WadLogging(tConnection)


        Me.dtConsultation = dtConsultation
        TabOpen = False

    End Sub

    Sub LoadWadTattoo()

        If Not bStart Then
            ' Set first so that ChangeState can clear it unless "Yes" is checked.
            HasUnsaveData = True
            ChangeState()

            bLoad = True
            PopulateData()

            TabOpen = True

            bStart = True
        End If

        ' The lock check runs on every call. YearsOld defaults to 2, and zero or less turns the
        ' lock off. Example: with YearsOld 2 and a consultation three years ago, Now minus two
        ' years is later than that date, so all four inputs are disabled.
        Dim nYearOld As Integer
        If oOptions.ContainsKey("YearsOld") Then
            nYearOld = Convert.ToInt32(oOptions("YearsOld"))
        Else
            nYearOld = 2
        End If
        If nYearOld > 0 Then
            If DateTime.Now.AddYears(-1 * nYearOld) > dtConsultation Then
                rbTattooUnkown.Enabled = False
                rbTattooNo.Enabled = False
                rbTattooYes.Enabled = False
                coTattooT2.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only a "Yes" answer needs the dropdown; any other answer is complete, so the unsaved flag is
    ''' cleared.
    ''' </summary>
    Private Sub ChangeState()

        If rbTattooYes.Checked Then
            coTattooT2.Enabled = True
        Else
            coTattooT2.Enabled = False
            HasUnsaveData = False
        End If

    End Sub

    Private Sub rbTattooYes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTattooYes.CheckedChanged

        If bLoad Then
            ChangeState()
        End If

    End Sub

    Private Sub PopulateData()

        Dim sData() As String = Nothing
        Using oDb As New Database(tConnection, "tblAnamExtended")
            ' A non-empty return from SqlDataSet is treated as an error text, the same convention
            ' PopulateT2 and SaveTattoo use. On a failed read, WadFunctions.UpdateDb runs and the
            ' same query is tried once more.
            If Not String.IsNullOrWhiteSpace(oDb.SqlDataSet("SELECT tattoo_t1, tattoo_t2 FROM tblAnamExtended WHERE fallid = " & sCase & " ")) Then
                'Updating the DB
                WadFunctions.UpdateDb(tConnection, oOptions, Me.GetType.Assembly)
                Application.DoEvents()

                'Populating Data
                oDb.ClearDataSet()
                oDb.SqlDataSet("SELECT tattoo_t1, tattoo_t2 FROM tblAnamExtended WHERE fallid = " & sCase & " ")
            End If

            ' The list is filled before SelectedIndex is set, because the stored tattoo_t2 is a
            ' position in this list.
            PopulateT2()

            If oDb.DataRowCount > 0 Then
                oDb.GetDataRow(sData, 0)

                Try
                    ' Stored codes are "1" Yes and "2" No; anything else, including "0", shows
                    ' Unknown. These match the values SaveTattoo writes.
                    If sData(0) = "1" Then 'Yes
                        rbTattooYes.Checked = True
                    ElseIf sData(0) = "2" Then 'No
                        rbTattooNo.Checked = True
                    Else
                        rbTattooUnkown.Checked = True
                    End If

                Catch

                    rbTattooUnkown.Checked = True
                End Try

                ' A stored "Yes" whose dropdown is still empty counts as unsaved.
                If rbTattooYes.Checked AndAlso Not HasData() Then
                    HasUnsaveData = True
                End If

            End If

            Try
                ' tattoo_t2 is converted to an index. A non-numeric or out-of-range value raises
                ' an exception that is swallowed, leaving the selection as it was.
                If Not sData Is Nothing AndAlso sData.Length > 1 AndAlso Not String.IsNullOrWhiteSpace(sData(1)) Then
                    coTattooT2.SelectedIndex = Convert.ToInt32(sData(1))
                End If
            Catch
            End Try
        End Using

    End Sub

    Private Function PopulateT2() As Boolean

        Dim sSqlString As String

        ' The texts of category 1001 in the current language become the dropdown entries. The
        ' function returns True only when rows were loaded.
        sSqlString = "SELECT cattext FROM tblSelectionCat WHERE catid = 1001 AND LangID = " & sLanguageId & ""
        Using oDb As New Database(tConnection, "tblSelectionCat")

            If String.IsNullOrWhiteSpace(oDb.SqlDataSet(sSqlString)) Then
                If oDb.DataRowCount > 0 Then
                    Dim sData() As String = Nothing
                    oDb.GetDataColumn(sData, 0)

                    coTattooT2.DataSource = sData
                    Return True
                End If
            End If
        End Using

        Return False

    End Function

    ''' <summary>
    ''' Save data into the database
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveTattoo() As Boolean

        ' A "Yes" without a dropdown value is refused: HasUnsaveData is set and False is returned.
        ' Otherwise, tattoo_t2 holds the list index for "Yes" and 0 for the other answers.
        SaveTattoo = False

        If rbTattooYes.Checked AndAlso Not HasData() Then
            HasUnsaveData = True
            SaveTattoo = False
        Else
            Dim sStatement As String = ""
            Using oDb As New Database(tConnection, "tblAnamExtended")
                oDb.AddValue("fallid", sCase, False, False)

                If rbTattooUnkown.Checked Then
                    oDb.AddValue("tattoo_t1", "0", False, False)
                    oDb.AddValue("tattoo_t2", "0", False, False)
                ElseIf rbTattooYes.Checked Then
                    oDb.AddValue("tattoo_t1", "1", False, False)
                    oDb.AddValue("tattoo_t2", coTattooT2.SelectedIndex.ToString, False, False)
                Else
                    oDb.AddValue("tattoo_t1", "2", False, False)
                    oDb.AddValue("tattoo_t2", "0", False, False)
                End If
                'Logging
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                    Dim sSqlString As String = ""
                    'Save the old date in the db
                    oDb.SqlDataSet("SELECT * FROM tblAnamExtended WHERE fallid =" & sCase & " ")
                    oDb.GetDataRow(sSqlString, 0)
                    'Logging
                    oLogging.WriteLog(oDb.UpdateInsert(oDb.GetColumnString, oDb.GetValueString, "", "WHERE fallid =" & sCase, True), sSqlString)
                End If
                ' This is the real write. A non-empty result is an error text, shown to the user,
                ' and the method returns False.
                sStatement = oDb.UpdateInsert(oDb.GetColumnString, oDb.GetValueString, "", "WHERE fallid =" & sCase, False)
            End Using
            If Not String.IsNullOrWhiteSpace(sStatement) Then
                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sStatement,
                                oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Else
                HasUnsaveData = False
                SaveTattoo = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Checks the displayed text rather than SelectedIndex, so an empty list or no selection counts
    ''' as no data.
    ''' </summary>
    Private Function HasData() As Boolean

        If Not String.IsNullOrWhiteSpace(coTattooT2.Text) Then
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Only clears the flag once "Yes" has a dropdown value; validation is never cancelled.
    ''' </summary>
    Private Sub WadTattoo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

        If rbTattooYes.Checked AndAlso HasData() Then
            HasUnsaveData = False
        End If

    End Sub

    ''' <summary>
    ''' The control owns its Language instance and disposes it with itself.
    ''' </summary>
    Private Sub WadTattoo_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub

End Class
