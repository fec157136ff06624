' A Windows Forms user control that loads, validates and saves one case's two numeric values
' (height_k1 and weight_k2) and the Immunmodulation answers in tblAnamExtended, keyed by fallid.
' The constructor only lays out the control. LoadWadAnamnese2 fills the controls once through
' PopulateData, PopulateData2 and ChangeState, and on every call locks fields for consultations
' older than the YearsOld option. Event handlers keep the dependent Immunmodulation controls
' consistent and raise the unsaved-data flags once loading is done. SaveAnamnese2 runs
' confirmation prompts, then writes one row through UpdateInsert and clears the flags on success.
Imports cynedex.WadConstants
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Globalization
Public Class WadAnamnese2
    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private oLogging As WadLogging
    Private sCase As String
    ''' <summary>
    ''' Replaced only when the constructor gets a non-Nothing dictionary, so the later ContainsKey
    ''' calls still work on an empty one.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' bLoad turns True before the controls are filled, but bStart turns True only after, so the
    ''' handlers gated by bStart ignore the changes PopulateData and PopulateData2 make.
    ''' </summary>
    Private bLoad As Boolean = False
    Private bStart As Boolean = False
    ''' <summary>
    ''' Values as read from the database, compared with the trimmed text boxes in SaveAnamnese2 to
    ''' skip a save when nothing changed.
    ''' </summary>
    Private sK1Store As String = ""
    Private sK2Store As String = ""
    Private dtConsultation As DateTime

    ''' <summary>
    ''' Cleared when the Immunmodulation columns cannot be read; SaveAnamnese2 then leaves those
    ''' columns out.
    ''' </summary>
    Private bHasColumnsImmunmodulation As Boolean = True
    ''' <summary>
    ''' Set only by user edits to the Immunmodulation controls after loading; SaveAnamnese2 writes
    ''' those columns only while it is True.
    ''' </summary>
    Private bHasUnsaveDataImmunmodulation As Boolean = False

    Private _HasUnsaveData As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property HasUnsaveData() As Boolean
        Get
            Return _HasUnsaveData
        End Get
        Set(ByVal value As Boolean)
            _HasUnsaveData = value
        End Set
    End Property

    Private _TabOpen As Boolean
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property TabOpen() As Boolean
        Get
            Return _TabOpen
        End Get
        Set(ByVal value As Boolean)
            _TabOpen = value
        End Set
    End Property

    ''' <summary>
    ''' Passing Nothing for oOptions keeps the empty dictionary and the default style, and every
    ''' option lookup below then uses its default.
    ''' </summary>
    Public Sub New(ByVal nZoomFactor As Single, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal sPatient As String, ByVal oOptions As Dictionary(Of String, Object), ByVal nType As Integer, ByVal dtConsultation As DateTime)
        InitializeComponent()

        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions.Item("Style")
            End If
            Me.oOptions = oOptions
        End If
        oLanguage.ZoomFactor = nZoomFactor
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.sCase = sCase
        Me.dtConsultation = dtConsultation
        oLogging = New WadLogging(tConnection)

        ' At any zoom other than 1 the panels paI1 and paI3 are lined up with coI2; the frame
        ' shrinks only when zooming up, e.g. a factor of 1.25 falls into the second branch and
        ' removes 20 pixels, while 0.9 removes nothing.
        If nZoomFactor <> 1 Then
            paI1.Left = coI2.Left
            paI3.Left = coI2.Left
            paI3.Top = lbI3.Top - 5
            paI1.Top = lbI1.Top - 5

            If nZoomFactor > 1.5 Then
                frAnamnese2.Height = frAnamnese2.Height - 30
            ElseIf nZoomFactor > 1.2 Then
                frAnamnese2.Height = frAnamnese2.Height - 20
            ElseIf nZoomFactor > 1 Then
                frAnamnese2.Height = frAnamnese2.Height - 10
            End If
        End If
        TabOpen = False
    End Sub

    Public Sub LoadWadAnamnese2()
        ' The data is read only on the first call; later calls skip straight to the age check.
        If bStart = False Then
            HasUnsaveData = True
            bLoad = True
            PopulateData()
            PopulateData2()
            ChangeState()
            TabOpen = True
            bStart = True
        End If


        ' YearsOld defaults to 2 and 0 or less turns the lock off; e.g. with 2, a consultation
        ' three years back is older than now minus two years, so both value fields are disabled.
        Dim nYearsOld As Integer
        If oOptions.ContainsKey("YearsOld") Then
            nYearsOld = Convert.ToInt32(oOptions("YearsOld"))
        Else
            nYearsOld = 2
        End If

        If nYearsOld > 0 Then
            If DateTime.Now.AddYears(-1 * nYearsOld) > dtConsultation Then
                dfK1.Enabled = False
                dfK2.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns the case id into digits for the WHERE clauses: "0042" gives "42", while text that is
    ''' not a whole number gives NULL, and fallid = NULL matches no row in SQL.
    ''' </summary>
    Private Function CaseSql() As String
        Dim nCase As Long
        If Long.TryParse(sCase, NumberStyles.Integer, CultureInfo.InvariantCulture, nCase) Then
            Return nCase.ToString(CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    Private Sub PopulateData()
        Dim asData() As String = Nothing

        Using tDatabase As New Database(tConnection, "tblAnamExtended")
            ' A non-blank string from SqlDataSet is taken as a failed query; with create
            ' permission UpdateDb is run and the same query repeated, without it the method stops
            ' after the message and leaves the fields empty.
            If Not String.IsNullOrWhiteSpace(tDatabase.SqlDataSet("SELECT height_k1, weight_k2 FROM tblAnamExtended WHERE fallid = " & CaseSql() & " ")) Then
                If Not TestCreateTablePermission(tConnection) Then
                    MessageBox.Show(oLanguage.CT("Sie haben nicht genügend Berechtigungen auf der Datenbank um diese Programmfunktion auszuführen! Wenden Sie sich zur Ausführung dieser Programmfunktion an die für Sie zuständige IT Abteilung!"), "tblAnamExtended", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                Else
                    UpdateDb(tConnection, oOptions, Me.GetType().Assembly)
                    Application.DoEvents()
                    tDatabase.ClearDataSet()
                    tDatabase.SqlDataSet("SELECT height_k1, weight_k2 FROM tblAnamExtended WHERE fallid = " & CaseSql() & " ")
                End If
            End If

            ' Only the first row is used; a blank value is shown as 0 while the stored copy keeps
            ' the raw text, so such a field differs from its stored copy at save time.
            If tDatabase.DataRowCount > 0 Then
                tDatabase.GetDataRow(asData, 0)
                dfK1.Text = asData(0)
                dfK2.Text = asData(1)
                sK1Store = asData(0)
                sK2Store = asData(1)

                If String.IsNullOrWhiteSpace(dfK1.Text) Then
                    dfK1.Text = "0"
                End If

                If String.IsNullOrWhiteSpace(dfK2.Text) Then
                    dfK2.Text = "0"
                End If
            Else
                ' No row for this case means nothing to save yet, undoing the True set in
                ' LoadWadAnamnese2.
                HasUnsaveData = False
            End If
        End Using

        ' The same YearsOld rule as in LoadWadAnamnese2, but here applied to the Immunmodulation
        ' controls.
        Dim nYearsOld As Integer
        If oOptions.ContainsKey("YearsOld") Then
            nYearsOld = Convert.ToInt32(oOptions("YearsOld"))
        Else
            nYearsOld = 2
        End If

        If nYearsOld > 0 Then
            If DateTime.Now.AddYears(-1 * nYearsOld) > dtConsultation Then
                rbI1Yes.Enabled = False
                rbI1No.Enabled = False
                rbI1Unkown.Enabled = False
                coI2.Enabled = False
                rbI3Yes.Enabled = False
                rbI3No.Enabled = False
                rbI3Unkown.Enabled = False
            End If
        End If

    End Sub

    Private Sub PopulateData2()
        Dim asData() As String = Nothing

        Using tDatabase As New Database(tConnection, "tblAnamExtended")
            ' If the query still fails after UpdateDb, or permission is missing,
            ' bHasColumnsImmunmodulation is cleared so saving never names these columns.
            If Not String.IsNullOrWhiteSpace(tDatabase.SqlDataSet("SELECT Immunmodulation_I1, Immunmodulation_I2, Immunmodulation_I3, Immunmodulation_I2A FROM tblAnamExtended WHERE fallid = " & CaseSql() & " ")) Then
                If Not TestCreateTablePermission(tConnection) Then
                    bHasColumnsImmunmodulation = False
                    MessageBox.Show(oLanguage.CT("Sie haben nicht genügend Berechtigungen auf der Datenbank um diese Programmfunktion auszuführen! Wenden Sie sich zur Ausführung dieser Programmfunktion an die für Sie zuständige IT Abteilung!"), "DB Update tblAnamExtended Immunmodulation", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    UpdateDb(tConnection, oOptions, Me.GetType().Assembly)
                    Application.DoEvents()
                    tDatabase.ClearDataSet()
                    If Not String.IsNullOrWhiteSpace(tDatabase.SqlDataSet("SELECT Immunmodulation_I1, Immunmodulation_I2, Immunmodulation_I3, Immunmodulation_I2A FROM tblAnamExtended WHERE fallid = " & CaseSql() & " ")) Then
                        bHasColumnsImmunmodulation = False
                    End If
                End If
            End If

            If tDatabase.DataRowCount > 0 Then
                tDatabase.GetDataRow(asData, 0)

                ' Answers are coded 1 for yes and 2 for no; any other value, or a missing field,
                ' selects unknown.
                Try
                    If asData(0) = "1" Then
                        rbI1Yes.Checked = True
                    ElseIf asData(0) = "2" Then
                        rbI1No.Checked = True
                    Else
                        rbI1Unkown.Checked = True
                    End If
                Catch
                    rbI1Unkown.Checked = True
                End Try

                Try
                    ' Setting the index fires coI2_SelectedIndexChanged, which clears df2A unless
                    ' the index is 6, so the free text is loaded only afterwards.
                    coI2.SelectedIndex = Convert.ToInt32(asData(1))
                    If coI2.SelectedIndex = Convert.ToInt32(asData(1)) Then
                        df2A.Enabled = True
                        df2A.Refresh()
                    Else
                        df2A.Enabled = False
                        df2A.Text = ""
                    End If
                Catch
                End Try

                ' A missing fourth field leaves df2A as the index change left it.
                Try
                    df2A.Text = asData(3)
                Catch
                End Try

                Try
                    If asData(2) = "1" Then
                        rbI3Yes.Checked = True
                    ElseIf asData(2) = "2" Then
                        rbI3No.Checked = True
                    Else
                        rbI3Unkown.Checked = True
                    End If
                    Exit Sub
                Catch
                    rbI3Unkown.Checked = True
                End Try

                Exit Sub
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Only gated by bStart, so the text set during loading is not counted, while clearing df2A
    ''' from coI2_SelectedIndexChanged after loading does count.
    ''' </summary>
    Private Sub df2A_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles df2A.TextChanged
        If bStart Then
            HasUnsaveData = True
            ' Typing in df2A marks the I-fields as changed.
            bHasUnsaveDataImmunmodulation = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the data is saved or nothing needs saving, and False when the user rejects
    ''' a prompt or the database reports an error, so callers can keep the tab open.
    ''' </summary>
    Public Function SaveAnamnese2() As Boolean
        If sK1Store = dfK1.Text.Trim AndAlso sK2Store = dfK2.Text.Trim AndAlso bHasUnsaveDataImmunmodulation = False Then
            HasUnsaveData = False
            Return True
        End If

        ' Blank fields become 0, which the checks below treat as no value and the save writes as
        ' an empty string.
        If String.IsNullOrWhiteSpace(dfK1.Text) Then
            dfK1.Text = "0"
        End If

        If String.IsNullOrWhiteSpace(dfK2.Text) Then
            dfK2.Text = "0"
        End If

        Dim nHeight As Integer
        ' Non-numeric text skips the range check and is later saved as an empty value.
        If Integer.TryParse(dfK1.Text.Trim, nHeight) Then
            ' A value outside 50 to 220 asks for confirmation, with No as the default button; 0 is
            ' excluded by the inner check because it means no value.
            If nHeight > 220 OrElse nHeight < 50 Then
                If nHeight > 0 Then
                    ' Assumes the control sits on a tab page two levels below a TabControl,
                    ' otherwise CType throws; the tab is brought to front so the user sees the
                    ' field in question.
                    With CType(Me.Parent.Parent, TabControl)
                        .SelectedTab = .TabPages("tpAnamnese2")
                    End With

                    If MessageBox.Show(oLanguage.CT("Ist der eingegebene Wert") & " " & nHeight.ToString & " " & oLanguage.CT("korrekt?"), oLanguage.CT("Plausibilitätsprüfung") & " " & lbK1.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        dfK1.Select()
                        Return False
                    End If
                End If
            End If
        End If

        Dim nWeight As Integer
        If Integer.TryParse(dfK2.Text.Trim, nWeight) Then
            ' Same rule as above with the range 10 to 200.
            If nWeight > 200 OrElse nWeight < 10 Then
                If nWeight > 0 Then
                    With CType(Me.Parent.Parent, TabControl)
                        .SelectedTab = .TabPages("tpAnamnese2")
                    End With

                    If MessageBox.Show(oLanguage.CT("Ist der eingegebene Wert") & " " & nWeight.ToString & " " & oLanguage.CT("korrekt?"), oLanguage.CT("Plausibilitätsprüfung") & " " & lbK2.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        dfK2.Select()
                        Return False
                    End If
                End If
            End If
        End If

        ' Plausimeldungen
        If Integer.TryParse(dfK1.Text.Trim, nHeight) AndAlso Integer.TryParse(dfK2.Text.Trim, nWeight) Then
            ' When exactly one of the two values is 0 the user must confirm that the missing one
            ' is intended.
            If nWeight > 0 AndAlso nHeight = 0 Then
                With CType(Me.Parent.Parent, TabControl)
                    .SelectedTab = .TabPages("tpAnamnese2")
                End With

                If MessageBox.Show(oLanguage.CT("Kein Wert eingegeben!") & " " & oLanguage.CT("Ist das korrekt?"), oLanguage.CT("Plausibilitätsprüfung") & " " & lbK1.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    dfK1.Select()
                    Return False
                End If
                nWeight = 0
            ElseIf nHeight > 0 AndAlso nWeight = 0 Then
                With CType(Me.Parent.Parent, TabControl)
                    .SelectedTab = .TabPages("tpAnamnese2")
                End With

                If MessageBox.Show(oLanguage.CT("Kein Wert eingegeben!") & " " & oLanguage.CT("Ist das korrekt?"), oLanguage.CT("Plausibilitätsprüfung") & " " & lbK2.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                    dfK2.Select()
                    Return False
                End If
                nHeight = 0
            ElseIf nHeight > 0 AndAlso nWeight > 0 Then
                ' Computed as weight divided by the square of height in metres: 180 and 81 give 81
                ' / 3.24 = 25 and pass, while 170 and 120 give 120 / 2.89, about 41.5, above 40.5,
                ' so confirmation is asked.
                Dim nBmi As Decimal = CDec(nWeight / (nHeight / 100 * nHeight / 100))
                ' BMI: 18,5 bis 25 		<== Normalgewicht
                ' BMI: 25 bis 30 		<== Übergewicht
                ' BMI: > 30 		    <== Adipositas
                ' BMI: 31,5 bis 35 	    <== Adipositas (Grad 1)
                ' BMI: 35 bis 39,9 	    <== Adipositas (Grad 2)
                ' BMI:  > 40 		    <== Adipositas (Grad 3)
                If CDbl(nBmi) < 18.5 OrElse CDbl(nBmi) > 40.5 Then
                    With CType(Me.Parent.Parent, TabControl)
                        .SelectedTab = .TabPages("tpAnamnese2")
                    End With

                    If MessageBox.Show(oLanguage.CT("Sind die eingegebenen Werte für Körpergröße") & " " & nHeight.ToString & " " & oLanguage.CT("und Körpergewicht") & " " & nWeight.ToString & " " & oLanguage.CT("korrekt?"), oLanguage.CT("Plausibilitätsprüfung"), MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                        Return False
                    End If
                End If
            End If
        End If

        Dim sError As String = ""
        Using oDatabase As New Database(tConnection, "tblAnamExtended")
            ' fallid is the key for UpdateInsert's WHERE clause; values that parse to 0 or fail to
            ' parse are written as empty strings.
            oDatabase.AddValue("fallid", sCase, False, False)
            If Integer.TryParse(dfK1.Text.Trim, nHeight) Then
                If nHeight = 0 Then
                    oDatabase.AddValue("height_k1", "", False, True)
                Else
                    oDatabase.AddValue("height_k1", nHeight.ToString, False, True)
                End If
            Else
                oDatabase.AddValue("height_k1", "", False, True)
            End If

            If Integer.TryParse(dfK2.Text.Trim, nWeight) Then
                If nWeight = 0 Then
                    oDatabase.AddValue("weight_k2", "", False, True)
                Else
                    oDatabase.AddValue("weight_k2", nWeight.ToString, False, True)
                End If
            Else
                oDatabase.AddValue("weight_k2", "", False, True)
            End If

            ' Unknown stores 0 for all three codes and an empty text, No stores 2 with the others
            ' reset, and only Yes stores the coI2 index, the I3 answer and the df2A text.
            If bHasColumnsImmunmodulation AndAlso bHasUnsaveDataImmunmodulation Then
                If rbI1Unkown.Checked Then
                    oDatabase.AddValue("Immunmodulation_I1", "0", False, False)
                    oDatabase.AddValue("Immunmodulation_I2", "0", False, False)
                    oDatabase.AddValue("Immunmodulation_I3", "0", False, False)
                    oDatabase.AddValue("Immunmodulation_I2A", "", True, False)
                ElseIf rbI1Yes.Checked Then
                    oDatabase.AddValue("Immunmodulation_I1", "1", False, False)
                    oDatabase.AddValue("Immunmodulation_I2", coI2.SelectedIndex.ToString, False, False)
                    If rbI3Yes.Checked Then
                        oDatabase.AddValue("Immunmodulation_I3", "1", False, False)
                    ElseIf rbI3No.Checked Then
                        oDatabase.AddValue("Immunmodulation_I3", "2", False, False)
                    Else
                        oDatabase.AddValue("Immunmodulation_I3", "0", False, False)
                    End If
                    oDatabase.AddValue("Immunmodulation_I2A", df2A.Text, True, False)
                Else
                    oDatabase.AddValue("Immunmodulation_I1", "2", False, False)
                    oDatabase.AddValue("Immunmodulation_I2", "0", False, False)
                    oDatabase.AddValue("Immunmodulation_I3", "0", False, False)
                    oDatabase.AddValue("Immunmodulation_I2A", "", True, False)
                End If
            End If

            ' With the HFG option the current row is read into sRestore first, and the result of
            ' the UpdateInsert call with True is logged together with that earlier row before the
            ' real write.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) Then
                Dim sRestore As String = ""
                oDatabase.SqlDataSet("SELECT * FROM tblAnamExtended WHERE fallid =" & CaseSql() & " ")
                oDatabase.GetDataRow(sRestore, 0)
                oLogging.WriteLog(oDatabase.UpdateInsert(oDatabase.GetColumnString, oDatabase.GetValueString, "", "WHERE fallid =" & CaseSql(), True), sRestore)
            End If


            ' A non-blank result is treated as a database error and keeps the unsaved flags set.
            sError = oDatabase.UpdateInsert(oDatabase.GetColumnString, oDatabase.GetValueString, "", "WHERE fallid =" & CaseSql(), False)
        End Using

        If Not String.IsNullOrWhiteSpace(sError) Then
            MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        bHasUnsaveDataImmunmodulation = False
        HasUnsaveData = False
        Return True
    End Function

    ''' <summary>
    ''' The coI2 list, the I3 answers and df2A are usable only while I1 is yes; df2A additionally
    ''' needs index 6 in coI2 and loses its text otherwise.
    ''' </summary>
    Private Sub ChangeState()
        If rbI1Yes.Checked Then
            coI2.Enabled = True
            rbI3Yes.Enabled = True
            rbI3No.Enabled = True
            rbI3Unkown.Enabled = True
            If coI2.SelectedIndex = 6 Then
                df2A.Enabled = True
            Else
                df2A.Enabled = False
                df2A.Text = ""
            End If
        Else
            coI2.Enabled = False
            rbI3Yes.Enabled = False
            rbI3No.Enabled = False
            rbI3Unkown.Enabled = False
            df2A.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Switching the I1 answer raises CheckedChanged on both the old and the new button, so this
    ''' runs twice per change; leaving yes resets coI2 to index 0 and I3 to unknown.
    ''' </summary>
    Private Sub rbI1UnkownYesNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbI1Unkown.CheckedChanged, rbI1No.CheckedChanged, rbI1Yes.CheckedChanged
        If bStart AndAlso bLoad Then
            ChangeState()
            HasUnsaveData = True
            bHasUnsaveDataImmunmodulation = True
            If rbI1Yes.Checked = False Then
                coI2.SelectedIndex = 0
                rbI3Unkown.Checked = True
            End If
        End If
    End Sub

    Private Sub rbI3UnkownYesNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbI3Unkown.CheckedChanged, rbI3No.CheckedChanged, rbI3Yes.CheckedChanged
        If bStart AndAlso bLoad Then
            HasUnsaveData = True
            bHasUnsaveDataImmunmodulation = True
        End If
    End Sub

    ''' <summary>
    ''' The enable and clear of df2A runs even during loading, since only the flag update is gated.
    ''' </summary>
    Private Sub coI2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles coI2.SelectedIndexChanged
        If bStart AndAlso bLoad Then
            HasUnsaveData = True
            bHasUnsaveDataImmunmodulation = True
        End If
        If coI2.SelectedIndex = 6 Then
            df2A.Enabled = True
        Else
            df2A.Enabled = False
            df2A.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Releases the Language object created with the field when the control is disposed.
    ''' </summary>
    Private Sub WadAnamnese2_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub
End Class
