' Intercepts keys at form level before any control sees them. F1 points the help provider at this
' form's help topic, F12 saves a picture of the form as a PNG file, and Home, End and Enter act
' only when their entry in oOptions is true. All other keys go to the base handler. The language
' object is disposed together with the form.
Imports Microsoft.VisualBasic

Partial Public Class WadDbTest
    Inherits System.Windows.Forms.Form

    Private Structure SQL_SERVER_PARAMS
        Public sServer As String
        Public sUser As String
        Public sPass As String
    End Structure

    Private Structure SQL_SERVER_RETURN
        Public sError As String
        Public sText As String
        Public bNa As Boolean
    End Structure

    ''' <summary>
    ''' Returning True marks the key as handled, so F1 and F12 never reach the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                'Hilfe
                hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_DB_Test"))
                hpHelp.HelpNamespace = GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F12
                'Bildschirmfoto = Bildschirmansicht als PNG-Datei speichern
                Using dlgSave = New SaveFileDialog
                    dlgSave.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    dlgSave.Filter = "PNG (*.png)|*.png"
                    ' The suggested name is the form title with invalid file-name characters
                    ' removed, then an underscore, the ISO date with its hyphens removed, and
                    ' ".png".
                    dlgSave.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If String.IsNullOrWhiteSpace(tConnectionIntern.sErrorLogPath) = False Then
                        dlgSave.InitialDirectory = tConnectionIntern.sErrorLogPath
                    Else
                        dlgSave.InitialDirectory = GetBaseDirectory()
                    End If
                    ' The form is drawn into the bitmap before the dialog opens, so the picture
                    ' shows the form without the dialog over it.
                    Using oBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim oBound As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(oBitmap, oBound)
                        If dlgSave.ShowDialog = Windows.Forms.DialogResult.OK Then oBitmap.Save(dlgSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                    End Using
                End Using
            Case Keys.Home
                Try
                    ' A missing or non-Boolean option throws, and the Catch then hands the key to
                    ' the base handler unchanged.
                    If CBool(oOptions.Item("Home")) = True Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    If CBool(oOptions.Item("Ende")) = True Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter
                Try
                    If CBool(oOptions.Item("TabReturn")) = True Then
                        ' Enter is turned into a Tab to move focus, and the final Return True
                        ' stops the original Enter from reaching the control.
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

    Private Sub WadDbTest_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Not (oLanguage Is Nothing) Then
            oLanguage.Dispose()
        End If

    End Sub

End Class
