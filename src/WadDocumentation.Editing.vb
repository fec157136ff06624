' Edits one case's diagnosis, localisation and cofactor documentation on a user control, loaded
' from and written back to the tblCaseALDATRA row whose fallid equals sCase. Most values come in
' pairs of combo boxes, a code box and a text box, kept in step through ChangeText and
' ChangeNumber with one lookup key per pair. The shared bLoad flag lets those sync handlers also
' run for the programmatic assignments PopulateDocumentation makes. Some code values unlock a
' free-text field and all others clear and lock it, so the order of assignments during load
' decides which stored text survives. SaveDocumentation writes every field back in one update,
' ProcessCmdKey redirects Tab and Enter, and the TextChanged handlers cover text that selects no
' list entry.
Partial Public Class WadDocumentation
    Inherits System.Windows.Forms.UserControl

    ' member vars ----------------------------------------------

    Private Sub coDiag1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coDiag1.SelectedIndexChanged
        ' Writes the partner box only when the user is in this box or a load is running; the write
        ' fires the partner's own handler, but that box is not focused, so outside a load it does
        ' not write back and the two boxes do not echo each other.
        If coDiag1.Focused Or bLoad Then
            ' Looks up the text for the code with key "12"; coDiag1Text_SelectedIndexChanged does
            ' the reverse with ChangeNumber and the same key.
            coDiag1Text.Text = ChangeText(coDiag1.Text, "12")
        End If

        ' Runs on every change, focused or not, so the free-text field always follows the current
        ' code: "99" or "199", with surrounding spaces ignored, unlock it; e.g. " 99" unlocks,
        ' while "98" or an empty code clears and locks it.
        If coDiag1.Text.Trim = "99" OrElse coDiag1.Text.Trim = "199" Then
            dfDiag1Other.ReadOnlyField = False
        Else
            ' Clearing here also wipes text that PopulateDocumentation put into dfDiag1Other when
            ' the stored code does not allow free text.
            dfDiag1Other.Text = ""
            dfDiag1Other.ReadOnlyField = True
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as coDiag1, for the second diagnosis and dfDiag2Other.
    ''' </summary>
    Private Sub coDiag2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coDiag2.SelectedIndexChanged
        If coDiag2.Focused Or bLoad Then
            coDiag2Text.Text = ChangeText(coDiag2.Text, "12")
        End If

        If coDiag2.Text.Trim = "99" OrElse coDiag2.Text.Trim = "199" Then
            dfDiag2Other.ReadOnlyField = False
        Else
            dfDiag2Other.Text = ""
            dfDiag2Other.ReadOnlyField = True
        End If
    End Sub

    ''' <summary>
    ''' Reverse direction: maps the chosen text back to its code, and the code write then reruns
    ''' coDiag1's handler through its own events, which updates the free-text lock.
    ''' </summary>
    Private Sub coDiag1Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coDiag1Text.SelectedIndexChanged
        If coDiag1Text.Focused Or bLoad Then
            coDiag1.Text = ChangeNumber(coDiag1Text.Text, "12")
        End If
    End Sub

    Private Sub coDiag2Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coDiag2Text.SelectedIndexChanged
        If coDiag2Text.Focused Or bLoad Then
            coDiag2.Text = ChangeNumber(coDiag2Text.Text, "12")
        End If
    End Sub

    ''' <summary>
    ''' Localisation codes use lookup key "16" in both directions; coLoc11, coLoc21, coLoc12 and
    ''' coLoc22 only sync their text partner.
    ''' </summary>
    Private Sub coLoc11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc11.SelectedIndexChanged
        If coLoc11.Focused Or bLoad Then
            coLoc11Text.Text = ChangeText(coLoc11.Text, "16")
        End If
    End Sub

    Private Sub coLoc21_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc21.SelectedIndexChanged
        If coLoc21.Focused Or bLoad Then
            coLoc21Text.Text = ChangeText(coLoc21.Text, "16")
        End If
    End Sub

    ''' <summary>
    ''' Only the third localisation code of each diagnosis gates a free-text field.
    ''' </summary>
    Private Sub coLoc31_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc31.SelectedIndexChanged
        If coLoc31.Focused Or bLoad Then
            coLoc31Text.Text = ChangeText(coLoc31.Text, "16")
        End If

        ' Only exactly "99" after trimming unlocks dfLoc41; unlike the diagnosis codes, "199" does
        ' not.
        If coLoc31.Text.Trim <> "99" Then
            dfLoc41.Text = ""
            dfLoc41.ReadOnlyField = True
        Else
            dfLoc41.ReadOnlyField = False
        End If
    End Sub

    Private Sub coLoc12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc12.SelectedIndexChanged
        If coLoc12.Focused Or bLoad Then
            coLoc12Text.Text = ChangeText(coLoc12.Text, "16")
        End If
    End Sub

    Private Sub coLoc22_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc22.SelectedIndexChanged
        If coLoc22.Focused Or bLoad Then
            coLoc22Text.Text = ChangeText(coLoc22.Text, "16")
        End If
    End Sub

    ''' <summary>
    ''' Mirror of coLoc31 for the second diagnosis, gating dfLoc42.
    ''' </summary>
    Private Sub coLoc32_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc32.SelectedIndexChanged
        If coLoc32.Focused Or bLoad Then
            coLoc32Text.Text = ChangeText(coLoc32.Text, "16")
        End If

        If coLoc32.Text.Trim <> "99" Then
            dfLoc42.Text = ""
            dfLoc42.ReadOnlyField = True
        Else
            dfLoc42.ReadOnlyField = False
        End If
    End Sub

    ''' <summary>
    ''' Text-to-code direction for localisation with key "16"; the resulting code write fires the
    ''' code box's handler, which for coLoc31 and coLoc32 also re-evaluates the free-text lock.
    ''' </summary>
    Private Sub coLoc11Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc11Text.SelectedIndexChanged
        If coLoc11Text.Focused Or bLoad Then
            coLoc11.Text = ChangeNumber(coLoc11Text.Text, "16")
        End If
    End Sub

    Private Sub coLoc21Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc21Text.SelectedIndexChanged
        If coLoc21Text.Focused Or bLoad Then
            coLoc21.Text = ChangeNumber(coLoc21Text.Text, "16")
        End If
    End Sub

    Private Sub coLoc31Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc31Text.SelectedIndexChanged
        If coLoc31Text.Focused Or bLoad Then
            coLoc31.Text = ChangeNumber(coLoc31Text.Text, "16")
        End If
    End Sub

    Private Sub coLoc12Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc12Text.SelectedIndexChanged
        If coLoc12Text.Focused Or bLoad Then
            coLoc12.Text = ChangeNumber(coLoc12Text.Text, "16")
        End If
    End Sub

    Private Sub coLoc22Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc22Text.SelectedIndexChanged
        If coLoc22Text.Focused Or bLoad Then
            coLoc22.Text = ChangeNumber(coLoc22Text.Text, "16")
        End If
    End Sub

    Private Sub coLoc32Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coLoc32Text.SelectedIndexChanged
        If coLoc32Text.Focused Or bLoad Then
            coLoc32.Text = ChangeNumber(coLoc32Text.Text, "16")
        End If
    End Sub

    ''' <summary>
    ''' Cofactor codes use lookup key "10"; only "99" unlocks dfCofactor3, and anything else clears
    ''' and locks it.
    ''' </summary>
    Private Sub coCofactor2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coCofactor2.SelectedIndexChanged
        If coCofactor2.Focused Or bLoad Then
            coCofactor2Text.Text = ChangeText(coCofactor2.Text, "10")
        End If

        If coCofactor2.Text.Trim <> "99" Then
            dfCofactor3.Text = ""
            dfCofactor3.ReadOnlyField = True
        Else
            dfCofactor3.ReadOnlyField = False
        End If
    End Sub

    Private Sub coCofactor2Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coCofactor2Text.SelectedIndexChanged
        If coCofactor2Text.Focused Or bLoad Then
            coCofactor2.Text = ChangeNumber(coCofactor2Text.Text, "10")
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other handlers this one is not gated by Focused or bLoad, so it runs for every
    ''' change, including the assignment near the end of PopulateDocumentation.
    ''' </summary>
    Private Sub coCofactor1Text_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coCofactor1Text.SelectedIndexChanged
        ' The cofactor detail pair is usable only when the text maps to "1" under key "104"; any
        ' other result, including unmatched text, clears and disables both boxes and locks
        ' dfCofactor3, so SaveDocumentation then stores cofactid "0" and an empty cofact_other.
        If ChangeNumber(coCofactor1Text.Text, "104") = "1" Then
            coCofactor2.Enabled = True
            coCofactor2Text.Enabled = True
        Else
            coCofactor2.Text = ""
            coCofactor2Text.Text = ""
            coCofactor2.Enabled = False
            coCofactor2Text.Enabled = False

            dfCofactor3.Text = ""
            dfCofactor3.ReadOnlyField = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the form from the case's row and returns True, or False when the query reports an
    ''' error or finds no row, leaving the controls as they were. bLoad stays True for the whole
    ''' fill so the sync handlers also act on these programmatic assignments.
    ''' </summary>
    Private Function PopulateDocumentation() As Boolean
        bLoad = True

        Using oDB As New Database(tConnection, "tblPatient")
            Dim sRow() As String = Nothing

            ' sRow is read by position, so index n is the nth column listed here, 0 being
            ' ausser_fact and 18 occup_caused; adding or reordering columns shifts every index
            ' used below.
            Dim sSQL As String = "SELECT ausser_fact, cofact_other, cofactid, cofactor, diag_1_other, diag_2_other, diagid_a1, diagid_a2, doctorsname, hobbyworker, "
            sSQL += "loc_1_other, loc_2_other, loc_diag_1_id, loc_diag_1b_id, loc_diag_1c_id, loc_diag_2_id, loc_diag_2b_id, loc_diag_2c_id, occup_caused FROM tblCaseALDATRA WHERE fallid = " & sCase

            ' A blank return from SqlDataSet counts as success; only the first row is used.
            If String.IsNullOrWhiteSpace(oDB.SqlDataSet(sSQL)) AndAlso oDB.DataRowCount() > 0 Then
                oDB.GetDataRow(sRow, 0)

                ' Free-text fields are assigned before the codes that gate them, so the later code
                ' assignment clears the text again unless the code allows it; e.g. cofact_other
                ' survives only if cofactid is "99".
                dfCofactor3.Text = sRow(1)

                ' A stored cofactid of "0" shows as an empty box; SaveDocumentation turns an empty
                ' box back into "0".
                If sRow(2) = "0" Then
                    coCofactor2.Text = ""
                Else
                    coCofactor2.Text = sRow(2)
                End If

                dfDiag1Other.Text = sRow(4)
                dfDiag2Other.Text = sRow(5)

                ' Because And evaluates both sides, CInt runs for every nType, so a value CInt
                ' cannot convert, such as an empty string, becomes "0" for any type. For nType 1,
                ' values below 100 also become "0": "45" gives "0" while "150" stays; for other
                ' types "45" stays.
                Try
                    'sonderabfrage für 803
                    If nType = 1 And (CInt(sRow(6)) < 100 Or sRow(6) = "0") Then
                        sRow(6) = "0"
                    End If
                Catch ex As Exception
                    sRow(6) = "0"
                End Try
                coDiag1.Text = sRow(6)

                ' Same rule for the second diagnosis code.
                Try
                    'sonderabfrage für 803
                    If nType = 1 And (CInt(sRow(7)) < 100 Or sRow(7) = "0") Then
                        sRow(7) = "0"
                    End If
                Catch ex As Exception
                    sRow(7) = "0"
                End Try
                coDiag2.Text = sRow(7)

                ' Set before coLoc31 and coLoc32 below, so their handlers keep this text only when
                ' the code is "99".
                dfLoc41.Text = sRow(10)
                dfLoc42.Text = sRow(11)

                ' Each localisation code assignment fires its handler, which with bLoad set fills
                ' the matching text box.
                coLoc11.Text = sRow(12)
                coLoc21.Text = sRow(13)
                coLoc31.Text = sRow(14)
                coLoc12.Text = sRow(15)
                coLoc22.Text = sRow(16)
                coLoc32.Text = sRow(17)

                dfDoctor.Text = sRow(8)

                ' These four are stored as codes but shown as text: ausser_fact uses key "105",
                ' the others "104"; SaveDocumentation converts them back with ChangeNumber and the
                ' same keys.
                coAusserFact.Text = ChangeText(sRow(0), "105")
                coOccupCaused.Text = ChangeText(sRow(18), "104")
                ' Assigned last among the cofactor fields, so its handler can clear the cofactid
                ' and cofact_other values loaded above when the text does not map to "1".
                coCofactor1Text.Text = ChangeText(sRow(3), "104")
                coHobbyworker.Text = ChangeText(sRow(9), "104")
            Else
                ' Reset before the early return so later user edits are not treated as part of a
                ' load.
                bLoad = False

                Return False
            End If
        End Using

        ' Cleared only after every assignment, so all handlers triggered during the fill saw bLoad
        ' as True.
        bLoad = False

        Return True
    End Function

    ''' <summary>
    ''' Writes every field back to the existing row for sCase with one update and returns False only
    ''' when that update reports an error, after showing it to the user; with bHasData False nothing
    ''' is written and the result is True.
    ''' </summary>
    Public Function SaveDocumentation() As Boolean
        If bHasData = False Then Return True

        Using oDB As Database = New Database(tConnection, "tblCaseALDATRA")
            ' Values are collected with AddValue and sent together by Update below; fields shown
            ' as text are converted back to their codes first.
            oDB.AddValue("ausser_fact", ChangeNumber(coAusserFact.Text, "105"), False, True)
            oDB.AddValue("cofact_other", dfCofactor3.Text, True, True)

            ' Empty codes are stored as "0" for cofactid and both diagnosis ids, while the six
            ' localisation ids are written exactly as they stand, empty or not.
            If String.IsNullOrWhiteSpace(coCofactor2.Text) Then
                oDB.AddValue("cofactid", "0", False, True)
            Else
                oDB.AddValue("cofactid", coCofactor2.Text, False, True)
            End If

            oDB.AddValue("cofactor", ChangeNumber(coCofactor1Text.Text, "104"), False, True)
            oDB.AddValue("diag_1_other", dfDiag1Other.Text, True, True)
            oDB.AddValue("diag_2_other", dfDiag2Other.Text, True, True)

            If String.IsNullOrWhiteSpace(coDiag1.Text) Then
                oDB.AddValue("diagid_a1", "0", True, True)
            Else
                oDB.AddValue("diagid_a1", coDiag1.Text, True, True)
            End If

            If String.IsNullOrWhiteSpace(coDiag2.Text) Then
                oDB.AddValue("diagid_a2", "0", True, True)
            Else
                oDB.AddValue("diagid_a2", coDiag2.Text, True, True)
            End If

            oDB.AddValue("doctorsname", dfDoctor.Text, True, True)
            oDB.AddValue("hobbyworker", ChangeNumber(coHobbyworker.Text, "104"), False, True)
            oDB.AddValue("loc_1_other", dfLoc41.Text, True, True)
            oDB.AddValue("loc_2_other", dfLoc42.Text, True, True)
            oDB.AddValue("loc_diag_1_id", coLoc11.Text, False, True)
            oDB.AddValue("loc_diag_1b_id", coLoc21.Text, False, True)
            oDB.AddValue("loc_diag_1c_id", coLoc31.Text, False, True)
            oDB.AddValue("loc_diag_2_id", coLoc12.Text, False, True)
            oDB.AddValue("loc_diag_2b_id", coLoc22.Text, False, True)
            oDB.AddValue("loc_diag_2c_id", coLoc32.Text, False, True)
            oDB.AddValue("occup_caused", ChangeNumber(coOccupCaused.Text, "104"), False, True)

            ' With the HFG option on, the current row is read first and the collected columns and
            ' values go through an extra Update call whose result is written to the log; the
            ' regular Update below still runs afterwards.
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) Then
                'abändern des fehler in den WAD8.1.0 daten bei Masern in Hamburg
                Dim sDum As String = ""
                oDB.SqlDataSet("SELECT * FROM tblCaseALDATRA WHERE fallid =" & sCase)

                oDB.GetDataRow(sDum, 0)
                oLogging.WriteLog(oDB.Update(oDB.GetColumnString(), oDB.GetValueString(), "", "WHERE fallid =" & sCase, True))
            End If

            ' Update returns an error text, which is empty on success.
            Dim sError As String = oDB.Update(oDB.GetColumnString(), oDB.GetValueString(), "", "WHERE fallid =" & sCase, False)

            If String.IsNullOrWhiteSpace(sError) = False Then
                ' Message and caption both pass through oLanguage.CT before display.
                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False
            End If
        End Using

        Return True
    End Function

    ''' <summary>
    ''' Tab from the text box of a pair or from a free-text field jumps to the next field in the
    ''' diagnosis and localisation sequence, and returning True swallows the key; any other focus
    ''' gets default handling. Shift+Tab arrives as Tab combined with Shift, matches no case and is
    ''' left to the base class.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Tab
                ' Sequence: diagnosis 1 text, its free text, localisations 1 to 3 with their free
                ' text, then the same for diagnosis 2, ending at dfLoc42.
                If coDiag1Text.Focused Then
                    dfDiag1Other.Focus()
                ElseIf dfDiag1Other.Focused Then
                    coLoc11.Focus()
                ElseIf coLoc11Text.Focused Then
                    coLoc21.Focus()
                ElseIf coLoc21Text.Focused Then
                    coLoc31.Focus()
                ElseIf coLoc31Text.Focused Then
                    dfLoc41.Focus()
                ElseIf dfLoc41.Focused Then
                    coDiag2.Focus()
                ElseIf coDiag2Text.Focused Then
                    dfDiag2Other.Focus()
                ElseIf dfDiag2Other.Focused Then
                    coLoc12.Focus()
                ElseIf coLoc12Text.Focused Then
                    coLoc22.Focus()
                ElseIf coLoc22Text.Focused Then
                    coLoc32.Focus()
                ElseIf coLoc32Text.Focused Then
                    dfLoc42.Focus()
                Else
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End If

                Return True
            ' Keys.Enter and Keys.Return are the same value. With the TabReturn option true, Enter
            ' becomes a Tab keystroke that comes back through the Tab case above; when the option
            ' is false, or reading or converting it throws, Enter gets default handling.
            Case Keys.Enter, Keys.Return
                Try
                    If CBool(oOptions.Item("TabReturn")) = True Then
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    ''' <summary>
    ''' Typed or assigned text that matches no list entry leaves SelectedIndex at -1 and raises no
    ''' SelectedIndexChanged, so the handler is called directly to keep the pair and the free-text
    ''' lock in step; if anything in the Try throws, the handler is called again from the Catch.
    ''' </summary>
    Private Sub coDiag1_TextChanged(sender As Object, e As EventArgs) Handles coDiag1.TextChanged
        Try
            If coDiag1.SelectedIndex = -1 Then
                coDiag1_SelectedIndexChanged(coDiag1, e)
            End If
        Catch
            coDiag1_SelectedIndexChanged(coDiag1, e)
        End Try
    End Sub

    Private Sub coDiag1Text_TextChanged(sender As Object, e As EventArgs) Handles coDiag1Text.TextChanged
        Try
            If coDiag1Text.SelectedIndex = -1 Then
                coDiag1Text_SelectedIndexChanged(coDiag1Text, e)
            End If
        Catch
            coDiag1Text_SelectedIndexChanged(coDiag1Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Same fallback for the second diagnosis code, keeping dfDiag2Other's lock current.
    ''' </summary>
    Private Sub coDiag2_TextChanged(sender As Object, e As EventArgs) Handles coDiag2.TextChanged
        Try
            If coDiag2.SelectedIndex = -1 Then
                coDiag2_SelectedIndexChanged(coDiag2, e)
            End If
        Catch
            coDiag2_SelectedIndexChanged(coDiag2, e)
        End Try
    End Sub

    Private Sub coDiag2Text_TextChanged(sender As Object, e As EventArgs) Handles coDiag2Text.TextChanged
        Try
            If coDiag2Text.SelectedIndex = -1 Then
                coDiag2Text_SelectedIndexChanged(coDiag2Text, e)
            End If
        Catch
            coDiag2Text_SelectedIndexChanged(coDiag2Text, e)
        End Try
    End Sub

    Private Sub coLoc11_TextChanged(sender As Object, e As EventArgs) Handles coLoc11.TextChanged
        Try
            If coLoc11.SelectedIndex = -1 Then
                coLoc11_SelectedIndexChanged(coLoc11, e)
            End If
        Catch
            coLoc11_SelectedIndexChanged(coLoc11, e)
        End Try
    End Sub

    Private Sub coLoc11Text_TextChanged(sender As Object, e As EventArgs) Handles coLoc11Text.TextChanged
        Try
            If coLoc11Text.SelectedIndex = -1 Then
                coLoc11Text_SelectedIndexChanged(coLoc11Text, e)
            End If
        Catch
            coLoc11Text_SelectedIndexChanged(coLoc11Text, e)
        End Try
    End Sub

    Private Sub coLoc21_TextChanged(sender As Object, e As EventArgs) Handles coLoc21.TextChanged
        Try
            If coLoc21.SelectedIndex = -1 Then
                coLoc21_SelectedIndexChanged(coLoc21, e)
            End If
        Catch
            coLoc21_SelectedIndexChanged(coLoc21, e)
        End Try
    End Sub

    Private Sub coLoc21Text_TextChanged(sender As Object, e As EventArgs) Handles coLoc21Text.TextChanged
        Try
            If coLoc21Text.SelectedIndex = -1 Then
                coLoc21Text_SelectedIndexChanged(coLoc21Text, e)
            End If
        Catch
            coLoc21Text_SelectedIndexChanged(coLoc21Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' For coLoc31 this also keeps dfLoc41's lock current when a typed code matches no entry.
    ''' </summary>
    Private Sub coLoc31_TextChanged(sender As Object, e As EventArgs) Handles coLoc31.TextChanged
        Try
            If coLoc31.SelectedIndex = -1 Then
                coLoc31_SelectedIndexChanged(coLoc31, e)
            End If
        Catch
            coLoc31_SelectedIndexChanged(coLoc31, e)
        End Try
    End Sub

    Private Sub coLoc31Text_TextChanged(sender As Object, e As EventArgs) Handles coLoc31Text.TextChanged
        Try
            If coLoc31Text.SelectedIndex = -1 Then
                coLoc31Text_SelectedIndexChanged(coLoc31Text, e)
            End If
        Catch
            coLoc31Text_SelectedIndexChanged(coLoc31Text, e)
        End Try
    End Sub

    Private Sub coLoc12_TextChanged(sender As Object, e As EventArgs) Handles coLoc12.TextChanged
        Try
            If coLoc12.SelectedIndex = -1 Then
                coLoc12_SelectedIndexChanged(coLoc12, e)
            End If
        Catch
            coLoc12_SelectedIndexChanged(coLoc12, e)
        End Try
    End Sub

    Private Sub coLoc12Text_TextChanged(sender As Object, e As EventArgs) Handles coLoc12Text.TextChanged
        Try
            If coLoc12Text.SelectedIndex = -1 Then
                coLoc12Text_SelectedIndexChanged(coLoc12Text, e)
            End If
        Catch
            coLoc12Text_SelectedIndexChanged(coLoc12Text, e)
        End Try
    End Sub

    Private Sub coLoc22_TextChanged(sender As Object, e As EventArgs) Handles coLoc22.TextChanged
        Try
            If coLoc22.SelectedIndex = -1 Then
                coLoc22_SelectedIndexChanged(coLoc22, e)
            End If
        Catch
            coLoc22_SelectedIndexChanged(coLoc22, e)
        End Try
    End Sub

    Private Sub coLoc22Text_TextChanged(sender As Object, e As EventArgs) Handles coLoc22Text.TextChanged
        Try
            If coLoc22Text.SelectedIndex = -1 Then
                coLoc22Text_SelectedIndexChanged(coLoc22Text, e)
            End If
        Catch
            coLoc22Text_SelectedIndexChanged(coLoc22Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Same for coLoc32 and dfLoc42.
    ''' </summary>
    Private Sub coLoc32_TextChanged(sender As Object, e As EventArgs) Handles coLoc32.TextChanged
        Try
            If coLoc32.SelectedIndex = -1 Then
                coLoc32_SelectedIndexChanged(coLoc32, e)
            End If
        Catch
            coLoc32_SelectedIndexChanged(coLoc32, e)
        End Try
    End Sub

    Private Sub coLoc32Text_TextChanged(sender As Object, e As EventArgs) Handles coLoc32Text.TextChanged
        Try
            If coLoc32Text.SelectedIndex = -1 Then
                coLoc32Text_SelectedIndexChanged(coLoc32Text, e)
            End If
        Catch
            coLoc32Text_SelectedIndexChanged(coLoc32Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Keeps dfCofactor3's lock current for typed cofactor codes that match no entry.
    ''' </summary>
    Private Sub coCofactor2_TextChanged(sender As Object, e As EventArgs) Handles coCofactor2.TextChanged
        Try
            If coCofactor2.SelectedIndex = -1 Then
                coCofactor2_SelectedIndexChanged(coCofactor2, e)
            End If
        Catch
            coCofactor2_SelectedIndexChanged(coCofactor2, e)
        End Try
    End Sub

    ''' <summary>
    ''' Same fallback for the cofactor text box.
    ''' </summary>
    Private Sub coCofactor2Text_TextChanged(sender As Object, e As EventArgs) Handles coCofactor2Text.TextChanged
        Try
            If coCofactor2Text.SelectedIndex = -1 Then
                coCofactor2Text_SelectedIndexChanged(coCofactor2Text, e)
            End If
        Catch
            coCofactor2Text_SelectedIndexChanged(coCofactor2Text, e)
        End Try
    End Sub

    ''' <summary>
    ''' Releases oLanguage when the control is disposed; the null-conditional call does nothing when
    ''' it was never set.
    ''' </summary>
    Private Sub WadDocumentation_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        oLanguage?.Dispose()
    End Sub
End Class
