''' <summary>
''' Hosts two child controls in one form: a WadInfo panel filling paTop and a WadTestblockMain panel
''' filling paMain, both built from the same connection, case identifier and options dictionary. The
''' form closes when the main panel raises Cancel or Save. ProcessCmdKey intercepts F1 for help, F12
''' for a PNG screenshot, and Home, End and Enter, whose behaviour depends on Boolean entries in the
''' options dictionary. The language object is disposed together with the form.
''' </summary>
Public Class WadPatientBlock

    Private WithEvents frmWadInfo As WadInfo
    Private WithEvents frmWadTestblockMain As WadTestblockMain

    Private oLanguage As New Language
    Private tConnection As DB_Connection = Nothing
    ''' <summary>
    ''' Replaced by the caller's dictionary when one is passed, otherwise left empty, so the option
    ''' lookups in ProcessCmdKey throw and fall back to default key handling through their Catch
    ''' blocks.
    ''' </summary>
    Private oOptions As New Generic.Dictionary(Of String, Object)

    Public Sub New(ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal oOptions As Generic.Dictionary(Of String, Object), ByVal sFileName As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' A Nothing dictionary leaves the empty field in place, but the parameter itself, possibly
        ' Nothing, is still passed on to both child controls below.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") = True Then
                ' The "Style" entry must hold a ControlStyle value, or CType throws here.
                oLanguage.Style = CType(oOptions.Item("Style"), cynedex.Language.ControlStyle)
            End If
            Me.oOptions = oOptions
        End If
        ' zurücksetzen der Sprachübersetzung mit der momentan eingestellten Sprache
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection

        ' An empty or whitespace case identifier becomes "-99" before either child control
        ' receives it.
        If String.IsNullOrWhiteSpace(sCase) = True Then
            sCase = "-99"
        End If
        'WadInfo initialisieren
        Me.frmWadInfo = New WadInfo(oLanguage.ZoomFactor, tConnection, sCase, oOptions)
        Me.frmWadInfo.Dock = DockStyle.Fill
        Me.frmWadInfo.Location = New System.Drawing.Point(3, 3)
        Me.frmWadInfo.Name = "WadInfo"
        ' The starting size is copied from the host panel; Dock Fill then keeps it matched to
        ' paTop on resize.
        Me.frmWadInfo.Size = Me.paTop.Size
        Me.frmWadInfo.TabIndex = 0
        Me.paTop.Controls.Add(Me.frmWadInfo)

        'Blockaufbereitung
        Me.frmWadTestblockMain = New WadTestblockMain(oLanguage.ZoomFactor, False, tConnection, oOptions, sCase, sFileName)
        Me.frmWadTestblockMain.Dock = DockStyle.Fill
        Me.frmWadTestblockMain.Location = New System.Drawing.Point(3, 3)
        Me.frmWadTestblockMain.Name = "WadTestblockMain"
        Me.frmWadTestblockMain.Size = Me.paMain.Size
        Me.frmWadTestblockMain.TabIndex = 0
        Me.paMain.Controls.Add(Me.frmWadTestblockMain)

    End Sub

    ''' <summary>
    ''' This form saves nothing itself, neither on Cancel here nor on Save below; both events only
    ''' close it.
    ''' </summary>
    Private Sub frmWadTestblockMain_Cancel() Handles frmWadTestblockMain.Cancel

        Me.Close()

    End Sub

    Private Sub frmWadTestblockMain_Save() Handles frmWadTestblockMain.Save

        Me.Close()

    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled; F1 and F12 reach the final Return True, so the base
    ''' class never sees them.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData

            Case Keys.F1
                ' F1 only sets the HelpProvider's keyword, help file and navigator on this form.
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_PatientBlockAdd"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.F12
                ' Bildschirmdruck
                Using oSaveFileDialog As New SaveFileDialog()
                    oSaveFileDialog.Title = Me.Text + " " + oLanguage.CT("als Bild speichern")
                    oSaveFileDialog.Filter = "PNG (*.png)|*.png"
                    ' Default name is the form title with invalid characters removed, an
                    ' underscore, the Date2ISODate text with hyphens stripped, then ".png".
                    oSaveFileDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") + "_" + Date2ISODate(DateTime.Now).Replace("-", "") + ".png"
                    If String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) = False Then
                        oSaveFileDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oSaveFileDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    Using oBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim oRect As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        ' The form is drawn before the dialog opens, so the image does not include
                        ' the dialog.
                        Me.DrawToBitmap(oBitmap, oRect)

                        If oSaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            oBitmap.Save(oSaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using

                End Using

            Case Keys.Home

                Try
                    ' A missing "Home" entry or a value CBool cannot convert throws and lands in
                    ' the outer Catch, which passes the key to the base class.
                    If CBool(oOptions.Item("Home")) Then
                        'Daten speichern
                        Try
                            ' If SaveData returns False or throws, the form stays open, but the
                            ' key is still reported as handled.
                            If Not frmWadTestblockMain.SaveData() Then Return True
                        Catch exSave As Exception
                            MessageBox.Show(exSave.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return True
                        End Try
                        Me.Close()
                    Else
                        ' ist ausgeschaltet
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
                Return True

            Case Keys.End

                Try
                    If CBool(oOptions.Item("Ende")) Then
                        ' "No" is the default button, so pressing Enter at this prompt does not
                        ' close the form.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
                            Me.Close()
                        End If
                    Else
                        ' ist ausgeschaltet
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
                Return True 'Taste verarbeitet

            Case Keys.Enter
                Try
                    If CBool(oOptions.Item("TabReturn")) Then
                        ' With TabReturn on, Enter is turned into Tab and moves focus to the next
                        ' control.
                        System.Windows.Forms.SendKeys.Send("{TAB}")
                    Else
                        ' ist ausgeschaltet
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
                Return True

            Case Else

                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select

        Return True

    End Function

    Private Sub WadPatientBlock_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' Only the language object is released here.
        If oLanguage IsNot Nothing Then oLanguage.Dispose()

    End Sub

End Class
