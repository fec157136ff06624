''' <summary>
''' A dialog that hosts a WadTestSubstanceMain control, filling the paMain panel, and passes search,
''' print and list-switch requests on to it. The constructor applies the optional "Style" option and
''' the form language, then builds the hosted control with the language zoom factor, the connection
''' and the options, so the control exists before Load runs the first search with "*". Key handling
''' reads the same options dictionary to decide whether Home, End and Return close the form or move
''' focus on, and F12 saves a screenshot. The Language object is disposed together with the form.
''' </summary>
Public Class WadTestSubstance
    Private oLanguage As New Language
    Private WithEvents frmWadTestSubstanceMain As WadTestSubstanceMain
    ''' <summary>
    ''' Starts as an empty dictionary and is replaced only when the constructor gets a non-Nothing
    ''' one, so lookups in ProcessCmdKey never run on Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private tConnection As DB_Connection

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        ' Überprüfe die Existenz der einzelnen Optionen
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                ' Style is set before FormChangeLanguage runs and before ZoomFactor is read for
                ' the hosted control.
                oLanguage.Style = oOptions("Style")
            End If
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        ' Receives the constructor parameter, not Me.oOptions, so a Nothing argument reaches the
        ' hosted control as Nothing.
        frmWadTestSubstanceMain = New WadTestSubstanceMain(oLanguage.ZoomFactor, tConnection, oOptions, False, False, False)

        'allgemeine Eigenschaften:
        frmWadTestSubstanceMain.Dock = System.Windows.Forms.DockStyle.Fill
        frmWadTestSubstanceMain.Location = New System.Drawing.Point(3, 3)
        frmWadTestSubstanceMain.Name = "WadTestSubstanceMain"
        ' Dock Fill then keeps the control sized to the panel once it is added.
        frmWadTestSubstanceMain.Size = paMain.Size
        frmWadTestSubstanceMain.TabIndex = 0

        paMain.Controls.Add(frmWadTestSubstanceMain)
    End Sub

    Private Sub WadTestSubstance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Load fills the list with "*", while pbDeleteSearch passes an empty string instead.
        frmWadTestSubstanceMain.Search("*")
    End Sub

    ''' <summary>
    ''' Save and Cancel behave the same here: both only close the form and set no DialogResult.
    ''' </summary>
    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub pbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrint.Click
        frmWadTestSubstanceMain.Print()
    End Sub

    Private Sub cbActual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbActual.CheckedChanged
        Try
            ' CheckedChanged can fire while InitializeComponent sets the checkbox, before the
            ' hosted control exists, so the call is skipped then.
            If Not frmWadTestSubstanceMain Is Nothing Then

                frmWadTestSubstanceMain.ChangeSubstanceList(cbActual.Checked)

                If cbActual.Checked Then
                    Me.Text = oLanguage.CT("Liste aller Testsubstanzen in den aktuellen Testblöcken")
                Else
                    Me.Text = oLanguage.CT("Liste aller Testsubstanzen in den Testblöcken")
                End If
            End If
        Catch ex As Exception
            ' Any failure in the control or in the text lookup is shown with the current title and
            ' leaves the state as it was.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        frmWadTestSubstanceMain.Search(dfSearch.Text)
    End Sub

    Private Sub pbDeleteSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteSearch.Click
        dfSearch.Text = ""
        frmWadTestSubstanceMain.Search("")
    End Sub

    'Hier lassen sich für alle DB-Systeme die gemeinsamen Tastenbelegungen realisieren
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Handled keys fall through to Return True, which marks them consumed; only the paths that
        ' call MyBase pass the key on.
        Select Case keyData
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_testsubstanzlisteFilter"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Case Keys.F12
                Using oSaveDlg As New SaveFileDialog
                    oSaveDlg.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oSaveDlg.Filter = "PNG (*.png)|*.png"
                    ' The name is the title with bad characters removed, "_", the ISO date with
                    ' its dashes removed, then ".png".
                    oSaveDlg.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                        oSaveDlg.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oSaveDlg.InitialDirectory = Directorys.GetBaseDirectory()
                    End If

                    ' The form is drawn before the dialog opens, so the dialog never shows in the
                    ' image.
                    Using tmp As New Bitmap(Me.Width, Me.Height)
                        Dim rect As Rectangle = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(tmp, rect) ' funktioniert nur, wenn der Fensterteil (oberer Teil und Panel) NICHT abgeschnitten ist 
                        If oSaveDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                            tmp.Save(oSaveDlg.FileName, Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home
                Try
                    'Bedingung erfüllt => CANCEL
                    If oOptions("Home") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    'Bedingung erfüllt => OK
                    If oOptions("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Return
                Try
                    'Bedingung erfüllt => return = tab
                    If oOptions("TabReturn") Then
                        ' Return is turned into a Tab press and then swallowed through Return
                        ' True.
                        SendKeys.Send("{TAB}")
                    Else
                        ' weiter mit normaler Prüfung
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    ' weiter mit normaler Prüfung
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                'für nicht bearbeítete tasten Prozedure im Hauptfenster aufrufen
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

    ''' <summary>
    ''' Sets the text box as well, so the shown filter matches the list.
    ''' </summary>
    Public Sub Search(ByVal sSearch As String)
        dfSearch.Text = sSearch
        frmWadTestSubstanceMain.Search(sSearch)
    End Sub

    Private Sub WadTestSubstance_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The Language object is created with the form, so it is released here.
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub
End Class
