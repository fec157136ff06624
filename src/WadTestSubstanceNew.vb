' A dialog that hosts a WadTestSubstanceMain control inside paMain, lets the user browse, search
' and print test substances, and hands back the chosen substance, concentration and vehicle
' through read-only properties. The constructor builds the embedded control from the zoom factor,
' connection and options. Load and the cbActual checkbox switch its list between current and all
' test blocks and retitle the window. A choice arrives either through the control's
' SelectedSubstance event or, on save, by reading the selected grid row; both paths fill the six
' selection fields and close the form. pbNew inserts the typed name into tblSubstance under a new
' id of at least 900000.
Imports CommonTasks

Public Class WadTestSubstanceNew

    Private WithEvents frmWadTestSubstanceMain As WadTestSubstanceMain

    Private oLanguage As New Language

    Private tConnection As DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging

    ''' <summary>
    ''' The selection fields start empty, so a caller reading the properties after pbCancel, which
    ''' only closes the form, gets empty strings.
    ''' </summary>
    Private sSelectedSubstance As String = ""
    Private sSelectedSubstanceId As String = ""
    Private sSelectedConcentrationId As String = ""
    Private sSelectedConcentration As String = ""
    Private sSelectedVehicle As String = ""
    Private sSelectedVehicleId As String = ""

    ''' <summary>
    ''' Decides which grid columns SaveData reads the ids from, and is passed on to the embedded
    ''' control.
    ''' </summary>
    Private bPatientBlock As Boolean = False

    Public ReadOnly Property SelectedSubstance() As String
        Get
            Return sSelectedSubstance
        End Get
    End Property

    Public ReadOnly Property SelectedSubstanceId() As String
        Get
            Return sSelectedSubstanceId
        End Get
    End Property

    Public ReadOnly Property SelectedConcentrationId() As String
        Get
            Return sSelectedConcentrationId
        End Get
    End Property

    Public ReadOnly Property SelectedConcentration() As String
        Get
            Return sSelectedConcentration
        End Get
    End Property

    Public ReadOnly Property SelectedVehicle() As String
        Get
            Return sSelectedVehicle
        End Get
    End Property

    Public ReadOnly Property SelectedVehicleId() As String
        Get
            Return sSelectedVehicleId
        End Get
    End Property

    ''' <summary>
    ''' Style is copied from the options only when the dictionary exists and contains "Style";
    ''' otherwise the Language default stays.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not oOptions Is Nothing AndAlso oOptions.ContainsKey("Style") Then
            oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
        End If

        oLanguage.FormChangeLanguage(Me, "")

        Me.oOptions = oOptions

        Me.bPatientBlock = bPatientBlock

        Me.tConnection = tConnection
        oLogging = New WadLogging(tConnection)

        ' Size is copied from paMain, and Dock Fill then keeps the control sized to the panel.
        frmWadTestSubstanceMain = New WadTestSubstanceMain(oLanguage.ZoomFactor, tConnection, oOptions, bPatientBlock, True, False)
        frmWadTestSubstanceMain.Dock = DockStyle.Fill
        frmWadTestSubstanceMain.Location = New System.Drawing.Point(3, 3)
        frmWadTestSubstanceMain.Name = "WadTestSubstanceMain"
        frmWadTestSubstanceMain.Size = paMain.Size
        frmWadTestSubstanceMain.TabIndex = 0
        paMain.Controls.Add(frmWadTestSubstanceMain)

    End Sub

    ''' <summary>
    ''' Fills the list and sets the title from the checkbox's initial state, with the same logic as
    ''' cbActual_CheckedChanged.
    ''' </summary>
    Private Sub WadTestSubstanceNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmWadTestSubstanceMain.ChangeSubstanceList(cbActual.Checked)

        If cbActual.Checked Then
            Me.Text = oLanguage.CT("Liste aller Testsubstanzen in den aktuellen Testblöcken / Neue Substanz anlegen")
        Else
            Me.Text = oLanguage.CT("Liste aller Testsubstanzen in den Testblöcken / Neue Substanz anlegen")
        End If
    End Sub

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        SaveData()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub pbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrint.Click
        frmWadTestSubstanceMain.Print()
    End Sub

    Private Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        frmWadTestSubstanceMain.Search(dfSearch.Text)
    End Sub

    Private Sub pbDeleteSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteSearch.Click
        dfSearch.Text = ""
        frmWadTestSubstanceMain.Search("")
    End Sub

    Private Sub pbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNew.Click
        ' ExistSubstance also returns True for a blank entry, so an empty or already known name
        ' shows the message and filters the list to the typed text instead of inserting.
        If ExistSubstance(dfSearch.Text) Then
            MessageBox.Show(oLanguage.CT("Eingegebene Substanz existiert bereits!"), oLanguage.CT("Neue Substanz"), MessageBoxButtons.OK, MessageBoxIcon.Information)
            frmWadTestSubstanceMain.Search(dfSearch.Text)
            Return
        End If

        SaveSubstance()
    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled. Home, End and Enter fall back to the base handling
    ''' when their option is off or when reading the option throws, for example on a missing key.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F12
                Using oDialog As New SaveFileDialog
                    oDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oDialog.Filter = "PNG (*.png)|*.png"
                    ' The file name is the window title with invalid characters removed, plus the
                    ' current date in ISO form with the hyphens stripped.
                    oDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                        oDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oDialog.InitialDirectory = Directorys.GetBaseDirectory()
                    End If

                    ' The form is drawn into the bitmap before the save dialog opens, so the
                    ' dialog itself never appears in the image.
                    Using oBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim rect As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(oBitmap, rect)

                        If oDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            oBitmap.Save(oDialog.FileName, Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home
                Try
                    ' The option value is an Object that is converted to Boolean at run time; a
                    ' missing key or an unconvertible value raises an error and lands in the
                    ' Catch.
                    If oOptions("Home") Then
                        SaveData()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    If oOptions("Ende") Then
                        ' The default button is No (Button2), so pressing Enter at the prompt
                        ' keeps the form open.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter
                Try
                    If oOptions("TabReturn") Then
                        ' Turns Enter into a Tab so focus moves to the next control, and the True
                        ' return stops the original Enter.
                        SendKeys.Send("{TAB}")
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

    ''' <summary>
    ''' EndEdit commits any pending cell edit so the values read are current. Columns 0 to 3 give
    ''' name, concentration, concentration id and vehicle. Ids come from column 4 in patient-block
    ''' mode, or from columns 7 and 8 otherwise. If no row is selected or a cell is Nothing, the
    ''' empty Catch keeps whatever fields were already assigned, and the form closes anyway.
    ''' </summary>
    Private Sub SaveData()
        frmWadTestSubstanceMain.tblBlock.EndEdit()
        Try
            sSelectedSubstance = frmWadTestSubstanceMain.tblBlock.Item(0, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
            sSelectedConcentration = frmWadTestSubstanceMain.tblBlock.Item(1, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
            sSelectedConcentrationId = frmWadTestSubstanceMain.tblBlock.Item(2, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
            sSelectedVehicle = frmWadTestSubstanceMain.tblBlock.Item(3, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString

            If bPatientBlock Then
                sSelectedVehicleId = frmWadTestSubstanceMain.tblBlock.Item(4, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
                sSelectedSubstanceId = ""
            Else
                sSelectedVehicleId = frmWadTestSubstanceMain.tblBlock.Item(7, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
                sSelectedSubstanceId = frmWadTestSubstanceMain.tblBlock.Item(8, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
            End If
        Catch

        End Try

        Me.Close()
    End Sub

    ''' <summary>
    ''' The event path skips the grid and copies all six values straight from the event arguments.
    ''' </summary>
    Private Sub frmWadTestSubstanceMain_SelectedSubstance(ByVal sender As Object, ByVal e As SubstanceEventArgs) Handles frmWadTestSubstanceMain.SelectedSubstance
        sSelectedSubstance = e.sSubstance
        sSelectedConcentrationId = e.sConcentrationId
        sSelectedConcentration = e.sConcentration
        sSelectedVehicle = e.sVehicle
        sSelectedVehicleId = e.sVehicleId
        sSelectedSubstanceId = e.sSubstanceId

        Me.Close()
    End Sub

    Private Sub cbActual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbActual.CheckedChanged
        ' Any exception from reloading the list is ignored, leaving the list and title as they
        ' were.
        Try
            frmWadTestSubstanceMain.ChangeSubstanceList(cbActual.Checked)

            If cbActual.Checked Then
                Me.Text = oLanguage.CT("Liste aller Testsubstanzen in den aktuellen Testblöcken / Neue Substanz anlegen")
            Else
                Me.Text = oLanguage.CT("Liste aller Testsubstanzen in den Testblöcken / Neue Substanz anlegen")
            End If
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The name is trimmed, single quotes are doubled for the SQL literal, and the first column of
    ''' row 0 is compared case-insensitively, so typing "Nickel" matches a stored "nickel".
    ''' </summary>
    Private Function ExistSubstance(ByVal sSubstance As String) As Boolean
        sSubstance = sSubstance.Trim
        If String.IsNullOrEmpty(sSubstance) Then Return True

        Dim sResult() As String = Nothing
        Dim sSQL As String

        sSQL = "SELECT substancename " & _
            "FROM tblSubstance " & _
            "WHERE substancename = '" & sSubstance.Replace("'", "''") & "' "

        Using tDatabase As New Database(tConnection, "tblSubstance")
            tDatabase.SqlDataSet(sSQL)
            tDatabase.GetDataRow(sResult, 0)

            If sResult(0).ToLower = sSubstance.ToLower Then
                Return True
            End If
        End Using

        Return False
    End Function

    ''' <summary>
    ''' When the name already exists, the list is filtered to it, and pbNew is enabled or disabled
    ''' by a second existence check.
    ''' </summary>
    Private Function SaveSubstance() As Boolean
        If ExistSubstance(dfSearch.Text) Then
            frmWadTestSubstanceMain.Search(dfSearch.Text)
            If Not ExistSubstance(dfSearch.Text) Then
                pbNew.Enabled = True
            Else
                pbNew.Enabled = False
            End If
        End If

        ' The new row gets the next id, the quoted name, the INCI name or NULL when that field is
        ' empty, and kltx_vork_id 0.
        Dim sID As String = GetNextSubstanceNumber()

        Using tDatabase As New Database(tConnection, "tblSubstance")
            If Not String.IsNullOrEmpty(sID) Then
                tDatabase.AddValue("substanceid", sID, False, False)
                tDatabase.AddValue("substancename", dfSearch.Text.Replace("'", "''"), True, False)
                If String.IsNullOrEmpty(dfInci.Text) Then
                    tDatabase.AddValue("substancename_inci", "NULL", False, True)
                Else
                    tDatabase.AddValue("substancename_inci", dfInci.Text.Replace("'", "''"), True, False)
                End If
                tDatabase.AddValue("kltx_vork_id", "0", False, False)

                ' With the HFG option set, the result of an Insert call with True as its third
                ' argument is passed to WriteLog before the real insert.
                If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                    oLogging.WriteLog(tDatabase.Insert("substanceid, substancename, substancename_inci, kltx_vork_id", tDatabase.GetValueString(), True), "-")
                End If

                ' An empty string from Insert counts as success; then the list is reloaded and
                ' True is returned. Any other result returns False.
                If String.IsNullOrEmpty(tDatabase.Insert("substanceid, substancename, substancename_inci, kltx_vork_id", tDatabase.GetValueString(), False)) Then
                    frmWadTestSubstanceMain.ChangeSubstanceList(cbActual.Checked)
                    Return True
                End If
            End If
        End Using

        Return False
    End Function

    ''' <summary>
    ''' Takes MAX(substanceid) + 1. An empty table, or an empty value, falls back to 900000. Results
    ''' below 900000 are raised to it, so a maximum of 1234 gives 1235 and then 900000, while a
    ''' maximum of 900010 gives 900011. A value that cannot be converted to an integer is returned
    ''' unchanged.
    ''' </summary>
    Private Function GetNextSubstanceNumber() As String
        Dim sResult() As String = Nothing

        Using tDatabase As New Database(tConnection, "tblSubstance")
            tDatabase.SqlDataSet("SELECT MAX(substanceid) + 1 FROM tblSubstance")
            tDatabase.GetDataRow(sResult, 0)
            If sResult Is Nothing OrElse sResult(0).Length = 0 Then sResult = New String() {"900000"}
            Try
                If Convert.ToInt32(sResult(0)) < 900000 Then sResult(0) = "900000"
            Catch

            End Try

            Return sResult(0)
        End Using
    End Function

    ''' <summary>
    ''' Lets a caller preset the search text. HasSearch is called only for a non-empty text, before
    ''' the list is filtered.
    ''' </summary>
    Public Sub Search(ByVal sSearch As String)
        dfSearch.Text = sSearch

        If Not String.IsNullOrEmpty(sSearch) Then
            frmWadTestSubstanceMain.HasSearch()
        End If

        frmWadTestSubstanceMain.Search(sSearch)
    End Sub

    ''' <summary>
    ''' Releases the Language object that the form created for itself.
    ''' </summary>
    Private Sub WadTestSubstanceNew_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If Not oLanguage Is Nothing Then oLanguage.Dispose()
    End Sub
End Class
