' Part of a form that opens each of the program's other forms from its own button, using fixed
' placeholder arguments such as tConnection, oOptions, empty strings, zeros and the current time.
' Each button handler builds one form and hands it to LShow. LShow reads the radio buttons rbText
' and rbTextPosition, runs the Language helper before and after a modal ShowDialog, then disposes
' the form. AllForms builds and shows every form once, one after another, and reports completion.
' The radio button handlers switch pbAll on only in default mode, and bMessage decides whether the
' zoom warning appears.
Imports cynedex.DB_Connection
Partial Public Class WadBaseLanguage
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' This needs a WadCase built first, which WadQmCase takes as its last argument. The timer and
    ''' the empty timer log exist only to satisfy WadCase's constructor.
    ''' </summary>
    Private Sub PushButton64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton64.Click
        Dim _case_qm As WadQmCase
        Dim _case_default As WadCase


        Dim oStartTimer As New xxlTimer
        Dim sStartTimerLog As String = ""
        _case_default = New WadCase(tConnection, 100, oOptions, New Language, True, 0, "", False, False, oStartTimer, sStartTimerLog)
        _case_qm = New WadQmCase(tConnection, oOptions, "", _case_default)

        ' Only the WadQmCase goes through LShow and is disposed there; the WadCase held in
        ' _case_default is not disposed by this handler.
        LShow(CType(_case_qm, Form))

    End Sub

    Private Sub PushButton26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton26.Click
        ' The empty strings and Date.Now fill the constructor's text and date parameters, so
        ' WadReaction opens with no prior input from this form.
        Dim _reaction As WadReaction = New WadReaction(tConnection, "", Date.Now, oOptions, "")
        LShow(CType(_reaction, Form))
    End Sub

    Private Sub PushButton25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton25.Click

        ' The last argument is the string "0", not a number, matching the constructor's string
        ' parameter.
        Dim _reaction_comment As WadReactionComment = New WadReactionComment(oOptions, tConnection, "", "0")
        LShow(CType(_reaction_comment, Form))
    End Sub

    'Reports
    Private Sub PushButton24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton24.Click
        Dim _f_report As WadReports
        ' The two Boolean flags are fixed to True; only the language mode chosen on the radio
        ' buttons changes how LShow presents the form.
        _f_report = New WadReports(tConnection, oOptions, True, True)
        LShow(CType(_f_report, Form))
    End Sub

    'Liste
    Private Sub PushButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton23.Click
        Dim _f_list As WadReportsLists
        ' Both date arguments come from separate Date.Now calls, so they can differ by the few
        ' ticks between the two calls.
        _f_list = New WadReportsLists(tConnection, oOptions, Date.Now, Date.Now, True, True, False)
        LShow(CType(_f_list, Form))
    End Sub


    'Selection
    Private Sub PushButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton22.Click
        Dim _selection As WadSelection
        _selection = New WadSelection(tConnection, oOptions, "")
        LShow(CType(_selection, Form))
    End Sub

    Private Sub PushButton62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton62.Click
        Dim _statistic As WadStatistic
        ' WadStatistic is the only form here built from oOptions alone, without tConnection.
        _statistic = New WadStatistic(oOptions)
        LShow(CType(_statistic, Form))
    End Sub

    Private Sub PushButton21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton21.Click
        Dim _substance As WadSubstanceNew
        ' This handler and the next both use the local name _substance, but each builds a
        ' different form type.
        _substance = New WadSubstanceNew(tConnection, oOptions)
        LShow(CType(_substance, Form))
    End Sub

    Private Sub PushButton34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton34.Click
        Dim _substance As WadSubstanceRelevance
        _substance = New WadSubstanceRelevance(tConnection, oOptions)
        LShow(CType(_substance, Form))
    End Sub

    Private Sub PushButton33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton33.Click
        Dim _testblock As WadTestblock
        ' The three Boolean flags are fixed as True, False, False; AllForms builds WadTestblock
        ' with the same values.
        _testblock = New WadTestblock(tConnection, oOptions, True, False, False)
        LShow(CType(_testblock, Form))
    End Sub

    Private Sub PushButton32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton32.Click
        Dim _testblock_deactivate As WadTestblockDeactivate
        _testblock_deactivate = New WadTestblockDeactivate(tConnection, oOptions)
        LShow(CType(_testblock_deactivate, Form))
    End Sub


    Private Sub PushButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton31.Click
        Dim _test_substance As WadTestSubstance
        _test_substance = New WadTestSubstance(tConnection, oOptions)
        LShow(CType(_test_substance, Form))
    End Sub

    Private Sub PushButton43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton43.Click
        Dim _test_substance_block As WadTestSubstanceBlock
        _test_substance_block = New WadTestSubstanceBlock(tConnection, oOptions)
        LShow(CType(_test_substance_block, Form))
    End Sub

    Private Sub PushButton51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton51.Click
        Dim _test_substance_new As WadTestSubstanceNew
        _test_substance_new = New WadTestSubstanceNew(tConnection, oOptions)
        LShow(CType(_test_substance_new, Form))
    End Sub

    Private Sub PushButton50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton50.Click
        Dim _test_substance_select As WadTestSubstanceSelect
        ' A single False flag is the only argument besides the connection and options.
        _test_substance_select = New WadTestSubstanceSelect(tConnection, oOptions, False)
        LShow(CType(_test_substance_select, Form))
    End Sub
    Private Sub PushButton49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton49.Click
        Dim _tree_selection As WadTreeSelection
        ' CaseFilter is the SelectionMode value passed in here, together with an empty string as
        ' the last argument.
        _tree_selection = New WadTreeSelection(tConnection, oOptions, WadTreeSelection.SelectionMode.CaseFilter, "")
        LShow(CType(_tree_selection, Form))
    End Sub
    Private Sub PushButton63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton63.Click
        Dim _user_permission As WadUserPermission
        _user_permission = New WadUserPermission(tConnection, oOptions, "", False, False, False, 0)
        LShow(CType(_user_permission, Form))
    End Sub

    Private Sub PushButton48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton48.Click
        ' WebDownload takes no constructor arguments, so only LShow's language mode affects how it
        ' is shown.
        Dim _webdemo As New WebDownload
        LShow(CType(_webdemo, Form))
    End Sub

    'Reports (Text)
    Private Sub PushButton47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton47.Click
        ' The dates are passed as text from ToShortDateString, so their format follows the current
        ' culture's short date pattern, and both are today.
        Dim _reports_name As New WadReportsName(tConnection, oOptions, Date.Now.ToShortDateString, Date.Now.ToShortDateString, "")
        LShow(CType(_reports_name, Form))
    End Sub


    Private Sub PushButton46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton46.Click
        Dim _text_viewer As WadTextViewer
        ' The fixed values 20 and 0 and the three False flags are passed as they stand; AllForms
        ' passes the same set.
        _text_viewer = New WadTextViewer(tConnection, "", "", 20, "", 0, oOptions, False, False, False)
        LShow(CType(_text_viewer, Form))
    End Sub

    Private Sub PushButton57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton57.Click
        Dim _telemetry As WadTelemetry
        ' WadTelemetry gets one False flag after the connection and options.
        _telemetry = New WadTelemetry(tConnection, oOptions, False)
        LShow(CType(_telemetry, Form))
    End Sub

    Private Sub PushButton40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton40.Click
        Dim _server_login As ServerLogin
        ' ServerLogin is built with no arguments and no connection.
        _server_login = New ServerLogin
        LShow(CType(_server_login, Form))
    End Sub

    Private Sub PushButton56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton56.Click
        Dim _db_test As WadDbTest
        ' Here the Boolean comes first and Nothing is passed as the last argument.
        _db_test = New WadDbTest(False, tConnection, "", "", "", "", 0, oOptions, Nothing)
        LShow(CType(_db_test, Form))
    End Sub

    Private Sub PushButton39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton39.Click
        Dim _copy_database As CopyDatabase
        ' CopyDatabase gets Nothing as its second argument and Color.Aquamarine as its colour
        ' argument.
        _copy_database = New CopyDatabase(tConnection, Nothing, "", "", Color.Aquamarine, 0, False)
        LShow(CType(_copy_database, Form))
    End Sub

    Private Sub PushButton45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton45.Click
        ' A fresh dictionary is built on each click, so the single Add under "WinAlldat" never
        ' hits Dictionary's duplicate-key exception; SmallSqlEditor receives tConnection under
        ' that key.
        Dim _connections As New Dictionary(Of String, DB_Connection)
        _connections.Add("WinAlldat", tConnection)
        Dim _sql_editor As New SmallSqlEditor(_connections, Nothing, 0)
        LShow(CType(_sql_editor, Form))
    End Sub

    Private Sub PushButton54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton54.Click
        ' The fully qualified name cynedex.WinAlldat is used here, while AllForms refers to
        ' WinAlldat directly.
        Dim _winalldat As New cynedex.WinAlldat
        LShow(CType(_winalldat, Form))
    End Sub

    Private Sub PushButton53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton53.Click

        Dim _wad_dublicate_patients As WadDublicatePatients
        ' WadDublicatePatients needs only the connection and options.
        _wad_dublicate_patients = New WadDublicatePatients(tConnection, oOptions)
        LShow(CType(_wad_dublicate_patients, Form))
    End Sub


    Private Sub PushButton52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton52.Click
        Dim _wad_test_protocol As WadTestProtocol
        ' WadTestProtocol gets a single False flag after the connection and options.
        _wad_test_protocol = New WadTestProtocol(tConnection, oOptions, False)
        LShow(CType(_wad_test_protocol, Form))
    End Sub


    Private Sub PushButton60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton60.Click
        Dim _table_mapping As ImportExportDataMapping
        ' ImportExportDataMapping is built with no arguments; AllForms qualifies the same type
        ' with the cynedex namespace.
        _table_mapping = New ImportExportDataMapping
        LShow(CType(_table_mapping, Form))
    End Sub

    Private Sub PushButton59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton59.Click
        Dim _text_selection As TextSelection

        ' TextSelection is built with no arguments, like ServerLogin and WebDownload.
        _text_selection = New TextSelection
        LShow(CType(_text_selection, Form))
    End Sub

    ''' <summary>
    ''' Shows every form once, bypassing LShow, so none of them is switched to an editable mode or
    ''' run through FormChangeLanguage. The MessageBox at the end is reached only if every
    ''' construction and Show call returns without an exception.
    ''' </summary>
    Private Sub AllForms()
        ' Show returns at once, unlike ShowDialog, so each End Using disposes its form straight
        ' after it is shown; the forms therefore appear one at a time and close before the next is
        ' built.
        Using _winalldat As New WinAlldat
            _winalldat.Show()
        End Using
        Using AboutBox As New About(False, True, 0)
            AboutBox.Show()
        End Using
        Using _editlanguage As New EditLanguage
            _editlanguage.Show()
        End Using
        Using _editlanguage_align As New EditLanguageAlign("", 0)
            _editlanguage_align.Show()
        End Using
        ' These two EditLanguagePos instances differ only in their first Boolean (True, then
        ' False); both receive this form's current Size.
        Using _editlanguage_pos_x As New EditLanguagePos(True, Me.Size, 0)
            _editlanguage_pos_x.Show()
        End Using
        Using _editlanguage_pos_y As New EditLanguagePos(False, Me.Size, 0)
            _editlanguage_pos_y.Show()
        End Using
        Using _error_log As New ErrorLog("", 0)
            _error_log.Show()
        End Using
        Using _login As New Login
            _login.Show()
        End Using
        Using _login2 As New Login2
            _login2.Show()
        End Using
        Using _params As New Params("", "", "")
            _params.Show()
        End Using
        Using _preview_print As New PreviewPrint(Nothing, 0)
            _preview_print.Show()
        End Using
        Using _search_culture As New SearchCulture(0)
            _search_culture.Show()
        End Using
        Using _wait As New Wait
            _wait.Show()
        End Using
        ' From here on, the Wad forms get the same tConnection and oOptions that the button
        ' handlers pass.
        Using _wad_additional_question_edit As New WadAdditionalQuestionsEdit(tConnection, oOptions, 0)
            _wad_additional_question_edit.Show()
        End Using
        Using _wad_additional_question_input As New WadAdditionalQuestionsImput(False, 0)
            _wad_additional_question_input.Show()
        End Using
        Using _wad_block As New WadBlock(tConnection, "", oOptions, Date.Now)
            _wad_block.Show()
        End Using
        Using _wad_block_list As New WadBlockList(tConnection, oOptions)
            _wad_block_list.Show()
        End Using
        Using _wad_block_select As New WadBlockSelect(tConnection, oOptions, True)
            _wad_block_select.Show()
        End Using
        ' The two WadCaseData instances get identical arguments except the ninth, which is False
        ' here and True in the next one.
        Using _wad_case_data_kis As New WadCaseData("tpAnamnese", tConnection, "", "", oOptions, True, 4, Date.Now, False, Date.Now, Date.Now, True, False, True, False)
            _wad_case_data_kis.Show()
        End Using
        Using _wad_case_data_lis As New WadCaseData("tpAnamnese", tConnection, "", "", oOptions, True, 4, Date.Now, True, Date.Now, Date.Now, True, False, True, False)
            _wad_case_data_lis.Show()
        End Using
        ' WadChangePWD and WadChangePWDAdmin get exactly the same arguments.
        Using _wad_change_pwd As New WadChangePWD(0, "", "", False, True)
            _wad_change_pwd.Show()
        End Using
        Using _wad_change_pwd_admin As New WadChangePWDAdmin(0, "", "", False, True)
            _wad_change_pwd_admin.Show()
        End Using
        Using _wad_dbf_update As New WadDkgUpdate(tConnection, oOptions, "", "", False)
            _wad_dbf_update.Show()
        End Using
        ' The DataSet wraps the WadDoubleTesting block, so it exists before the form is built and
        ' is disposed only after the form.
        Using _dataset As New DataSet
            Using _wad_double_testing As New WadDoubleTesting(tConnection, oOptions, _dataset, "")
                _wad_double_testing.Show()
            End Using
        End Using
        Using _wad_error_log As New WadErrorLog(tConnection, oOptions)
            _wad_error_log.Show()
        End Using
        Using _wad_export As New WadExport(tConnection, oOptions, "", 0, 0, False, True)
            _wad_export.Show()
        End Using
        Using _wad_kis_case_id As New WadKisCaseId("", tConnection, oOptions)
            _wad_kis_case_id.Show()
        End Using
        Using _wad_freetext As New WadFreeText
            _wad_freetext.Show()
        End Using
        Using _wad_job As New WadJob(tConnection, oOptions, False)
            _wad_job.Show()
        End Using
        Using _wad_job_dkg As New WadJobNorvivex(tConnection, oOptions, "", False, "", "", False, False)
            _wad_job_dkg.Show()
        End Using
        Using _wad_options As New WadOptions(tConnection, oOptions, "", 0, 0, 0, True)
            _wad_options.Show()
        End Using
        Using _wad_patient As New WadPatient(tConnection, oOptions, True, "", True)
            _wad_patient.Show()
        End Using
        Using _wad_patient_block As New WadPatientBlock(tConnection, "", oOptions, "")
            _wad_patient_block.Show()
        End Using
        Using _wad_pseudonymization As New WadPseudonymization(tConnection, oOptions, 1, False, False)
            _wad_pseudonymization.Show()
        End Using
        Using _wad_qm As New WadQm(tConnection, oOptions, False, False, False)
            _wad_qm.Show()
        End Using
        ' The WadCase is not inside a Using block, so it is not disposed here; it only serves as
        ' the last argument of WadQmCase. Unlike PushButton64_Click, it receives a new xxlTimer
        ' and an empty log string directly.
        Dim _case_default As New WadCase(tConnection, 100, oOptions, New Language, True, 0, "", False, False, New xxlTimer, "")
        Using _case_qm As New WadQmCase(tConnection, oOptions, "", _case_default)
            _case_qm.Show()
        End Using
        Using _reaction As New WadReaction(tConnection, "", Date.Now, oOptions, "")
            _reaction.Show()
        End Using
        Using _reaction_comment As New WadReactionComment(oOptions, tConnection, "", "0")
            _reaction_comment.Show()
        End Using
        Using _f_report As New WadReports(tConnection, oOptions, True, True)
            _f_report.Show()
        End Using
        Using _f_list As New WadReportsLists(tConnection, oOptions, Date.Now, Date.Now, True, True, False)
            _f_list.Show()
        End Using
        Using _selection As New WadSelection(tConnection, oOptions, "")
            _selection.Show()
        End Using
        Using _substance As New WadSubstanceNew(tConnection, oOptions)
            _substance.Show()
        End Using
        Using _substance_relevance As New WadSubstanceRelevance(tConnection, oOptions)
            _substance_relevance.Show()
        End Using
        Using _testblock As New WadTestblock(tConnection, oOptions, True, False, False)
            _testblock.Show()
        End Using
        Using _testblock_deactivate As New WadTestblockDeactivate(tConnection, oOptions)
            _testblock_deactivate.Show()
        End Using
        Using _test_substance As New WadTestSubstance(tConnection, oOptions)
            _test_substance.Show()
        End Using
        Using _test_substance_block As New WadTestSubstanceBlock(tConnection, oOptions)
            _test_substance_block.Show()
        End Using
        Using _test_substance_new As New WadTestSubstanceNew(tConnection, oOptions)
            _test_substance_new.Show()
        End Using
        Using _test_substance_select As New WadTestSubstanceSelect(tConnection, oOptions, False)
            _test_substance_select.Show()
        End Using
        Using _tree_selection As New WadTreeSelection(tConnection, oOptions, WadTreeSelection.SelectionMode.CaseFilter, "")
            _tree_selection.Show()
        End Using
        Using _wad_test_protocol As New WadTestProtocol(tConnection, oOptions, False)
            _wad_test_protocol.Show()
        End Using
        Using _webdemo As New WebDownload
            _webdemo.Show()
        End Using
        Using _reports_name As New WadReportsName(tConnection, oOptions, Date.Now.ToShortDateString, Date.Now.ToShortDateString, "")
            _reports_name.Show()
        End Using

        Using _text_viewer As New WadTextViewer(tConnection, "", "", 20, "", 0, oOptions, False, False, False)
            _text_viewer.Show()
        End Using
        Using _wad_user_permission As New WadUserPermission(tConnection, oOptions, "", False, False, False, 0)
            _wad_user_permission.Show()
        End Using
        Using _wad_telemetrie As New WadTelemetry(tConnection, oOptions, False)
            _wad_telemetrie.Show()
        End Using
        Using _server_login As New ServerLogin
            _server_login.Show()
        End Using
        Using _wad_dbtest As New WadDbTest(False, tConnection, "", "", "", "", 0, oOptions, Nothing)
            _wad_dbtest.Show()
        End Using
        Using _copy_database As New CopyDatabase(tConnection, Nothing, "", "", Color.Aquamarine, 0, False)
            _copy_database.Show()
        End Using
        Using _table_mapping As New cynedex.ImportExportDataMapping
            _table_mapping.Show()
        End Using
        Using _text_selection As New TextSelection
            _text_selection.Show()
        End Using
        ' This dictionary is built the same way as in PushButton45_Click and holds one entry, the
        ' key "WinAlldat" mapped to tConnection.
        Dim _connections As New Dictionary(Of String, DB_Connection)
        _connections.Add("WinAlldat", tConnection)
        Using _sql_editor As New SmallSqlEditor(_connections, Nothing, 0)
            _sql_editor.Show()
        End Using
        ' Systeminfo is opened only by this pass; none of the button handlers above builds it.
        Using _systeminfo As New Systeminfo(tConnection, 0, "", 0)
            _systeminfo.Show()
        End Using
        Using _wad_dublicate_patients As New WadDublicatePatients(tConnection, oOptions)
            _wad_dublicate_patients.Show()
        End Using
        Using _wad_statistic As New WadStatistic(oOptions)
            _wad_statistic.Show()
        End Using

        ' Shown after the last form has been disposed, as a sign that the whole pass finished.
        MessageBox.Show("Durchlauf erfolgt!")

    End Sub

    ''' <summary>
    ''' Starts the all-forms pass. When bMessage is set, the pass runs only after the user confirms
    ''' the zoom warning.
    ''' </summary>
    Private Sub pbAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAll.Click
        Using _language As New Language
            If bMessage Then
                ' MessageBoxDefaultButton.Button2 makes Cancel the default, so pressing Enter
                ' skips the pass; only an explicit OK runs AllForms.
                If MessageBox.Show(_language.CT("Zoom oder Windows Zoom <> 100% führt zu fehlerhafter Positionierung der Steuerelemente!"), _language.CT("Warnung!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                    AllForms()
                End If
            Else
                AllForms()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' ShowDialog blocks until the form closes, so edits made in the open dialog are finished
    ''' before the second FormChangeLanguage call. The Language instance is disposed here, and so
    ''' is the form once it has been shown. Callers pass CType(...) expressions, so ByRef gets a
    ''' temporary, and a reassignment of oForm would not reach the caller's variable.
    ''' </summary>
    Private Sub LShow(ByRef oForm As Form)
        ' The Language instance both switches the controls and reapplies the language, and it is
        ' disposed when the Using block ends.
        Using _language As New Language
            If rbText.Checked Then
                ' Text mode: both flags of ControlsChangeEditable are True. The position branch
                ' below differs only in passing False as the third argument.
                _language.ControlsChangeEditable(oForm.Controls, True, True)
                _language.FormChangeLanguage(oForm, "")
                oForm.ShowDialog()
                ' UpdateControls is set True only after the dialog closes, so the second
                ' FormChangeLanguage call runs in that mode while the first one did not.
                _language.UpdateControls = True
                _language.FormChangeLanguage(oForm, "")
            ElseIf rbTextPosition.Checked Then
                _language.ControlsChangeEditable(oForm.Controls, True, False)
                _language.FormChangeLanguage(oForm, "")
                oForm.ShowDialog()
                _language.UpdateControls = True
                _language.FormChangeLanguage(oForm, "")
            Else
                ' Default mode: the form is shown modally with no Language calls at all.
                oForm.ShowDialog()
            End If
            ' Dispose runs in all three branches, once ShowDialog has returned.
            oForm.Dispose()
        End Using
    End Sub

    Private Sub rbTextPosition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTextPosition.CheckedChanged
        ' CheckedChanged fires on the radio button that loses its check as well, so the early
        ' Return keeps this code to the one that became checked.
        If Not rbTextPosition.Checked Then Return
        ' In an edit mode pbAll is disabled and loses its red colour, so AllForms cannot start
        ' until rbDefault is checked again.
        pbAll.Enabled = False
        pbAll.BackColor = SystemColors.Control
        Using _language As New Language
            If bMessage Then
                ' Only an OK button is offered here, because this warning just informs and does
                ' not gate any action.
                MessageBox.Show(_language.CT("Zoom oder Windows Zoom <> 100% führt zu fehlerhafter Positionierung der Steuerelemente!"), _language.CT("Warnung!"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Using
    End Sub

    Private Sub rbText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbText.CheckedChanged
        ' Same pattern as rbTextPosition_CheckedChanged: act only when this button has just become
        ' checked.
        If Not rbText.Checked Then Return
        pbAll.Enabled = False
        pbAll.BackColor = SystemColors.Control
        Using _language As New Language
            If bMessage Then
                MessageBox.Show(_language.CT("Zoom oder Windows Zoom <> 100% führt zu fehlerhafter Positionierung der Steuerelemente!"), _language.CT("Warnung!"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Using
    End Sub
    Private Sub rbDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDefault.CheckedChanged
        ' Only becoming checked matters; losing the check is handled by the handler of the radio
        ' button that takes over.
        If Not rbDefault.Checked Then Return
        pbAll.Enabled = True
        ' Red marks pbAll as active again in default mode, undoing the SystemColors.Control reset
        ' from the edit-mode handlers.
        pbAll.BackColor = System.Drawing.Color.Red
    End Sub
End Class
