' Hosts a WadTestSubstanceMain control that fills paMain and lets the user pick a test substance,
' then closes and exposes the choice through six read-only string properties. A choice arrives in
' one of two ways. Either the embedded control raises SelectedSubstance with every value, or
' SaveData (the save button or the Home key) reads the grid row that is currently selected. Search
' text typed here is forwarded to the embedded control. Callers read the properties after the
' dialog closes; if it was cancelled they are still empty.
Partial Public Class WadTestSubstanceSelect
  Private oLanguage As New Language
  Private tConnection As DB_Connection

  ''' <summary>
  ''' Starts as an empty dictionary and is replaced only when the caller passes a non-null one.
  ''' ProcessCmdKey looks up the "Home", "Ende" and "TabReturn" keys, and a missing key there falls
  ''' back to default key handling.
  ''' </summary>
  Private oOptions As New Dictionary(Of String, Object)

  Private WithEvents frmWadTestSubstanceMain As WadTestSubstanceMain

  ''' <summary>
  ''' Each selection field starts as "", so a dialog closed by Cancel or End leaves every property
  ''' empty.
  ''' </summary>
  Private sSelectedSubstance As String = ""
  Public ReadOnly Property SelectedSubstance() As String
    Get
      Return sSelectedSubstance
    End Get
  End Property
  Private sSelectedSubstanceId As String = ""
  Public ReadOnly Property SelectedSubstanceId() As String
    Get
      Return sSelectedSubstanceId
    End Get
  End Property
  Private sSelectedConcentrationId As String = ""
  Public ReadOnly Property SelectedConcentrationId() As String
    Get
      Return sSelectedConcentrationId
    End Get
  End Property
  Private sSelectedConcentration As String = ""
  Public ReadOnly Property SelectedConcentration() As String
    Get
      Return sSelectedConcentration
    End Get
  End Property
  Private sSelectedVehicle As String = ""
  Public ReadOnly Property SelectedVehicle() As String
    Get
      Return sSelectedVehicle
    End Get
  End Property
  Private sSelectedVehicleId As String = ""
  Public ReadOnly Property SelectedVehicleId() As String
    Get
      Return sSelectedVehicleId
    End Get
  End Property
  ''' <summary>
  ''' Decides which grid column SaveData reads the vehicle id from (4 or 7) and whether the window
  ''' title is replaced. It is also passed to the embedded control.
  ''' </summary>
  Private bPatientBlock As Boolean = False

  Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bPatientBlock As Boolean)
    ' Dieser Aufruf ist für den Designer erforderlich.
    InitializeComponent()

    If oOptions IsNot Nothing Then
      If oOptions.ContainsKey("Style") Then oLanguage.Style = oOptions("Style")
      Me.oOptions = oOptions
    End If

    oLanguage.FormChangeLanguage(Me, "")
    Me.bPatientBlock = bPatientBlock

    Me.tConnection = tConnection

    ' Receives the raw constructor argument oOptions, which may be Nothing even though Me.oOptions
    ' then stays an empty dictionary.
    frmWadTestSubstanceMain = New WadTestSubstanceMain(oLanguage.ZoomFactor, tConnection, oOptions, bPatientBlock, True, False)

    frmWadTestSubstanceMain.Dock = DockStyle.Fill
    frmWadTestSubstanceMain.Location = New Point(3, 3)
    frmWadTestSubstanceMain.Name = "WadTestSubstanceMain"
    frmWadTestSubstanceMain.Size = paMain.Size
    frmWadTestSubstanceMain.TabIndex = 0
    paMain.Controls.Add(frmWadTestSubstanceMain)

    If bPatientBlock Then Me.Text = oLanguage.CT("Liste aller Testsubstanzen in den Patientenblöcken")
  End Sub
  Private Sub pbSave_Click(sender As System.Object, e As System.EventArgs) Handles pbSave.Click
    SaveData()
  End Sub

  Private Sub pbCancel_Click(sender As System.Object, e As System.EventArgs) Handles pbCancel.Click
    Me.Close()
  End Sub

  Private Sub pbPrint_Click(sender As System.Object, e As System.EventArgs) Handles pbPrint.Click
    frmWadTestSubstanceMain.Print()
  End Sub

  Private Sub pbSearch_Click(sender As System.Object, e As System.EventArgs) Handles pbSearch.Click
    frmWadTestSubstanceMain.Search(dfSearch.Text)
  End Sub

  Private Sub pbDeleteSearch_Click(sender As System.Object, e As System.EventArgs) Handles pbDeleteSearch.Click
    dfSearch.Text = ""
    frmWadTestSubstanceMain.Search("")
  End Sub

  ''' <summary>
  ''' Returning True marks the key as handled. F1, F12 and any option-driven case that acts all
  ''' reach the final Return True, while other keys go to the base handler.
  ''' </summary>
  Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

    Select Case keyData
      ' Only configures the help provider for this form: keyword, help file and topic-id
      ' navigation.
      Case Keys.F1 'Hilfefunktion
        hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_WadTestSubstanceSelect"))
        hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
        hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
      Case Keys.F12 'Bild kopieren
        Using sfd As New SaveFileDialog
          sfd.Title = Me.Text + " " + oLanguage.CT("als Bild speichern")
          sfd.Filter = "PNG (*.png)|*.png"
          ' Builds the file name from the form title with invalid characters removed, then "_",
          ' the date with its dashes removed, and ".png".
          sfd.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") + "_" + Date2ISODate(Date.Now).Replace("-", "") + ".png"
          If String.IsNullOrEmpty(tConnection.sErrorLogPath) = False Then
            sfd.InitialDirectory = tConnection.sErrorLogPath
          Else
            sfd.InitialDirectory = Directorys.GetBaseDirectory()
          End If

          ' The form is drawn into the bitmap before the save dialog opens, so the dialog never
          ' appears in the image.
          Using bmp As New Bitmap(Me.Width, Me.Height)
            Dim rect As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
            Me.DrawToBitmap(bmp, rect)
            If sfd.ShowDialog = DialogResult.OK Then
              bmp.Save(sfd.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End If
          End Using
        End Using
      Case Keys.Home 'Formular Abschliessen
        Try
          ' A missing "Home" key throws, and the Catch then treats the option as off. The stored
          ' Object is converted to Boolean by late binding.
          If oOptions("Home") Then SaveData() Else Return MyBase.ProcessCmdKey(msg, keyData)
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
      Case Keys.End 'Dialog Abbrechen, Formular schließen
        Try
          If oOptions("Ende") Then Close() Else Return MyBase.ProcessCmdKey(msg, keyData)
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
      Case Keys.Enter
        Try
          ' With TabReturn on, Enter moves focus to the next control instead of doing its default
          ' action.
          If oOptions("TabReturn") Then SendKeys.Send("{TAB}") Else Return MyBase.ProcessCmdKey(msg, keyData)
        Catch
          Return MyBase.ProcessCmdKey(msg, keyData)
        End Try
      Case Else
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Select
    Return True
  End Function

  ''' <summary>
  ''' Reads columns 0–3 of the first selected grid row. If no row is selected, SelectedRows(0)
  ''' throws, the exception is swallowed, and the fields keep their earlier values. The dialog
  ''' closes either way.
  ''' </summary>
  Private Sub SaveData()

    Try
      sSelectedSubstance = frmWadTestSubstanceMain.tblBlock(0, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
      sSelectedConcentration = frmWadTestSubstanceMain.tblBlock(1, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
      sSelectedConcentrationId = frmWadTestSubstanceMain.tblBlock(2, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
      sSelectedVehicle = frmWadTestSubstanceMain.tblBlock(3, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
      If bPatientBlock Then
        sSelectedVehicleId = frmWadTestSubstanceMain.tblBlock(4, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
      Else
        sSelectedVehicleId = frmWadTestSubstanceMain.tblBlock(7, frmWadTestSubstanceMain.tblBlock.SelectedRows(0).Index).Value.ToString
      End If
    Catch
    End Try

    Close()
  End Sub

  ''' <summary>
  ''' Event path: unlike SaveData, this also sets the substance id, then closes the dialog.
  ''' </summary>
  Private Sub frmWadTestSubstanceMain_SelectedSubstance(sender As Object, e As SubstanceEventArgs) Handles frmWadTestSubstanceMain.SelectedSubstance
    sSelectedSubstance = e.sSubstance
    sSelectedConcentrationId = e.sConcentrationId
    sSelectedConcentration = e.sConcentration
    sSelectedVehicle = e.sVehicle
    sSelectedVehicleId = e.sVehicleId

    sSelectedSubstanceId = e.sSubstanceId
    Close()
  End Sub

  ''' <summary>
  ''' A Nothing argument is treated as "". HasSearch is called only for non-empty text, and always
  ''' before Search.
  ''' </summary>
  Public Sub Search(sSearch As String)
    If sSearch Is Nothing Then sSearch = ""
    dfSearch.Text = sSearch
    If Not String.IsNullOrEmpty(sSearch) Then frmWadTestSubstanceMain.HasSearch()
    frmWadTestSubstanceMain.Search(sSearch)
  End Sub

  ''' <summary>
  ''' oLanguage is created with the form, so it is disposed together with it.
  ''' </summary>
  Private Sub WadTestSubstanceSelect_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
    If oLanguage IsNot Nothing Then oLanguage.Dispose()
  End Sub
End Class
