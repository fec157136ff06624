Public Class WadReportsName
    Private oLanguage As New Language

    ''' <summary>
    ''' Options supplied by the caller. The keys read are "Style", "Home", "Ende" and "TabReturn".
    ''' If the caller passes Nothing, this stays an empty dictionary, so every key lookup throws and
    ''' the key handlers fall back to default processing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Selected and SaveDate keep these defaults ("" and True) unless the form is closed by Save or
    ''' by Home. Callers read them after the form closes to tell a confirmed name from a cancelled
    ''' one.
    ''' </summary>
    Private sSelected As String = ""
    Private bDate As Boolean = True
    Private tConnection As DB_Connection

    Public ReadOnly Property Selected() As String
        Get
            Return sSelected
        End Get
    End Property
    Public ReadOnly Property SaveDate() As Boolean
        Get
            Return bDate
        End Get
    End Property

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sFrom As String, ByVal sTo As String, ByVal sName As String)
        InitializeComponent()

        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                ' The style is set before FormChangeLanguage runs, so the translation pass already
                ' sees it.
                oLanguage.Style = CType(CInt(oOptions("Style")), Language.ControlStyle)
            End If
            Me.oOptions = oOptions
        End If

        Me.tConnection = tConnection
        oLanguage.FormChangeLanguage(Me, "")

        ' The proposed name is the base name followed by the range, with a trailing space. For
        ' example, "Sales", "A" and "B" give "Sales A - B ".
        dfName.Text = sName + " " + sFrom + " - " + sTo + " "
        cbDate.Text = oLanguage.CT("Zeitraum") + " " + sFrom + " - " + sTo + " " + oLanguage.CT("übernehmen")
    End Sub

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        ' Store the values before closing, because the controls are not read again after Close.
        sSelected = dfName.Text
        bDate = cbDate.Checked
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case System.Windows.Forms.Keys.F1
                ' F1 only sets the help keyword, namespace and navigator on the help provider. It
                ' then falls through to return True, which consumes the key.
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_WadReportsName"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case System.Windows.Forms.Keys.F12
                Using oSaveDialog As New SaveFileDialog()
                    oSaveDialog.Title = Me.Text + " " + oLanguage.CT("als Bild speichern")
                    oSaveDialog.Filter = "PNG (*.png)|*.png"
                    ' The file name is the form caption with invalid characters removed, then "_",
                    ' then today's ISO date without dashes, then ".png".
                    oSaveDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") + "_" + DateAndTime.Date2ISODate(Date.Now).Replace("-", "") + ".png"
                    If tConnection.sErrorLogPath <> "" Then
                        oSaveDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        ' Fall back to the base directory when the connection has no error log
                        ' path.
                        oSaveDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If
                    Using bmp As New Bitmap(Me.Width, Me.Height)
                        Dim bounds As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        ' The form is drawn to the bitmap before the dialog opens, so the dialog
                        ' does not appear in the image.
                        Me.DrawToBitmap(bmp, bounds)
                        If oSaveDialog.ShowDialog() = DialogResult.OK Then
                            bmp.Save(oSaveDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home
                Try
                    ' Home acts like Save only when the option is true. A missing key or a value
                    ' that cannot be converted throws, and the key gets default handling.
                    If CBool(oOptions("Home")) Then
                        sSelected = dfName.Text
                        bDate = cbDate.Checked
                        Me.Close()
                        Return True
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    If CBool(oOptions("Ende")) Then
                        ' End closes without storing anything, like Cancel.
                        Me.Close()
                        Return True
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter, Keys.Return
                Try
                    If CBool(oOptions("TabReturn")) Then
                        ' When TabReturn is set, Enter moves focus to the next control instead of
                        ' its default action.
                        SendKeys.Send("{TAB}")
                        Return True
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch ex As Exception
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        ' Only the F1 and F12 branches reach this line.
        Return True
    End Function

    Private Sub WadReportsName_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The Language object belongs to this form and is disposed with it.
        If Not oLanguage Is Nothing Then oLanguage.Dispose()
    End Sub
End Class
