' Hosts the data-entry form for one case: a fixed info panel on top and tab pages that each hold a
' panel built in the constructor. The Norvivex flag decides which anamnesis and documentation
' panels exist, and whether the Tattoo and Anamnese2 panels are built at all. Panels are created
' up front but loaded lazily: the tab shown at start, and each tab selected later, is loaded and
' flagged. Save writes back only the flagged panels, then marks the case status in the database
' and closes on success. Values from the shared options dictionary drive styling, keyboard
' shortcuts, the editing age limit and maximizing, and closing disposes the form together with
' every panel it created.
Option Strict On

Partial Public Class WadCaseData
    Inherits Form

    ''' <summary>
    ''' Re-raised from the standard anamnesis panel's ChangeDate with this form as sender; the
    ''' Norvivex anamnesis panel has no relay here.
    ''' </summary>
    Public Event ChangeDate(ByVal sender As Object, ByVal e As ChangeDateEventArgs)

    ''' <summary>
    ''' Only one panel of each Norvivex/standard pair is created, and Anamnese2 and Tattoo only in
    ''' the standard variant, so the other fields stay Nothing and any code touching them must check
    ''' bNorvivex first.
    ''' </summary>
    Private WithEvents frmWadInfo As WadInfo
    Private WithEvents frmWadAnamnese As WadAnamnese
    Private WithEvents frmWadAnamnese2 As WadAnamnese2
    Private WithEvents frmWadTattoo As WadTattoo
    Private WithEvents frmWadAnamneseNorvivex As WadAnamneseNorvivex
    Private WithEvents frmWadAdditionalQuestions As WadAdditionalQuestions
    Private WithEvents frmWadRelevance As WadRelevance
    Private WithEvents frmWadDocumentation As WadDocumentation
    Private WithEvents frmWadDocumentationNorvivex As WadDocumentationNorvivex
    Private oLanguage As New Language
    Private tConnection As DB_Connection = Nothing
    Private oOptions As New Dictionary(Of String, Object)
    Private oLogging As WadLogging
    ''' <summary>
    ''' Set to the case id once all panels are built and passed by Save to SetCaseStat; it holds the
    ''' same value as sCase, with a blank id already replaced by -99.
    ''' </summary>
    Private sActualCase As String = ""
    Private bNorvivex As Boolean = False
    Private dtConsultation As Date
    ''' <summary>
    ''' Numeric value of the Style option; when it is 0, or no Style option is given, the
    ''' ClassicTabPage option may recolor the tab pages.
    ''' </summary>
    Private nStyle As Integer = 0

    ''' <summary>
    ''' Each flag is set once its panel's Load method has run, from the constructor or from a tab
    ''' change, and Save only writes panels whose flag is set, so a tab never opened is never saved.
    ''' </summary>
    Private bDocumentationNorvivexLoad As Boolean = False
    Private bAnamneseNorvivexLoad As Boolean = False
    Private bDocumentationLoad As Boolean = False
    Private bAnamneseLoad As Boolean = False
    Private bTattooLoad As Boolean = False
    Private bAdditionalQuestionsLoad As Boolean = False
    Private bAnamnese2Load As Boolean = False
    Private bRelevanceLoad As Boolean = False
    ''' <summary>
    ''' Enables the F6 WadKisCaseId dialog in ProcessCmdKey.
    ''' </summary>
    Private bKisCaseId As Boolean = False
    Private sCase As String = ""
    Private bExtendedGender As Boolean

    Public Sub New(ByVal sSelectedTab As String, ByVal tConnection As DB_Connection, ByVal sCase As String, ByVal sPatient As String,
                   ByVal oOptions As Dictionary(Of String, Object), ByVal bQuestions As Boolean, ByVal nType As Integer,
                   ByVal dtConsultation As Date, ByVal bNorvivex As Boolean,
                   ByVal dtMinDateOfConsultation As Date, ByVal dtMaxDateOfConsultation As Date, ByVal bAnamnese2 As Boolean,
                   ByVal bKisCaseId As Boolean, ByVal bEnhancedSecurity As Boolean, ByVal bExtendedGender As Boolean)
        ' Dieser Aufruf ist für Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not oOptions Is Nothing Then
            ' The Style value is used both as a Language.ControlStyle and as an integer, so it
            ' must convert to both.
            If oOptions.ContainsKey("Style") AndAlso oOptions.ContainsKey("Style") Then
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If

            ' The dictionary is kept only when one is given; otherwise the empty one created with
            ' the field remains, so later ContainsKey calls still work, although the panels below
            ' receive the parameter rather than this field.
            Me.oOptions = oOptions
        End If

        ' Runs on the designer controls before any panel is added, so the panels are not part of
        ' this pass; each of them gets oLanguage.ZoomFactor instead.
        oLanguage.FormChangeLanguage(Me, "")

        If bEnhancedSecurity Then
            Try
                ' WDA_MONITOR asks Windows to show the window content only on the monitor, keeping
                ' it out of screen captures; a failing call is ignored and the form still opens.
                API.SetWindowDisplayAffinity(Me.Handle, API.DW_AFFINITY.WDA_MONITOR)
            Catch
            End Try
        End If

        Me.tConnection = tConnection
        Me.bNorvivex = bNorvivex
        Me.bExtendedGender = bExtendedGender

        ' A blank case id becomes -99 before it reaches any panel; -99 still parses as a number,
        ' so SetCaseStat will run its updates for it.
        If String.IsNullOrWhiteSpace(sCase) Then
            sCase = "-99"
        End If

        Me.dtConsultation = dtConsultation
        Me.bKisCaseId = bKisCaseId
        Me.sCase = sCase


        oLogging = New WadLogging(tConnection)

        ' The info panel fills paTop and is created in both variants.
        frmWadInfo = New WadInfo(oLanguage.ZoomFactor, tConnection, sCase, oOptions)
        frmWadInfo.Dock = System.Windows.Forms.DockStyle.Fill
        frmWadInfo.Location = New Point(3, 3)
        frmWadInfo.Name = "WadCase"
        frmWadInfo.Size = paTop.Size
        frmWadInfo.TabIndex = 0
        paTop.Controls.Add(frmWadInfo)

        If bNorvivex Then
            frmWadAnamneseNorvivex = New WadAnamneseNorvivex(oLanguage.ZoomFactor, tConnection, sCase, sPatient, oOptions, nType,
                                                       dtConsultation, dtMinDateOfConsultation, dtMaxDateOfConsultation, bExtendedGender)
            frmWadAnamneseNorvivex.Dock = System.Windows.Forms.DockStyle.Fill
            frmWadAnamneseNorvivex.Location = New Point(3, 3)
            frmWadAnamneseNorvivex.Name = "WadAnamnese"
            frmWadAnamneseNorvivex.Size = tpAnamnese.Size
            frmWadAnamneseNorvivex.TabIndex = 4
            tpAnamnese.Controls.Add(frmWadAnamneseNorvivex)
        Else
            frmWadAnamnese = New WadAnamnese(oLanguage.ZoomFactor, tConnection, sCase, sPatient, oOptions, nType,
                                             dtConsultation, dtMinDateOfConsultation, dtMaxDateOfConsultation, bExtendedGender)
            frmWadAnamnese.Dock = System.Windows.Forms.DockStyle.Fill
            frmWadAnamnese.Location = New Point(3, 3)
            frmWadAnamnese.Name = "WadAnamnese"
            frmWadAnamnese.Size = tpAnamnese.Size
            frmWadAnamnese.TabIndex = 4
            tpAnamnese.Controls.Add(frmWadAnamnese)

            ' Anamnese2 and Tattoo exist only in the standard variant; whether their tabs stay
            ' visible is decided further down.
            frmWadAnamnese2 = New WadAnamnese2(oLanguage.ZoomFactor, tConnection, sCase, sPatient, oOptions, nType,
                                             dtConsultation)
            frmWadAnamnese2.Dock = System.Windows.Forms.DockStyle.Fill
            frmWadAnamnese2.Location = New Point(3, 3)
            frmWadAnamnese2.Name = "WadAnamnese2"
            frmWadAnamnese2.Size = tpAnamnese.Size
            frmWadAnamnese2.TabIndex = 4
            tpAnamnese2.Controls.Add(frmWadAnamnese2)

            frmWadTattoo = New WadTattoo(oLanguage.ZoomFactor, tConnection, sCase, oOptions, dtConsultation)
            frmWadTattoo.Dock = System.Windows.Forms.DockStyle.Fill
            frmWadTattoo.Location = New Point(3, 3)
            frmWadTattoo.Name = "WadAnamnese2"
            frmWadTattoo.Size = frmWadTattoo.Size
            frmWadTattoo.TabIndex = 4
            tpTattoo.Controls.Add(frmWadTattoo)
        End If


        ' The additional-questions and relevance panels are created in both variants; the
        ' questions tab may still be removed when bQuestions is False.
        frmWadAdditionalQuestions = New WadAdditionalQuestions(oLanguage.ZoomFactor, tConnection, oOptions, sCase, dtConsultation)
        frmWadAdditionalQuestions.Dock = System.Windows.Forms.DockStyle.Fill
        frmWadAdditionalQuestions.Location = New Point(3, 3)
        frmWadAdditionalQuestions.Name = "WadAdditionalQuestions"
        frmWadAdditionalQuestions.Size = tpQuestions.Size
        frmWadAdditionalQuestions.TabIndex = 5
        tpQuestions.Controls.Add(frmWadAdditionalQuestions)

        frmWadRelevance = New WadRelevance(oLanguage.ZoomFactor, tConnection, sCase, oOptions, bNorvivex, dtConsultation)
        frmWadRelevance.Dock = System.Windows.Forms.DockStyle.Fill
        frmWadRelevance.Location = New Point(3, 3)
        frmWadRelevance.Name = "WadRelevance"
        frmWadRelevance.Size = tpRelevance.Size
        frmWadRelevance.TabIndex = 6
        tpRelevance.Controls.Add(frmWadRelevance)

        If bNorvivex Then
            frmWadDocumentationNorvivex = New WadDocumentationNorvivex(oLanguage.ZoomFactor, tConnection, sCase, oOptions, nType, dtConsultation)
            frmWadDocumentationNorvivex.Dock = System.Windows.Forms.DockStyle.Fill
            frmWadDocumentationNorvivex.Location = New Point(3, 3)
            frmWadDocumentationNorvivex.Name = "WadDocumentation"
            frmWadDocumentationNorvivex.Size = tpRelevance.Size
            frmWadDocumentationNorvivex.TabIndex = 7
            tpDocumentation.Controls.Add(frmWadDocumentationNorvivex)
        Else
            frmWadDocumentation = New WadDocumentation(oLanguage.ZoomFactor, tConnection, sCase, oOptions, nType, dtConsultation)
            frmWadDocumentation.Dock = System.Windows.Forms.DockStyle.Fill
            frmWadDocumentation.Location = New Point(3, 3)
            frmWadDocumentation.Name = "WadDocumentation"
            frmWadDocumentation.Size = tpRelevance.Size
            frmWadDocumentation.TabIndex = 7
            tpDocumentation.Controls.Add(frmWadDocumentation)
        End If

        sActualCase = sCase

        ' Tattoo and Anamnese2 panels are never created when bNorvivex is set, so their tabs must
        ' be removed then. For nType 1 the panels exist but their tabs are removed, so they are
        ' never loaded or saved.
        If nType = 1 OrElse bNorvivex Then
            tcMain.TabPages.Remove(tpTattoo)
        End If

        ' The Anamnese2 tab also needs bAnamnese2, on top of the conditions that remove the Tattoo
        ' tab.
        If Not bAnamnese2 OrElse nType = 1 OrElse bNorvivex Then
            tcMain.TabPages.Remove(tpAnamnese2)
        End If

        If Not bQuestions Then
            tcMain.TabPages.Remove(tpQuestions)
        End If

        ' sSelectedTab is a tab page name, the key used by TabPages.Item; any exception from an
        ' unknown or removed name is ignored so construction continues.
        If Not String.IsNullOrWhiteSpace(sSelectedTab) Then
            Try
                tcMain.SelectedTab = tcMain.TabPages.Item(sSelectedTab)
            Catch

            End Try

        End If

        ' Classic colors apply only with style 0, either when ClassicTabPage is True or when the
        ' option is missing; ClassicTabPage False keeps the designer colors.
        If Not oOptions Is Nothing AndAlso nStyle = 0 Then
            If oOptions.ContainsKey("ClassicTabPage") Then
                If CBool(oOptions("ClassicTabPage")) Then
                    tpAnamnese.BackColor = System.Drawing.SystemColors.Control
                    tpAnamnese2.BackColor = System.Drawing.SystemColors.Control
                    tpTattoo.BackColor = System.Drawing.SystemColors.Control
                    tpDocumentation.BackColor = System.Drawing.SystemColors.Control
                    tpQuestions.BackColor = System.Drawing.SystemColors.Control
                    tpRelevance.BackColor = System.Drawing.SystemColors.Control
                End If
            Else
                tpAnamnese.BackColor = System.Drawing.SystemColors.Control
                tpAnamnese2.BackColor = System.Drawing.SystemColors.Control
                tpTattoo.BackColor = System.Drawing.SystemColors.Control
                tpDocumentation.BackColor = System.Drawing.SystemColors.Control
                tpQuestions.BackColor = System.Drawing.SystemColors.Control
                tpRelevance.BackColor = System.Drawing.SystemColors.Control
            End If

        End If

        ' Loads the tab showing at this point, and tcMain_SelectedIndexChanged repeats the same
        ' mapping for later selections. Example: opened with sSelectedTab tpRelevance, only the
        ' relevance panel is loaded here and only bRelevanceLoad is set.
        Select Case tcMain.SelectedTab.Name
            Case "tpAnamnese"
                If Me.bNorvivex Then
                    frmWadAnamneseNorvivex.LoadWadAnamnese()
                    Me.bAnamneseNorvivexLoad = True
                Else
                    frmWadAnamnese.LoadWadAnamnese()
                    Me.bAnamneseLoad = True
                End If

            Case "tpAnamnese2"
                frmWadAnamnese2.LoadWadAnamnese2()
                Me.bAnamnese2Load = True

            Case "tpTattoo"
                frmWadTattoo.LoadWadTattoo()
                Me.bTattooLoad = True

            Case "tpQuestions"
                frmWadAdditionalQuestions.LoadWadAdditionalQuestions()
                Me.bAdditionalQuestionsLoad = True

            Case "tpRelevance"
                frmWadRelevance.LoadWadRelevance()
                Me.bRelevanceLoad = True

            Case "tpDocumentation"
                If Me.bNorvivex Then
                    frmWadDocumentationNorvivex.LoadWadDocumentationNorvivex()
                    Me.bDocumentationNorvivexLoad = True
                Else
                    frmWadDocumentation.LoadWadDocumentation()
                    Me.bDocumentationLoad = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' nControl picks the field to focus, 1 to 7. Other numbers do nothing. The mapping differs
    ''' between the two variants: 3 goes to the anamnesis panel normally and to the documentation
    ''' panel in the Norvivex case. The tab holding the control is not selected here.
    ''' </summary>
    Public Sub SelectControl(ByVal nControl As Integer, Optional ByVal sSubstance As String = "")
        If Me.bNorvivex Then
            Select Case nControl
                Case 1
                    Me.frmWadAnamneseNorvivex.coJob1.Select()

                Case 2
                    Me.frmWadAnamneseNorvivex.coAtopDermatitis.Select()

                Case 3
                    Me.frmWadDocumentationNorvivex.coContactId1.Select()

                Case 4
                    Me.frmWadDocumentationNorvivex.coDiag1.Select()

                Case 5
                    Me.frmWadDocumentationNorvivex.coLoc11Text.Select()

                Case 6
                    Me.frmWadDocumentationNorvivex.coOccFactors.Select()


                ' Looks up sSubstance in the first column of the relevance table, ignoring case,
                ' and selects the third cell of the first matching row; an empty substance or no
                ' match selects nothing.
                Case 7
                    If Not String.IsNullOrEmpty(sSubstance) Then
                        For i As Integer = 0 To Me.frmWadRelevance.tblReaction.Rows.Count - 1
                            ' Value.ToString needs every checked row to have a non-Nothing value
                            ' in its first cell.
                            If sSubstance.ToLower() = Me.frmWadRelevance.tblReaction.Rows(i).Cells(0).Value.ToString.ToLower Then
                                Me.frmWadRelevance.tblReaction.Rows(i).Cells(2).Selected = True
                                Exit Sub
                            End If
                        Next
                    End If

            End Select
        Else
            ' In the standard variant, 3, 5 and 6 target other controls than in the Norvivex
            ' branch.
            Select Case nControl
                Case 1
                    Me.frmWadAnamnese.coJob1.Select()

                Case 2
                    Me.frmWadAnamnese.coAtopDermatitis.Select()

                Case 3
                    Me.frmWadAnamnese.coContact1.Select()

                Case 4
                    Me.frmWadDocumentation.coDiag1.Select()

                Case 5
                    Me.frmWadDocumentation.coLoc11.Select()

                Case 6
                    Me.frmWadDocumentation.coOccupCaused.Select()

                Case 7
                    If Not String.IsNullOrEmpty(sSubstance) Then
                        For i As Integer = 0 To Me.frmWadRelevance.tblReaction.Rows.Count - 1
                            If sSubstance.ToLower() = Me.frmWadRelevance.tblReaction.Rows(i).Cells(0).Value.ToString.ToLower Then
                                Me.frmWadRelevance.tblReaction.Rows(i).Cells(2).Selected = True
                                Exit Sub
                            End If
                        Next
                    End If

            End Select
        End If
    End Sub

    Private Sub pbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSave.Click
        Me.Save()
    End Sub

    ''' <summary>
    ''' Both buttons are disabled while writing so a second click cannot start another save; every
    ''' path that returns normally re-enables them.
    ''' </summary>
    Private Sub Save()
        Me.pbSave.Enabled = False
        Me.pbCancel.Enabled = False

        ' bError collects failures from all panels, and a failure does not stop later panels from
        ' saving.
        Dim bError As Boolean = False
        ' Documentation is written before the anamnesis in both variants.
        If Me.bNorvivex Then
            If Me.bDocumentationNorvivexLoad Then
                If Not Me.frmWadDocumentationNorvivex.SaveDocumentation() Then
                    bError = True
                End If
            End If

            If Me.bAnamneseNorvivexLoad Then
                If Not Me.frmWadAnamneseNorvivex.SaveAnamnese() Then
                    bError = True
                End If
            End If
        Else
            If Me.bDocumentationLoad Then
                If Not Me.frmWadDocumentation.SaveDocumentation() Then
                    bError = True
                End If
            End If

            If Me.bAnamneseLoad Then
                If Not Me.frmWadAnamnese.SaveAnamnese() Then
                    bError = True
                End If
            End If
        End If

        ' An exception from the questions save is swallowed and does not set bError, so it neither
        ' shows the error message nor prevents closing; the Tattoo and Anamnese2 blocks below
        ' behave the same way.
        Try
            If Me.bAdditionalQuestionsLoad Then
                If Not Me.frmWadAdditionalQuestions.SaveAdditionalQuestions() Then
                    bError = True
                End If
            End If
        Catch

        End Try

        ' The relevance save is not wrapped, so an exception from it leaves Save before
        ' SetCaseStat runs.
        If Me.bRelevanceLoad Then
            If Not Me.frmWadRelevance.SaveRelevance() Then
                bError = True
            End If
        End If

        Try
            If Me.bTattooLoad Then
                If Not Me.frmWadTattoo.SaveTattoo() Then
                    bError = True
                End If
            End If
        Catch

        End Try

        Try
            ' When the Anamnese2 save fails while the panel still reports unsaved data, the
            ' buttons are re-enabled and Save returns before SetCaseStat, with no message and the
            ' form left open; a failure without unsaved data counts as an error.
            If Me.bAnamnese2Load Then
                Try
                    If Not Me.frmWadAnamnese2.SaveAnamnese2() Then
                        If Me.frmWadAnamnese2.HasUnsaveData Then
                            Me.pbSave.Enabled = True
                            Me.pbCancel.Enabled = True
                            Exit Sub
                        Else
                            bError = True
                        End If
                    End If
                Catch

                End Try
            End If
        Catch

        End Try

        ' The case status is updated whether or not a panel reported an error.
        Me.SetCaseStat(Me.sActualCase)
        Me.pbSave.Enabled = True
        Me.pbCancel.Enabled = True

        ' On success the form closes; on error it stays open with the buttons enabled for another
        ' attempt.
        If bError Then
            MessageBox.Show(Me.oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!"), Me.oLanguage.CT("Datenbankfehler"),
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving and without the confirmation that the End key asks for.
    ''' </summary>
    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled; every case that does not pass the key to the base
    ''' class falls through to the final Return True.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            ' F1 points the help provider at the topic for the current tab, then sets the help
            ' file and TopicId navigation.
            Case Keys.F1
                Select Case tcMain.SelectedTab.Name
                    Case "tpAnamnese"
                        Me.hpHelp.SetHelpKeyword(Me, cynedex.WadFunctions.GetHelpIndex("HELP_Anamnese"))
                    Case "tpAnamnese2"
                        Me.hpHelp.SetHelpKeyword(Me, cynedex.WadFunctions.GetHelpIndex("HELP_Anamnese2"))
                    Case "tpTattoo"
                        Me.hpHelp.SetHelpKeyword(Me, cynedex.WadFunctions.GetHelpIndex("HELP_Tattoo"))
                    Case "tpQuestions"
                        Me.hpHelp.SetHelpKeyword(Me, cynedex.WadFunctions.GetHelpIndex("HELP_Zusatzfragen"))
                    Case "tpRelevance"
                        Me.hpHelp.SetHelpKeyword(Me, cynedex.WadFunctions.GetHelpIndex("HELP_Relevanzbewertung"))
                    Case "tpDocumentation"
                        Me.hpHelp.SetHelpKeyword(Me, cynedex.WadFunctions.GetHelpIndex("HELP_Abschludokumentation"))
                End Select

                Me.hpHelp.HelpNamespace = cynedex.WadFunctions.GetHelpFile()
                Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.F6
                ' F6 acts only when the option is on and the case id is neither blank nor -1;
                ' otherwise the key goes to the base class. The info panel is refreshed after the
                ' modal dialog closes.
                If Me.bKisCaseId AndAlso Not String.IsNullOrWhiteSpace(Me.sCase) AndAlso Me.sCase <> "-1" Then
                    Using oKisCaseId As New WadKisCaseId(Me.sCase, Me.tConnection, Me.oOptions)
                        oKisCaseId.ShowDialog()
                        Me.frmWadInfo.RefreshData()
                    End Using
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If

            Case keys.F12
                ' F12 saves a PNG of the whole form. The file name is the form title with invalid
                ' characters removed plus today's ISO date without hyphens, and the start folder
                ' is the connection's error-log path, or the base directory when that is blank.
                Using oSave As New SaveFileDialog
                    oSave.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oSave.Filter = "PNG (*.png)|*.png"
                    oSave.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrWhiteSpace(Me.tConnection.sErrorLogPath) Then
                        oSave.InitialDirectory = Me.tConnection.sErrorLogPath
                    Else
                        oSave.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    ' The info panel's data is hidden and the form repainted before capture, and
                    ' both are restored afterwards whether or not the user saves.
                    Me.frmWadInfo.HideData(True)
                    Me.Refresh()

                    ' The bitmap is drawn before the dialog opens, so the dialog is not in the
                    ' picture; cancelling the dialog discards the image.
                    Using oBmp As New Bitmap(Me.Width, Me.Height)
                        Me.DrawToBitmap(oBmp, New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height)))
                        If oSave.ShowDialog = windows.forms.DialogResult.OK Then
                            oBmp.Save(oSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using

                    Me.frmWadInfo.HideData(False)
                    Me.Refresh()
                End Using

            ' Home, End and Enter each depend on an option. A missing key throws
            ' KeyNotFoundException, which is caught, and the key then goes to the base class as if
            ' the option were off.
            Case Keys.Home
                Try
                    ' Home runs the same Save as the save button.
                    If CBool(oOptions("Home")) Then
                        Me.Save()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If CBool(oOptions("Ende")) Then
                        ' The confirmation defaults to No, so pressing Enter on it does not
                        ' discard the data.
                        If MessageBox.Show(Me.oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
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
                    ' With TabReturn on, Enter is replaced by Tab, which moves focus to the next
                    ' control instead of reaching the focused one.
                    If CBool(oOptions("TabReturn")) Then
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

    Private Sub frmWadAnamnese_ChangeDate(sender As Object, e As ChangeDateEventArgs) Handles frmWadAnamnese.ChangeDate
        ' A fresh args object carries only dtDate onward to this form's subscribers.
        Dim oArgs As ChangeDateEventArgs = New ChangeDateEventArgs()
        oArgs.dtDate = e.dtDate
        RaiseEvent ChangeDate(Me, oArgs)
    End Sub

    ''' <summary>
    ''' Sets the status column to 'N' for the case. The id is concatenated into the SQL only after
    ''' Long.TryParse accepts it, and a blank or non-numeric id does nothing.
    ''' </summary>
    Private Sub SetCaseStat(ByVal sCase As String)
        Using oDatabase As New Database(Me.tConnection, "tblCaseALDATRA")
            Dim sSql As String = ""
            Dim bALDATRA As Boolean = False
            Dim nCaseId As Long
            If Not String.IsNullOrWhiteSpace(sCase) AndAlso Long.TryParse(sCase, nCaseId) Then
                If Me.bNorvivex Then
                    ' The tblCaseNorvivex update is only prepared here; when it runs depends on
                    ' the tblcasealdatra check below.
                    sSql = "UPDATE tblCaseNorvivex SET status = 'N' WHERE fallid = " & sCase & " "
                    ' With HFG on, the status before the update is read and logged together with
                    ' the statement.
                    If Me.oOptions.ContainsKey("HFG") AndAlso CBool(Me.oOptions("HFG")) Then
                        Dim sStat As String = ""
                        oDatabase.SqlDataSet("SELECT status FROM tblCaseNorvivex WHERE fallid = " & sCase)
                        oDatabase.GetDataRow(sStat, 0)
                        Me.oLogging.WriteLog(sSql, sStat)
                    End If

                    Dim aTables As String() = Nothing
                    ' tblcasealdatra is searched for among the table names, trimmed and compared
                    ' in lower case.
                    oDatabase.GetTables(aTables, False)

                    Try
                        For Each sTable As String In aTables
                            If sTable.ToLower.Trim = "tblcasealdatra" Then
                                bALDATRA = True
                            End If
                        Next
                    Catch
                        ' If listing the tables fails, including a For Each over a Nothing array,
                        ' a direct query on tblcasealdatra decides instead: a blank return from
                        ' SqlDataSet together with at least one row marks the table as present.
                        oDatabase.ClearDataSet()
                        If String.IsNullOrWhiteSpace(oDatabase.SqlDataSet("SELECT fallid FROM tblcasealdatra")) AndAlso oDatabase.DataRowCount > 0 Then
                            bALDATRA = True
                        End If
                        oDatabase.ClearDataSet()
                    End Try
                End If

                ' Non-Norvivex cases, and Norvivex cases in a database that has a tblcasealdatra
                ' table, get the tblCaseALDATRA update.
                If Not Me.bNorvivex OrElse bALDATRA Then
                    ' Trace: a Norvivex case without tblcasealdatra runs only its own update, at
                    ' the final ExecuteSql. A Norvivex case with that table runs its update here,
                    ' then sSql is replaced and the ALDATRA update runs at the end. Standard cases
                    ' run only the ALDATRA update.
                    If Me.bNorvivex Then oDatabase.ExecuteSql(sSql)
                    sSql = "UPDATE tblCaseALDATRA SET status = 'N' WHERE fallid = " & sCase & " "
                    If Me.oOptions.ContainsKey("HFG") AndAlso CBool(Me.oOptions("HFG")) Then
                        Dim sStat As String = ""
                        oDatabase.SqlDataSet("SELECT status FROM tblCaseALDATRA WHERE fallid = " & sCase)
                        oDatabase.GetDataRow(sStat, 0)
                        Me.oLogging.WriteLog(sSql, sStat)
                    End If

                End If

                oDatabase.ExecuteSql(sSql)
            End If

        End Using
    End Sub

    ''' <summary>
    ''' Runs the panel's Load method on every selection of a tab, including tabs already visited,
    ''' and sets its flag for Save.
    ''' </summary>
    Private Sub tcMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tcMain.SelectedIndexChanged
        Select Case Me.tcMain.SelectedTab.Name
            Case "tpAnamnese"
                If Me.bNorvivex Then
                    Me.frmWadAnamneseNorvivex.LoadWadAnamnese()
                    Me.bAnamneseNorvivexLoad = True
                Else
                    frmWadAnamnese.LoadWadAnamnese()
                    Me.bAnamneseLoad = True
                End If
            Case "tpAnamnese2"
                Me.frmWadAnamnese2.LoadWadAnamnese2()
                Me.bAnamnese2Load = True
            Case "tpTattoo"
                Me.frmWadTattoo.LoadWadTattoo()
                Me.bTattooLoad = True
            Case "tpQuestions"
                Me.frmWadAdditionalQuestions.LoadWadAdditionalQuestions()
                Me.bAdditionalQuestionsLoad = True
            Case "tpRelevance"
                Me.frmWadRelevance.LoadWadRelevance()
                Me.bRelevanceLoad = True
            Case "tpDocumentation"
                If Me.bNorvivex Then
                    Me.frmWadDocumentationNorvivex.LoadWadDocumentationNorvivex()
                    Me.bDocumentationNorvivexLoad = True
                Else
                    frmWadDocumentation.LoadWadDocumentation()
                    Me.bDocumentationLoad = True
                End If

        End Select

        ' Clears combo box selections across the whole form after the new tab is shown.
        Me.ComboBoxBug(Me.Controls)
    End Sub

    Private Sub WadCaseData_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim nYearsOld As Integer

        ' YearsOld sets how many years after the consultation the case stays editable, with a
        ' default of 2, and 0 or less disables the check. Example: with 2, a consultation more
        ' than two years before now disables pbSave and shows lbComment.
        If oOptions.ContainsKey("YearsOld") Then
            nYearsOld = Convert.ToInt32(oOptions("YearsOld"))
        Else
            nYearsOld = 2
        End If

        If nYearsOld > 0 Then
            If Date.Now.AddYears(-1 * nYearsOld) > Me.dtConsultation Then
                pbSave.Enabled = False
                Me.lbComment.Visible = True
            End If
        End If

        ' Clears combo box text highlighting when the form is first shown.
        Me.ComboBoxBug(Me.Controls)

        If oOptions.ContainsKey("MaximizeAnamnese") Then
            If CBool(oOptions("MaximizeAnamnese")) Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    ''' <summary>
    ''' Disposes each panel that was created (the fields of the unused variant are Nothing) and the
    ''' Language object, then forces a garbage collection.
    ''' </summary>
    Private Sub WadCaseData_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Not frmWadInfo Is Nothing Then frmWadInfo.Dispose()
        If Not frmWadAnamnese Is Nothing Then frmWadAnamnese.Dispose()
        If Not frmWadAnamnese2 Is Nothing Then frmWadAnamnese2.Dispose()
        If Not frmWadTattoo Is Nothing Then frmWadTattoo.Dispose()
        If Not frmWadAnamneseNorvivex Is Nothing Then frmWadAnamneseNorvivex.Dispose()
        If Not frmWadAdditionalQuestions Is Nothing Then frmWadAdditionalQuestions.Dispose()
        If Not frmWadRelevance Is Nothing Then frmWadRelevance.Dispose()
        If Not frmWadDocumentation Is Nothing Then frmWadDocumentation.Dispose()
        If Not frmWadDocumentationNorvivex Is Nothing Then frmWadDocumentationNorvivex.Dispose()
        If Not oLanguage Is Nothing Then oLanguage.Dispose()

        GC.Collect()
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        ' Disposing here raises Disposed, which runs the cleanup above; subscribers to FormClosed,
        ' raised by the base call, then see an already disposed form.
        Dispose()
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub WadCaseData_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Clears combo box highlighting again after each resize.
        Me.ComboBoxBug(Me.Controls)
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first; this overload and the single-control one call each
    ''' other.
    ''' </summary>
    Public Sub ComboBoxBug(ByVal oControls As Control.ControlCollection)
        For Each oControl As windows.forms.control In oControls
            ComboBoxBug(oControl)
        Next
    End Sub

    Private Sub ComboBoxBug(ByVal oControl As Control)
        ' Matching on the exact type name leaves subclasses of these combo boxes untouched, though
        ' their children are still visited. An unfocused combo box gets a selection length of 0 so
        ' none of its text stays highlighted, while the focused one keeps its selection.
        Select Case oControl.GetType.ToString
            Case "Controls1.ComboBox"
                Try
                    With CType(oControl, Controls1.ComboBox)
                        If Not .Focused Then .SelectionLength = 0
                    End With
                Catch
                End Try

            Case "System.Windows.Forms.ComboBox"
                Try
                    With CType(oControl, System.Windows.Forms.ComboBox)
                        If Not .Focused Then .SelectionLength = 0
                    End With
                Catch
                End Try

        End Select

        If oControl.HasChildren Then
            Me.ComboBoxBug(oControl.Controls)
        End If
    End Sub

End Class
