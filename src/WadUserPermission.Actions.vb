' Shows the result of a background folder and permission check by setting each status button's
' picture. It also lets those buttons show details, and writes a text protocol of the check. The
' worker hands a dictionary of named flags to the completion handler, which turns buttons to
' PictureOK. The click handlers and the protocol writer only read those pictures afterwards, so
' they report nothing useful until the completion handler has run. Update versions come from a
' version.txt file, either in the UpdateFolder option or at a URL from GetUpdateUrl fetched
' through the proxy in oOptions. F1 and F12 are handled at form level for help and a screenshot.
Partial Public Class WadUserPermission
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on the UI thread when the worker ends. e.Result must be a Dictionary(Of String,
    ''' Boolean), or CType throws. A missing key leaves its button picture unchanged, so only an
    ''' explicit True turns a button OK.
    ''' </summary>
    Private Sub bgwFolderCheck_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwFolderCheck.RunWorkerCompleted
        Dim oRes As Dictionary(Of String, Boolean) = CType(e.Result, Dictionary(Of String, Boolean))
        Dim bUpdate As Boolean = False

        ' The Update flag does not touch any folder button; it only gates the intranet and
        ' internet update buttons further down.
        If oRes.ContainsKey("Update") AndAlso oRes.Item("Update") Then bUpdate = True

        If oRes.ContainsKey("ApplicationPath") AndAlso oRes.Item("ApplicationPath") = True Then
            pbApplicationPath.Picture = Controls1.PushButton.ePicture.PictureOK
            ' The language button needs three things: the application path OK, language.db3
            ' present in the base directory, and at least one language returned by oLanguage.
            If ExistFile(System.IO.Path.Combine(GetBaseDirectory(), "language.db3")) AndAlso oLanguage.GetLanguages().Count > 0 Then
                pbChangeLanguage.Picture = Controls1.PushButton.ePicture.PictureOK
            End If
        End If

        If oRes.ContainsKey("TransferFolder") AndAlso oRes.Item("TransferFolder") Then pbTransferFolder.Picture = Controls1.PushButton.ePicture.PictureOK

        If oRes.ContainsKey("GlobalPath") AndAlso oRes.Item("GlobalPath") Then pbGlobalPath.Picture = Controls1.PushButton.ePicture.PictureOK

        If oRes.ContainsKey("TextFileName") AndAlso oRes.Item("TextFileName") Then pbTextFilePath.Picture = Controls1.PushButton.ePicture.PictureOK

        If oRes.ContainsKey("KisOutput") AndAlso oRes.Item("KisOutput") Then pbKisPath.Picture = Controls1.PushButton.ePicture.PictureOK

        If oRes.ContainsKey("KisOutput2") AndAlso oRes.Item("KisOutput2") Then pbKisPath2.Picture = Controls1.PushButton.ePicture.PictureOK

        If oRes.ContainsKey("KisOutput3") AndAlso oRes.Item("KisOutput3") Then pbKisPath3.Picture = Controls1.PushButton.ePicture.PictureOK

        If oRes.ContainsKey("KisOutput4") AndAlso oRes.Item("KisOutput4") Then pbKisPath4.Picture = Controls1.PushButton.ePicture.PictureOK


        If oRes.ContainsKey("UpdateFolder") AndAlso oRes.Item("UpdateFolder") Then pbIntranetPath.Picture = Controls1.PushButton.ePicture.PictureOK

        ' Local options count as present only when the application path is OK and the options ini
        ' sits in the base directory. The global path is not considered here, although the click
        ' handler also accepts it.
        If pbApplicationPath.Picture = Controls1.PushButton.ePicture.PictureOK Then
            If ExistFile(System.IO.Path.Combine(GetBaseDirectory(), "WinQuaterelOptions.ini")) Then pbLocalOptions.Picture = Controls1.PushButton.ePicture.PictureOK
        End If


        ' cbReadOnly is set here before the update checks below, because both of them read it.
        ' Either the install flag or a PictureRead application path forces it on.
        If bReadOnlyInstall OrElse pbApplicationPath.Picture = Controls1.PushButton.ePicture.PictureRead Then
            cbReadOnly.Checked = True
        End If


        If oOptions.ContainsKey("UpdateFolder") Then
            Dim sIntranetPath As String = oOptions.Item("UpdateFolder").ToString()
            ' Both version.txt and cynedex.zip must exist in the folder. The button also
            ' needs a writable install and the worker's Update flag.
            If Not String.IsNullOrWhiteSpace(sIntranetPath) AndAlso ExistFile(System.IO.Path.Combine(sIntranetPath, "version.txt")) AndAlso ExistFile(System.IO.Path.Combine(sIntranetPath, "cynedex.zip")) Then
                If Not cbReadOnly.Checked AndAlso pbApplicationPath.Picture <> Controls1.PushButton.ePicture.PictureRead Then
                    If bUpdate Then pbIntranetUpdate.Picture = Controls1.PushButton.ePicture.PictureOK
                End If
            End If
        End If

        ' The internet check runs only when the intranet update was not marked OK just above, so
        ' this handler turns at most one of the two update buttons OK. GetUpdateUrl with False is
        ' tried first, and the True variant is used only when that result is blank.
        If pbIntranetUpdate.Picture <> Controls1.PushButton.ePicture.PictureOK Then
            Dim sOnlineVersionText As String
            Dim sNetPath As String = GetUpdateUrl(bNorvivex, bFW4Update, False)
            If String.IsNullOrWhiteSpace(sNetPath) Then sNetPath = GetUpdateUrl(bNorvivex, bFW4Update, True)

            If Not String.IsNullOrWhiteSpace(sNetPath) Then
                Using oRw1 As New ReadWrite
                    Dim sProxy As String = ""
                    Dim nProxyPort As Integer = 80
                    If oOptions.ContainsKey("Proxy") Then sProxy = oOptions.Item("Proxy").ToString()
                    If oOptions.ContainsKey("ProxyPort") Then
                        ' A ProxyPort value that does not parse as Int32 falls back to 80, the
                        ' same as when the key is absent.
                        Try
                            nProxyPort = Convert.ToInt32(oOptions.Item("ProxyPort").ToString())
                        Catch
                            nProxyPort = 80
                        End Try
                    End If
                    ' The URL is built by plain concatenation, so sNetPath must already end with a
                    ' path separator for the request to reach version.txt.
                    sOnlineVersionText = oRw1.ReadURLToString(sNetPath & "version.txt", sProxy, nProxyPort, "")
                End Using

                ' Any non-blank reply counts as an available online update; the text itself is not
                ' checked here.
                If Not String.IsNullOrWhiteSpace(sOnlineVersionText) Then  'Wenn Onlineupdate möglich 
                    If Not cbReadOnly.Checked AndAlso pbApplicationPath.Picture <> Controls1.PushButton.ePicture.PictureRead Then
                        If bUpdate Then pbInternetUpdate.Picture = Controls1.PushButton.ePicture.PictureOK
                    End If
                End If
            End If
        End If

        ' TestCreateTablePermission runs synchronously on the UI thread with the shared
        ' tConnection. Only a True result marks the database button OK.
        If TestCreateTablePermission(tConnection) Then pbDbPermission.Picture = Controls1.PushButton.ePicture.PictureOK


        ' After the pictures change, every status button is given the size of
        ' pbApplicationPathInfo so the column stays uniform. The progress bar is hidden
        ' afterwards.
        pbApplicationPath.Size = pbApplicationPathInfo.Size
        pbGlobalPath.Size = pbApplicationPathInfo.Size
        pbTransferFolder.Size = pbApplicationPathInfo.Size
        pbTextFilePath.Size = pbApplicationPathInfo.Size
        pbKisPath.Size = pbApplicationPathInfo.Size
        pbKisPath2.Size = pbApplicationPathInfo.Size
        pbKisPath3.Size = pbApplicationPathInfo.Size
        pbKisPath4.Size = pbApplicationPathInfo.Size
        pbChangeLanguage.Size = pbApplicationPathInfo.Size
        pbDbPermission.Size = pbApplicationPathInfo.Size
        pbLocalOptions.Size = pbApplicationPathInfo.Size
        pbIntranetUpdate.Size = pbApplicationPathInfo.Size
        pbIntranetPath.Size = pbApplicationPathInfo.Size
        pbInternetUpdate.Size = pbApplicationPathInfo.Size
        pgbStatus.Visible = False
    End Sub

    Private Sub pbChangeLanguage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbChangeLanguage.Click
        ' Does nothing unless the completion handler marked the button OK. It then lists each
        ' language on its own line, under a caption showing the current default language.
        If pbChangeLanguage.Picture = Controls1.PushButton.ePicture.PictureOK Then
            Dim oLanguages As List(Of String) = oLanguage.GetLanguages()
            Dim sLanguages As String = ""
            For Each sLanguage As String In oLanguages
                ' A newline is added only once the string is non-empty, so the list has no leading
                ' blank line.
                If Not String.IsNullOrWhiteSpace(sLanguages) Then sLanguages &= Environment.NewLine()
                sLanguages &= sLanguage
            Next

            MessageBox.Show(sLanguages, oLanguage.CT("Aktuelle Sprache") & ": " & oLanguage.GetDefaultLanguage())
        End If
    End Sub

    Private Sub pbLocalOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLocalOptions.Click
        ' Opens Explorer on the application path field when the options ini is found in the base
        ' directory. Otherwise it opens the global path when the ini exists there, and does
        ' nothing when neither holds.
        If pbApplicationPath.Picture = Controls1.PushButton.ePicture.PictureOK AndAlso ExistFile(System.IO.Path.Combine(GetBaseDirectory(), "WinQuaterelOptions.ini")) Then
            System.Diagnostics.Process.Start("explorer", dfApplicationPath.Text)
        ElseIf pbGlobalPath.Picture = Controls1.PushButton.ePicture.PictureOK AndAlso ExistFile(System.IO.Path.Combine(dfGlobalPath.Text, "WinQuaterelOptions.ini")) Then
            System.Diagnostics.Process.Start("explorer", dfGlobalPath.Text)
        End If
    End Sub

    Private Sub pbIntranetUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbIntranetUpdate.Click
        ' Reads version.txt straight from the UpdateFolder each click, rather than reusing
        ' anything from the completion handler.
        If pbIntranetUpdate.Picture = Controls1.PushButton.ePicture.PictureOK AndAlso oOptions.ContainsKey("UpdateFolder") Then
            Dim sIntranetPath As String = oOptions.Item("UpdateFolder").ToString()
            If Not String.IsNullOrWhiteSpace(sIntranetPath) Then
                Using oRes As New ReadWrite(System.IO.Path.Combine(sIntranetPath, "version.txt"))
                    Dim sUpdateVersion As String = oRes.ReadFileToString()
                    If Not String.IsNullOrWhiteSpace(sUpdateVersion) Then
                        ' Several inputs throw here: fewer than three dot-separated parts, a
                        ' non-numeric part, or a positive third part with no fourth part. The
                        ' empty Catch then suppresses the message box, so the click shows nothing.
                        Try
                            Dim dFile As New DateTime(2000, 1, 1)
                            If CDbl(sUpdateVersion.Split(New Char() {"."c})(2)) > 0 Then
                                dFile = dFile.AddDays(CDbl(sUpdateVersion.Split(New Char() {"."c})(2)))
                                dFile = dFile.AddSeconds(CDbl(sUpdateVersion.Split(New Char() {"."c})(3)) * 2)
                            End If

                            MessageBox.Show(sUpdateVersion & " (" & dFile.ToString() & ")", oLanguage.CT("Intranetupdate"))
                        Catch
                        End Try
                    End If
                End Using
            End If
        End If
    End Sub

    Private Sub pbInternetUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbInternetUpdate.Click
        ' Unlike the intranet handler, this one does not check the button's picture. It repeats
        ' the URL lookup and proxy setup from the completion handler and fetches the version
        ' afresh on each click.
        Dim sNetPath As String = GetUpdateUrl(bNorvivex, bFW4Update, False)
        If String.IsNullOrWhiteSpace(sNetPath) Then sNetPath = GetUpdateUrl(bNorvivex, bFW4Update, True)
        Dim sOnlineVersionText As String
        If Not String.IsNullOrWhiteSpace(sNetPath) Then
            Using oRw1 As New ReadWrite
                Dim sProxy As String = ""
                Dim nProxyPort As Integer = 80
                If oOptions.ContainsKey("Proxy") Then sProxy = oOptions.Item("Proxy").ToString()
                If oOptions.ContainsKey("ProxyPort") Then
                    Try
                        nProxyPort = Convert.ToInt32(oOptions.Item("ProxyPort").ToString())
                    Catch
                        nProxyPort = 80
                    End Try
                End If
                sOnlineVersionText = oRw1.ReadURLToString(sNetPath & "version.txt", sProxy, nProxyPort, "")
            End Using

            If Not String.IsNullOrWhiteSpace(sOnlineVersionText) Then
                Try
                    Dim dFile As New DateTime(2000, 1, 1)
                    ' Uses the same decoding as the intranet handler: days from 1 Jan 2000 in the
                    ' third part and two-second steps in the fourth. Malformed text is swallowed
                    ' by the empty Catch.
                    If CDbl(sOnlineVersionText.Split(New Char() {"."c})(2)) > 0 Then
                        dFile = dFile.AddDays(CDbl(sOnlineVersionText.Split(New Char() {"."c})(2)))
                        dFile = dFile.AddSeconds(CDbl(sOnlineVersionText.Split(New Char() {"."c})(3)) * 2)
                    End If

                    MessageBox.Show(sOnlineVersionText & " (" & dFile.ToString() & ")", oLanguage.CT("Internetupdate"))
                Catch
                End Try
            End If
        End If
    End Sub


    ''' <summary>
    ''' F1 and F12 are handled here and return True, which marks the key as processed. Every other
    ''' key goes to the base implementation and returns its result.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                ' Sets up hpHelp with this form's keyword index entry from GetHelpIndex and the
                ' help file from GetHelpFile, navigating by keyword index.
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_benutzerberechtigung"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.KeywordIndex)

            Case Keys.F12
                Using FSave As New SaveFileDialog
                    FSave.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    FSave.Filter = "PNG (*.png)|*.png"
                    ' The default name is the form title with invalid file name characters
                    ' removed, then an underscore, then the ISO date with its dashes removed, then
                    ' .png.
                    FSave.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now()).Replace("-", "") & ".png"
                    ' The error log folder is the preferred starting folder; the base directory is
                    ' used when no error log path is set.
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        FSave.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        FSave.InitialDirectory = GetBaseDirectory()
                    End If
                    ' The form is drawn into the bitmap before the dialog opens, so the dialog
                    ' does not appear in the image. The bitmap is saved only on OK and is disposed
                    ' either way.
                    Using oBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim oBounds As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(oBitmap, oBounds)
                        If FSave.ShowDialog() = DialogResult.OK Then
                            oBitmap.Save(FSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                    Me.Refresh()
                End Using
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

    Private Sub pbProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbProtocol.Click
        ' The initial directory is changed only when an error log path exists; otherwise the
        ' dialog keeps whatever folder it last had.
        If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then ofdSave.InitialDirectory = tConnection.sErrorLogPath

        ofdSave.Filter = "Text-Dateien (*.txt,*.csv)|*.txt;*.csv|Alle Dateien (*.*)|*.*"
        ' The suggested name joins the form title, the computer name, the date without dashes and
        ' the time without colons, separated by underscores.
        ofdSave.FileName = Me.Text & "_" & System.Windows.Forms.SystemInformation.ComputerName & "_" & Date2ISODate(Date.Now()).Replace("-", "") & "_" & Time2String(Date.Now()).Replace(":", "") & ".txt"
        If ofdSave.ShowDialog = DialogResult.OK Then
            Using oRw As New ReadWrite(ofdSave.FileName)
                Dim sProtocol As String = ""

                ' The report is built from the current label and field texts, so it is in whatever
                ' language the form is shown in. Its status words go through oLanguage.CT.
                sProtocol = Me.Text
                sProtocol &= Environment.NewLine
                sProtocol &= Environment.NewLine
                sProtocol &= lbPcName.Text & ": " & dfPCName.Text
                sProtocol &= Environment.NewLine
                sProtocol &= lbPCUser.Text & ": " & dfPCUser.Text
                sProtocol &= Environment.NewLine
                sProtocol &= lbAdmin.Text & ": " & dfAdmin.Text
                sProtocol &= Environment.NewLine
                sProtocol &= lbFramework.Text & ": " & dfFramework.Text
                sProtocol &= Environment.NewLine
                sProtocol &= lbProgramm.Text & ": " & dfProgramm.Text & " " & lbProgrammDate.Text & " " & dfProgrammDate.Text

                sProtocol &= Environment.NewLine
                sProtocol &= Environment.NewLine
                sProtocol &= frFolderPermission.Text & ":"
                sProtocol &= Environment.NewLine
                sProtocol &= lbApplicationPath.Text & ": " & dfApplicationPath.Text
                ' Each folder line shows RWX for a PictureOK button and the localized
                ' not-available text otherwise. The worker supplies one Boolean per folder, so RWX
                ' is not built from separate read, write and execute results.
                If pbApplicationPath.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= " RWX"
                Else
                    sProtocol &= " " & oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbGlobalPath.Text & ": " & dfGlobalPath.Text
                If pbGlobalPath.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= " RWX"
                Else
                    sProtocol &= " " & oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbTransferFolder.Text & ": " & dfTransferFolder.Text
                If pbTransferFolder.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= " RWX"
                Else
                    sProtocol &= " " & oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbTextFilePath.Text & ": " & dfTextFilePath.Text
                If pbTextFilePath.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= " RWX"
                Else
                    sProtocol &= " " & oLanguage.CT("Nicht verfügbar")
                End If

                sProtocol &= Environment.NewLine
                sProtocol &= lbKisPath.Text & ": " & dfKisPath.Text
                If pbKisPath.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= " RWX"
                Else
                    sProtocol &= " " & oLanguage.CT("Nicht verfügbar")
                End If


                sProtocol &= Environment.NewLine
                sProtocol &= lbIntranetPath.Text & ": " & dfIntranetPath.Text
                ' For the intranet path, an OK picture appends the two file names that the update
                ' checks look for in that folder.
                If pbIntranetPath.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= " (version.txt, cynedex.zip)"
                Else
                    sProtocol &= " " & oLanguage.CT("Nicht verfügbar")
                End If

                sProtocol &= Environment.NewLine
                sProtocol &= Environment.NewLine
                sProtocol &= frMisc.Text & ":"
                sProtocol &= Environment.NewLine
                sProtocol &= lbChangeLanguage.Text & ": "
                ' Each entry in the misc section maps an OK picture to the localized available
                ' text and anything else to not available.
                If pbChangeLanguage.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= oLanguage.CT("Verfügbar")
                Else
                    sProtocol &= oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbDbPermission.Text & ": "
                If pbDbPermission.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= oLanguage.CT("Verfügbar")
                Else
                    sProtocol &= oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbLocalOptions.Text & ": "
                If pbLocalOptions.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= oLanguage.CT("Verfügbar")
                Else
                    sProtocol &= oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbInternetUpdate.Text & ": "
                If pbInternetUpdate.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= oLanguage.CT("Verfügbar")
                Else
                    sProtocol &= oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbIntranetUpdate.Text & ": "
                If pbIntranetUpdate.Picture = Controls1.PushButton.ePicture.PictureOK Then
                    sProtocol &= oLanguage.CT("Verfügbar")
                Else
                    sProtocol &= oLanguage.CT("Nicht verfügbar")
                End If
                sProtocol &= Environment.NewLine
                sProtocol &= lbReadOnly.Text & ": "
                ' The read-only line reflects the checkbox as it is now, including any change the
                ' user made after the check finished.
                If cbReadOnly.Checked Then
                    sProtocol &= oLanguage.CT("Aktiv")
                Else
                    sProtocol &= oLanguage.CT("Nicht gesetzt")
                End If


                ' The whole report is written in one call. A confirmation is then shown, and
                ' Explorer opens the folder that contains the saved file.
                oRw.WriteStringToFile(sProtocol)
                MessageBox.Show(oLanguage.CT("Datei gespeichert!"), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Process.Start("explorer", GetFileDirectory(ofdSave.FileName))

            End Using
        End If
    End Sub

End Class
