' Changes the password that protects a report's stored field values, and loads records into the
' screen controls by row number, by guid or by primary-key text. It also flags records as deleted
' and rebuilds the report's primary-key index. The methods share instance state: sInternError
' gathers error text from each step and is returned or raised in an event, ActualGuid names the
' current record, dicData maps row numbers to record guids, and Root is the control tree that
' LoadDataControls fills. ReindexPirmaryKeys is built on LoadData, SaveActualPrimaryKeyGroup and
' DeleteData. SQL is built as strings, with table names prefixed by ReportDatabaseSchema when it
' is set and quotes in text values doubled.
Option Explicit On
Option Strict On


Imports System.IO.Compression
Imports System.Text


Partial Public Class Report
    Implements IDisposable


    ''' <summary>
    ''' <para>Change the crypt password in the database</para>
    ''' </summary>
    ''' <param name="sOldPassword">The old password in the database</param>
    ''' <param name="sNewPassword">The new password in the database</param>
    ''' <returns>True if success</returns>
    Public Function ChangePassword(ByVal sOldPassword As String, ByVal sNewPassword As String) As Boolean
        ' The timer covers the whole call, and its result goes to LastEventTime on both the
        ' accepted-password path and the rejected-password path.
        Dim tTimer As xxlTimer
        tTimer = New xxlTimer
        tTimer.Start()

        ' The keyfile content, read as UTF-8, is part of the password hash input, so the same
        ' password with a different keyfile gives a different hash. When sKeyfile is blank the
        ' content stays "".
        Dim sKeyfileContent As String
        sKeyfileContent = ""
        If Not String.IsNullOrWhiteSpace(sKeyfile) Then
            Using rKeyfile As ReadWrite = New ReadWrite(sKeyfile)
                rKeyfile.CodePage = System.Text.Encoding.UTF8
                sKeyfileContent = rKeyfile.ReadFileToString()
            End Using
        End If
        ' The old password is accepted when the hash of password & sHash2 & keyfile content,
        ' computed over nRounds + 799985 rounds, equals the stored sCryptHash. It is also accepted
        ' when the stored hash and sOldPassword are both empty, which covers a report that is not
        ' yet encrypted. In any other case no row is touched, EndChangePassword is raised and the
        ' method returns False.
        If Crypt.GetSHA512HashHex(sOldPassword & Me.sHash2 & sKeyfileContent, Me.nRounds + 799985) = Me.sCryptHash OrElse _
        (sCryptHash = "" AndAlso _
         sOldPassword = "") Then
            Dim bPartialError As Boolean
            Dim dbDatarow As String
            Dim sSql As String
            ' Only REPORT rows of this report are selected whose base definition is a rich text
            ' box, a masked text box, or a data field with sub type 0 or 2, and whose field is not
            ' a primary key (PRIMARY_KEY other than 1, or null). The column order is group id,
            ' name, value, long value, control type, and the index reads of sDatarows below depend
            ' on that order.
            sSql = "SELECT REPORT.GROUP_ID, REPORT.[NAME], REPORT.REPORT_VALUE, REPORT.REPORT_LONG_VALUE, CONTROL_TYPE FROM "
            If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                sSql += Me.ReportDatabaseSchema & ".REPORT LEFT JOIN " & Me.ReportDatabaseSchema & ".REPORT_BASE ON (REPORT.[NAME] = REPORT_BASE.[NAME]) WHERE REPORT.REPORT = '" & SqlText(Me.Report) & "' AND "
            Else
                sSql += "REPORT LEFT JOIN REPORT_BASE ON (REPORT.[NAME] = REPORT_BASE.[NAME]) WHERE REPORT.REPORT = '" & SqlText(Me.Report) & "' AND "
            End If
            sSql += "(REPORT_BASE.CONTROL_TYPE = 'Controls1.RichTextBoxPrintCtrl' OR REPORT_BASE.CONTROL_TYPE = 'Controls1.MaskedTextBox' OR (REPORT_BASE.CONTROL_TYPE = 'Controls1.DataField' AND (REPORT_BASE.CONTROL_SUB_TYPE = 0 OR REPORT_BASE.CONTROL_SUB_TYPE =2))) AND (REPORT_BASE.PRIMARY_KEY <> 1 OR REPORT_BASE.PRIMARY_KEY IS NULL) AND REPORT.REPORT = REPORT_BASE.REPORT"
            ' USER_UPDATED takes the connection's user id, or the Windows user name when that id
            ' is empty. Its quotes are doubled once here because it is concatenated directly into
            ' sUpdate.
            Dim sUserName As String
            If Not String.IsNullOrEmpty(tConnection.sUserId) Then
                sUserName = tConnection.sUserId
            Else
                sUserName = Environment.UserName
            End If
            sUserName = sUserName.Replace("'", "''")
            ' One Database object serves the SELECT and every UPDATE. A non-empty string from
            ' SqlDataSet is error text, which is appended to sInternError and marks a partial
            ' error. Any rows that did come back are still processed.
            Using dbLoadData As Database = New Database(Me.tConnection, "")
                dbDatarow = dbLoadData.SqlDataSet(sSql)
                If Not String.IsNullOrWhiteSpace(dbDatarow) Then
                    Me.sInternError &= dbDatarow
                    bPartialError = True
                End If
                If dbLoadData.DataRowCount > 0 Then
                    Dim sDatarows() As String = Nothing
                    Dim sGroupId As String
                    Dim sName As String
                    Dim sReportValue As String
                    Dim sReportLongValue As String
                    Dim sControlType As String
                    ' The progress window is shown only above 5000 rows, and only then is the
                    ' percentage updated. For example, row 2500 of 10000 gives CInt(25.0) = 25.
                    ' DoEvents lets the window repaint during a long run.
                    Using tStat As ShowStat = New ShowStat
                        If dbLoadData.DataRowCount > 5000 Then tStat.Show()
                        For n As Integer = 0 To dbLoadData.DataRowCount - 1
                            If dbLoadData.DataRowCount > 5000 Then
                                tStat.SetStatValue(CInt((n - 0) / dbLoadData.DataRowCount * 100))
                                Application.DoEvents()
                            End If
                            ' GetDataRow fills sDatarows with row n. The array is left unchanged,
                            ' so a failed update can start again from the values as read.
                            dbLoadData.GetDataRow(sDatarows, n)
                            sGroupId = sDatarows(0)
                            sName = sDatarows(1)
                            sReportValue = sDatarows(2)
                            sReportLongValue = sDatarows(3)
                            sControlType = sDatarows(4)
                            Dim sUpdate As String
                            ' sUpdate stamps each row with the current time and the user. It is
                            ' rebuilt for every row, so each row gets the time at which it was
                            ' processed.
                            sUpdate = ", DATE_UPDATED = " & dbLoadData.SQLDateTimeString(Date.Now) & ", USER_UPDATED = '" & sUserName & "' "
                            ' Each row falls into one of three cases. A value with the H5sIA
                            ' prefix, when an old password is given, is decrypted and then either
                            ' encrypted again under the new password or stored as plain text if
                            ' the new password is empty. When there is no old password but there
                            ' is a new one, any non-empty value is encrypted for the first time.
                            ' Every other row is left unchanged.
                            If Not String.IsNullOrEmpty(sOldPassword) AndAlso _
                            sReportLongValue.StartsWith("H5sIA") Then
                                ' The five-character prefix is stripped before decrypting. The
                                ' fifth argument joins sHash1, sHash4, the group id and the field
                                ' name, so it differs for each field. Decrypting and encrypting
                                ' use the same combination.
                                sReportLongValue = sReportLongValue.Substring(5)
                                sReportLongValue = Crypt.DecryptBase642String(sReportLongValue, sOldPassword, sKeyfile, True, sHash1 & sHash4 & sGroupId & sName, nRounds, False)
                                If Not String.IsNullOrEmpty(sNewPassword) Then
                                    sReportLongValue = Crypt.EncryptString2Base64(sReportLongValue, sNewPassword, sKeyfile, True, sHash1 & sHash4 & sGroupId & sName, nRounds, False)
                                    sReportLongValue = "H5sIA" & sReportLongValue
                                    bEncripted = True
                                    If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                                        ' The encrypted text is written to REPORT_LONG_VALUE and
                                        ' REPORT_VALUE is set to '', so no readable copy stays in
                                        ' the short column.
                                        sSql = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                    Else
                                        sSql = dbLoadData.ExecuteSql("UPDATE REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                    End If
                                    ' A non-empty return from ExecuteSql is error text. The fields
                                    ' are reset from sDatarows and a second update is tried,
                                    ' writing the value decrypted with the old password and
                                    ' encrypted again with the new one. The error
                                    ' is recorded only if that second update also fails.
                                    If Not String.IsNullOrWhiteSpace(sSql) Then
                                        sGroupId = sDatarows(0)
                                        sName = sDatarows(1)
                                        sReportValue = sDatarows(2)
                                        sReportLongValue = sDatarows(3)
                                        sControlType = sDatarows(4)
                                        sReportLongValue = sReportLongValue.Substring(5)
                                        sReportLongValue = Crypt.DecryptBase642String(sReportLongValue, sOldPassword, sKeyfile, True, sHash1 & sHash4 & sGroupId & sName, nRounds, False)
                                        sReportLongValue = Crypt.EncryptString2Base64(sReportLongValue, sNewPassword, sKeyfile, True, sHash1 & sHash4 & sGroupId & sName, nRounds, False)
                                        sReportLongValue = "H5sIA" & sReportLongValue
                                        bEncripted = True
                                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                                            sSql = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                        Else
                                            sSql = dbLoadData.ExecuteSql("UPDATE REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                        End If
                                        If Not String.IsNullOrWhiteSpace(sSql) Then
                                            ' The logged statement names the table without the
                                            ' schema and shows the values as they were built,
                                            ' after the error text returned by ExecuteSql.
                                            Me.sInternError &= sSql & Environment.NewLine & "UPDATE REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & sReportLongValue & "' " & sUpdate & " WHERE REPORT = '" & Me.Report & "' AND NAME = '" & sName & "' AND GROUP_ID = '" & sGroupId & "' " & Environment.NewLine
                                            bPartialError = True
                                        End If
                                    End If
                                Else
                                    ' An empty new password turns the value back into plain
                                    ' storage. RTF content is loaded into a RichTextBoxPrintCtrl
                                    ' to get its plain text. The first 255 characters of that text
                                    ' go to REPORT_VALUE, while the full RTF is compressed into
                                    ' REPORT_LONG_VALUE by CompressLongText.
                                    If sReportLongValue.StartsWith("{\rtf1") Then
                                        Dim tRichText As Controls1.RichTextBoxPrintCtrl
                                        tRichText = New Controls1.RichTextBoxPrintCtrl
                                        tRichText.Rtf = sReportLongValue
                                        If tRichText.Text.Length > 255 Then
                                            sReportValue = tRichText.Text.Substring(0, 255)
                                        Else
                                            sReportValue = tRichText.Text
                                        End If
                                        tRichText.Dispose()
                                        sReportLongValue = CompressLongText(sReportLongValue, "", False)
                                    Else
                                        ' Plain text longer than 255 characters is split. For
                                        ' example, a 300-character value puts its first 255
                                        ' characters in REPORT_VALUE and the whole text,
                                        ' compressed, in REPORT_LONG_VALUE. A 40-character value
                                        ' goes into REPORT_VALUE as it is, and REPORT_LONG_VALUE
                                        ' becomes "".
                                        If sReportLongValue.Length > 255 Then
                                            sReportValue = sReportLongValue.Substring(0, 255)
                                            sReportLongValue = CompressLongText(sReportLongValue, "", False)
                                        Else
                                            sReportValue = sReportLongValue
                                            sReportLongValue = ""
                                        End If
                                    End If
                                    ' Quotes are doubled here and not by SqlText, because these
                                    ' two values are concatenated directly into the UPDATE below.
                                    ' Running both would turn a single ' into four.
                                    sReportValue = sReportValue.Replace("'", "''")
                                    sReportLongValue = sReportLongValue.Replace("'", "''")
                                    bEncripted = False
                                    If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                                        sSql = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT SET REPORT_VALUE = '" & sReportValue & "', REPORT_LONG_VALUE = '" & sReportLongValue & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                    Else
                                        sSql = dbLoadData.ExecuteSql("UPDATE REPORT SET REPORT_VALUE = '" & sReportValue & "', REPORT_LONG_VALUE = '" & sReportLongValue & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                    End If
                                    ' The retry starts from the row as read. It decrypts only if
                                    ' the H5sIA prefix is present, then repeats the same
                                    ' plain-storage steps and the same UPDATE. Only a second
                                    ' failure is logged.
                                    If Not String.IsNullOrWhiteSpace(sSql) Then
                                        sGroupId = sDatarows(0)
                                        sName = sDatarows(1)
                                        sReportValue = sDatarows(2)
                                        sReportLongValue = sDatarows(3)
                                        sControlType = sDatarows(4)
                                        If sReportLongValue.StartsWith("H5sIA") Then
                                            sReportLongValue = sReportLongValue.Substring(5)
                                            sReportLongValue = Crypt.DecryptBase642String(sReportLongValue, sOldPassword, sKeyfile, True, sHash1 & sHash4 & sGroupId & sName, nRounds, False)
                                        End If
                                        If sReportLongValue.StartsWith("{\rtf1") Then
                                            Dim tRichText As Controls1.RichTextBoxPrintCtrl
                                            tRichText = New Controls1.RichTextBoxPrintCtrl
                                            tRichText.Rtf = sReportLongValue
                                            If tRichText.Text.Length > 255 Then
                                                sReportValue = tRichText.Text.Substring(0, 255)
                                            Else
                                                sReportValue = tRichText.Text
                                            End If
                                            tRichText.Dispose()
                                            sReportLongValue = CompressLongText(sReportLongValue, "", False)
                                        Else
                                            If sReportLongValue.Length > 255 Then
                                                sReportValue = sReportLongValue.Substring(0, 255)
                                                sReportLongValue = CompressLongText(sReportLongValue, "", False)
                                            Else
                                                sReportValue = sReportLongValue
                                                sReportLongValue = ""
                                            End If
                                        End If
                                        sReportValue = sReportValue.Replace("'", "''")
                                        sReportLongValue = sReportLongValue.Replace("'", "''")
                                        bEncripted = False
                                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                                            sSql = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT SET REPORT_VALUE = '" & sReportValue & "', REPORT_LONG_VALUE = '" & sReportLongValue & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                        Else
                                            sSql = dbLoadData.ExecuteSql("UPDATE REPORT SET REPORT_VALUE = '" & sReportValue & "', REPORT_LONG_VALUE = '" & sReportLongValue & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                        End If
                                        If Not String.IsNullOrWhiteSpace(sSql) Then
                                            Me.sInternError &= sSql & Environment.NewLine & "UPDATE REPORT SET REPORT_VALUE = '" & sReportValue & "', REPORT_LONG_VALUE = '" & sReportLongValue & "' " & sUpdate & " WHERE REPORT = '" & Me.Report & "' AND NAME = '" & sName & "' AND GROUP_ID = '" & sGroupId & "' "
                                            bPartialError = True
                                        End If
                                    End If
                                End If
                            Else
                                ' First-time encryption applies only when no old password was
                                ' given and a new one is set. A row whose value and long value are
                                ' both empty is skipped, so it stays empty instead of holding an
                                ' encrypted empty string.
                                If String.IsNullOrEmpty(sOldPassword) AndAlso _
                                Not String.IsNullOrEmpty(sNewPassword) Then
                                    If Not String.IsNullOrEmpty(sReportLongValue) OrElse _
                                    Not String.IsNullOrEmpty(sReportValue) Then
                                        ' A short value stored only in REPORT_VALUE is moved into
                                        ' the long value so that it gets encrypted. For example,
                                        ' REPORT_VALUE "abc" with an empty REPORT_LONG_VALUE ends
                                        ' up as the encrypted form of "abc" in REPORT_LONG_VALUE,
                                        ' with REPORT_VALUE emptied.
                                        If String.IsNullOrEmpty(sReportLongValue) AndAlso _
                                        Not String.IsNullOrEmpty(sReportValue) Then
                                            sReportLongValue = sReportValue
                                        End If
                                        ' ExtractLongText is told whether the field is a rich text
                                        ' box, and its result is what gets encrypted, not the
                                        ' stored form of the value.
                                        If sControlType = "Controls1.RichTextBoxPrintCtrl" Then
                                            sReportLongValue = ExtractLongText(sReportLongValue, True, "")
                                        Else
                                            sReportLongValue = ExtractLongText(sReportLongValue, False, "")
                                        End If
                                        sReportLongValue = Crypt.EncryptString2Base64(sReportLongValue, sNewPassword, sKeyfile, True, sHash1 & sHash4 & sGroupId & sName, nRounds, False)
                                        sReportLongValue = "H5sIA" & sReportLongValue
                                        bEncripted = True
                                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                                            sSql = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                        Else
                                            sSql = dbLoadData.ExecuteSql("UPDATE REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                        End If
                                        ' When the UPDATE returns error text, the same steps run
                                        ' once more from the unchanged sDatarows. Only text
                                        ' returned by that second attempt is recorded.
                                        If Not String.IsNullOrWhiteSpace(sSql) Then
                                            sGroupId = sDatarows(0)
                                            sName = sDatarows(1)
                                            sReportValue = sDatarows(2)
                                            sReportLongValue = sDatarows(3)
                                            sControlType = sDatarows(4)
                                            If String.IsNullOrEmpty(sReportLongValue) AndAlso _
                                            Not String.IsNullOrEmpty(sReportValue) Then
                                                sReportLongValue = sReportValue
                                            End If
                                            If sControlType = "Controls1.RichTextBoxPrintCtrl" Then
                                                sReportLongValue = ExtractLongText(sReportLongValue, True, "")
                                            Else
                                                sReportLongValue = ExtractLongText(sReportLongValue, False, "")
                                            End If
                                            sReportLongValue = Crypt.EncryptString2Base64(sReportLongValue, sNewPassword, sKeyfile, True, sHash1 & sHash4 & sGroupId & sName, nRounds, False)
                                            sReportLongValue = "H5sIA" & sReportLongValue
                                            bEncripted = True
                                            If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                                                sSql = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                            Else
                                                sSql = dbLoadData.ExecuteSql("UPDATE REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & SqlText(sReportLongValue) & "' " & sUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' AND NAME = '" & SqlText(sName) & "' AND GROUP_ID = '" & SqlText(sGroupId) & "' ")
                                            End If
                                            If Not String.IsNullOrWhiteSpace(sSql) Then
                                                Me.sInternError &= sSql & "UPDATE REPORT SET REPORT_VALUE = '', REPORT_LONG_VALUE = '" & sReportLongValue & "' " & sUpdate & " WHERE REPORT = '" & Me.Report & "' AND NAME = '" & sName & "' AND GROUP_ID = '" & sGroupId & "' "
                                                bPartialError = True
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End Using
                End If
                If String.IsNullOrWhiteSpace(dbDatarow) Then
                    ' The options row is written once after the loop, even when bPartialError is
                    ' set. It is skipped only when the SELECT returned error text, so a report
                    ' with no matching rows still gets its new CRYPT and CRYPT_HASH.
                    Dim sPasswd1 As String
                    sPasswd1 = ""
                    Dim sOptionsUpdate As String
                    ' The options row gets its own time stamp, taken after every field row has
                    ' been processed.
                    sOptionsUpdate = ", DATE_UPDATED = " & dbLoadData.SQLDateTimeString(Date.Now) & ", USER_UPDATED = '" & sUserName & "' "
                    ' A non-empty new password sets CRYPT = 1 and stores a hash built the same way
                    ' as the check at the top of this method, so the next ChangePassword can
                    ' verify that password. An empty new password sets CRYPT = 0 and empties
                    ' CRYPT_HASH, which that check then accepts together with an empty old
                    ' password.
                    If Not String.IsNullOrEmpty(sNewPassword) Then
                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                            sPasswd1 = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT_OPTIONS SET CRYPT = 1, CRYPT_HASH = '" & Crypt.GetSHA512HashHex(sNewPassword & Me.sHash2 & sKeyfileContent, Me.nRounds + 799985) & "' " & sOptionsUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' ")
                        Else
                            sPasswd1 = dbLoadData.ExecuteSql("UPDATE REPORT_OPTIONS SET CRYPT = 1, CRYPT_HASH = '" & Crypt.GetSHA512HashHex(sNewPassword & Me.sHash2 & sKeyfileContent, Me.nRounds + 799985) & "' " & sOptionsUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' ")
                        End If
                    Else
                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                            sPasswd1 = dbLoadData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT_OPTIONS SET CRYPT = 0, CRYPT_HASH = '' " & sOptionsUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' ")
                        Else
                            sPasswd1 = dbLoadData.ExecuteSql("UPDATE REPORT_OPTIONS SET CRYPT = 0, CRYPT_HASH = '' " & sOptionsUpdate & " WHERE REPORT = '" & SqlText(Me.Report) & "' ")
                        End If
                    End If
                    ' Error text from the options update counts as a partial error like any field
                    ' failure, so the method returns False even though field rows may already have
                    ' been rewritten.
                    If Not String.IsNullOrWhiteSpace(sPasswd1) Then
                        Me.sInternError &= sPasswd1
                        bPartialError = True
                    End If
                End If
            End Using
            ' sInternError is not reset at the start of this method, so ChangePasswordError also
            ' carries any text it held before the call.
            If Not String.IsNullOrWhiteSpace(Me.sInternError) Then
                Dim tChangePasswordError As TextEventArgs
                tChangePasswordError = New TextEventArgs
                tChangePasswordError.sText = Me.sInternError
                RaiseEvent ChangePasswordError(Me, tChangePasswordError)
            End If
            ' EndChangePassword is raised with bBoolean False on both paths. The outcome is given
            ' only by the return value, which is True only when no step reported error text.
            Dim tEndChangePassword As BoolEventArgs
            tEndChangePassword = New BoolEventArgs
            tEndChangePassword.bBoolean = False
            RaiseEvent EndChangePassword(Me, tEndChangePassword)
            tTimer.Stop()
            Me.LastEventTime = tTimer.TimerResultTime()
            Return Not bPartialError
        Else
            Dim tEndChangePassword As BoolEventArgs
            tEndChangePassword = New BoolEventArgs
            tEndChangePassword.bBoolean = False
            RaiseEvent EndChangePassword(Me, tEndChangePassword)
            tTimer.Stop()
            Me.LastEventTime = tTimer.TimerResultTime()
            Return False
        End If
    End Function

    ''' <summary>Load data array and validate the present controls that exists the same in the screen and report</summary>
    ''' <remarks>
    ''' Load REPORT table data and call the LoadDataControls
    ''' </remarks>
    Public Function LoadData() As String
        ' The error text is cleared and the current primary key is reset before the controls are
        ' filled for the record named by ActualGuid as it now stands.
        Me.sInternError = ""

        Me.ClearActualPrimaryKey()

        ' Root is passed through a local and assigned back afterwards, so whatever
        ' LoadDataControls leaves in that variable becomes the new Root.
        Dim oTempRoot As Windows.Forms.Control
        oTempRoot = Me.Root
        Me.LoadDataControls(oTempRoot)
        Me.Root = oTempRoot

        ' Loaded is raised with NumberOfRows only when no error text was gathered. The same text
        ' is returned, and it is empty on success.
        If String.IsNullOrWhiteSpace(Me.sInternError) Then
            Dim tLoaded As IntegerEventArgs
            tLoaded = New IntegerEventArgs
            tLoaded.nInteger = Me.NumberOfRows
            RaiseEvent Loaded(Me, tLoaded)
        End If

        Return Me.sInternError
    End Function

    ''' <summary>Load data array and validate the present controls that exists the same in the screen and report</summary>
    ''' <param name="nRow">Selected row number</param>
    ''' <remarks>
    ''' Load REPORT table data and call the LoadDataControls
    ''' </remarks>
    Public Function LoadData(ByVal nRow As Integer) As String
        Me.sInternError = ""

        Me.ClearActualPrimaryKey()

        ' nRow is a key of dicData. If that row number is not present, ActualGuid keeps its
        ' previous value and that record is loaded again.
        If Me.dicData.ContainsKey(nRow) Then
            Me.ActualGuid = Me.dicData(nRow)
        End If

        Dim oTempRoot As Windows.Forms.Control
        oTempRoot = Me.Root
        Me.LoadDataControls(oTempRoot)
        Me.Root = oTempRoot

        If String.IsNullOrWhiteSpace(Me.sInternError) Then
            Dim tLoaded As IntegerEventArgs
            tLoaded = New IntegerEventArgs
            tLoaded.nInteger = Me.NumberOfRows
            RaiseEvent Loaded(Me, tLoaded)
        End If

        Return Me.sInternError
    End Function

    ''' <summary>Will load the guid in REPORT table data and call the LoadDataControls</summary>
    ''' <param name="sGuid">The guid of the data row</param>
    ''' <remarks>
    ''' Load REPORT table data and call the LoadDataControls
    ''' </remarks>
    Public Function LoadData(ByVal sGuid As String) As String
        Me.sInternError = ""

        Me.ClearActualPrimaryKey()

        ' The guid is taken without checking dicData, so a record that has no row number can still
        ' be loaded into the controls.
        Me.ActualGuid = sGuid
        Dim oTempRoot As Windows.Forms.Control
        oTempRoot = Me.Root
        Me.LoadDataControls(oTempRoot)
        Me.Root = oTempRoot
        ' The row of the loaded record (for example a search hit) goes to the listeners.
        For Each kvpData As KeyValuePair(Of Integer, String) In Me.dicData
            If kvpData.Value = sGuid Then RaiseEvent ActualRow(Me, New IntegerEventArgs With {.nInteger = kvpData.Key})
        Next

        If String.IsNullOrWhiteSpace(Me.sInternError) Then
            Dim tLoaded As IntegerEventArgs
            tLoaded = New IntegerEventArgs
            tLoaded.nInteger = Me.NumberOfRows
            RaiseEvent Loaded(Me, tLoaded)
        End If

        Return Me.sInternError
    End Function

    Public Function LoadDataFromPrimaryKey(ByVal sPrimaryKey As String) As String
        Dim bFound As Boolean
        bFound = False

        Me.sInternError = ""

        ' A blank primary key skips the search and goes straight to SetFirstPrimaryKeyText.
        ' Otherwise the key-list control is validated through the Validated event before its
        ' contents are searched.
        If Not String.IsNullOrWhiteSpace(sPrimaryKey) Then
            Dim tUserControl As Controls1.ComboBox
            tUserControl = Me.oPrimayKeyListControl
            Dim tControl As ControlEventArgs
            tControl = New ControlEventArgs
            tControl.oControl = tUserControl
            RaiseEvent Validated(Me, tControl)
            tUserControl.NoTextSearchPatch = False
            Dim sActualPK As String
            sActualPK = tUserControl.Code

            ' bLoadSelectedPrimaryKeyIndex is set to True around the nested LoadData and set back
            ' to False afterwards. A call that arrives while it is True skips the search and only
            ' sets the text.
            If Not Me.bLoadSelectedPrimaryKeyIndex Then
                Dim sSelected As String
                sSelected = sPrimaryKey.ToLower.Trim

                'Find text in control list
                For n As Integer = 0 To tUserControl.Items.Count - 1
                    ' The match is a case-insensitive prefix match on trimmed text, and the first
                    ' match wins. For example, "ab" selects "Abc" when "Abc" comes before "Abd" in
                    ' the list.
                    If tUserControl.Items(n).ToString.ToLower.StartsWith(sSelected) Then
                        tUserControl.SelectedIndex = n
                        tUserControl.Text = tUserControl.Items(n).ToString
                        bFound = True
                        Exit For
                    End If
                Next

                'Find data in report
                If tUserControl.PrimayKeyList AndAlso _
                    Me.dicActualPrimaryKey.Count > 0 AndAlso _
                    Me.dicPrimaryKeys.ContainsKey(tUserControl.Text) Then
                    ' A record is loaded only when the control is a primary-key list, an actual
                    ' primary key is present, and the selected text is a key of dicPrimaryKeys,
                    ' which gives the record guid. The list index is reselected and reported
                    ' through ActualRow only when it is above 0.
                    Me.bLoadSelectedPrimaryKeyIndex = True
                    Me.nSelectedPrimaryKeyIndex = tUserControl.SelectedIndex
                    Me.LoadData(Me.dicPrimaryKeys(tUserControl.Text))
                    If Me.nSelectedPrimaryKeyIndex > 0 Then
                        tUserControl.SelectedIndex = Me.nSelectedPrimaryKeyIndex
                        Dim tActualRow As IntegerEventArgs
                        tActualRow = New IntegerEventArgs
                        tActualRow.nInteger = Me.nSelectedPrimaryKeyIndex
                        RaiseEvent ActualRow(Me, tActualRow)
                    End If
                ElseIf tUserControl.PrimayKeyList AndAlso _
                    Me.nSelectedPrimaryKeyIndex >= 0 Then
                    ' When the text does not lead to a record but an index was selected before,
                    ' ActualRow reports -1 to the listeners.
                    Dim tActualRow As IntegerEventArgs
                    tActualRow = New IntegerEventArgs
                    tActualRow.nInteger = -1
                    RaiseEvent ActualRow(Me, tActualRow)
                End If
                Me.bLoadSelectedPrimaryKeyIndex = False
            End If
        End If
        ' SetFirstPrimaryKeyText receives the text whenever no list item matched. That includes
        ' blank input and calls made while a load was already running.
        If Not bFound Then
            Me.SetFirstPrimaryKeyText(sPrimaryKey)
        End If
        Return Me.sInternError
    End Function

    Public Function DeleteData() As String
        Me.sInternError = ""

        Dim tDelete As TextEventArgs
        tDelete = New TextEventArgs
        tDelete.sText = Me.ActualGuid
        ' BeginDelete receives the guid of the record being deleted, while EndDelete later
        ' receives the new guid that replaces it.
        RaiseEvent BeginDelete(Me, tDelete)

        Me.dbData.ClearDataSet()
        Me.dbData.ClearValues()
        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
            Me.dbData.DataTableName = Me.ReportDatabaseSchema & ".REPORT"
            ' REPORT rows are only flagged DELETED = 1, whereas their REPORT_INDEX rows are
            ' removed outright. Error text from both statements is gathered.
            sInternError &= Me.dbData.ExecuteSql("UPDATE " & Me.ReportDatabaseSchema & ".REPORT SET DELETED = 1 WHERE REPORT = '" & SqlText(Me.Report) & "' AND GROUP_ID = '" & SqlText(Me.ActualGuid) & "'")
            sInternError &= Me.dbData.ExecuteSql("DELETE FROM " & Me.ReportDatabaseSchema & ".REPORT_INDEX WHERE REPORT = '" & SqlText(Me.Report) & "' AND GROUP_ID = '" & SqlText(Me.ActualGuid) & "'")
        Else
            Me.dbData.DataTableName = "REPORT"
            sInternError &= Me.dbData.ExecuteSql("UPDATE REPORT SET DELETED = 1 WHERE REPORT = '" & SqlText(Me.Report) & "' AND GROUP_ID = '" & SqlText(Me.ActualGuid) & "'")
            sInternError &= Me.dbData.ExecuteSql("DELETE FROM REPORT_INDEX WHERE REPORT = '" & SqlText(Me.Report) & "' AND GROUP_ID = '" & SqlText(Me.ActualGuid) & "'")
        End If

        Me.DeletetActualPrimaryKey()

        ' ActualGuid becomes a fresh guid before the row list is reloaded and the controls are
        ' reset, so the DataRows and NewDataRow events that follow refer to a new, empty record.
        Me.ActualGuid = System.Guid.NewGuid().ToString()
        LoadReportData()
        ResetControls()
        ControlsResetPrimaryList(Me.Root, "")

        Dim tDatarow As IntegerEventArgs
        tDatarow = New IntegerEventArgs
        tDatarow.nInteger = Me.NumberOfRows
        RaiseEvent DataRows(Me, tDatarow)
        RaiseEvent NewDataRow(Me, tDatarow)

        Dim tEndDelete As TextEventArgs
        tEndDelete = New TextEventArgs
        tEndDelete.sText = Me.ActualGuid
        RaiseEvent EndDelete(Me, tEndDelete)

        Return sInternError
    End Function

    Public Function ReindexPirmaryKeys(ByVal bExecute As Boolean) As String
        ' With bExecute False, a second Report on a blank frame named frMain loads this report
        ' with the same connection, schema and password, and runs the rebuild with bExecute True.
        ' That instance works on its own controls and current record. Afterwards this instance
        ' only reloads its key lists and takes over the timing.
        If Not bExecute Then
            Dim tFrame As Controls1.Frame
            tFrame = New Controls1.Frame
            tFrame.Name = "frMain"
            Using tReport As Report = New Report
                tReport.HoldConnection(True)
                tReport.Root = tFrame
                tReport.ReportDatabaseSchema = Me.ReportDatabaseSchema
                tReport.DataPass = Me.sCryptPass
                tReport.LoadReport(Me.tConnection)
                tReport.ReindexPirmaryKeys(True)
                Me.LastEventTime = tReport.LastEventTime
            End Using
            LoadPrimaryKeys()
            ControlsResetPrimaryList(Me.Root, "")
        Else
            Dim tTimer As xxlTimer
            tTimer = New xxlTimer
            tTimer.Start()
            Dim bFirst As Boolean
            bFirst = True
            If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                ' Index rows of this report whose group id has no REPORT row at all are removed
                ' first, so they cannot linger as keys of missing records.
                sInternError &= Me.dbData.ExecuteSql("DELETE FROM " & Me.ReportDatabaseSchema & ".REPORT_INDEX WHERE GROUP_ID IN (SELECT DISTINCT REPORT_INDEX.GROUP_ID FROM " & Me.ReportDatabaseSchema & ".REPORT_INDEX LEFT JOIN " & Me.ReportDatabaseSchema & ".REPORT ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) WHERE REPORT.GROUP_ID IS NULL) AND REPORT = '" & SqlText(Me.Report) & "'")
            Else
                sInternError &= Me.dbData.ExecuteSql("DELETE FROM REPORT_INDEX WHERE GROUP_ID IN (SELECT DISTINCT REPORT_INDEX.GROUP_ID FROM REPORT_INDEX LEFT JOIN REPORT ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) WHERE REPORT.GROUP_ID IS NULL) AND REPORT = '" & SqlText(Me.Report) & "'")
            End If
            ' dicPrimaryKeys is emptied, and then each row number from 0 to dicData.Count - 1 is
            ' loaded in turn. Its key controls are generated and its key group is saved.
            Me.dicPrimaryKeys.Clear()
            Dim sActualGroupId As String
            sActualGroupId = Me.ActualGuid
            Using tStat As ShowStat = New ShowStat
                If Me.dicData.Count > 100 Then
                    tStat.Show()
                End If
                For n As Integer = 0 To Me.dicData.Count - 1
                    ' The percentage is set for every row, but the window is shown only above 100
                    ' rows. For example, row 50 of 200 gives 25.
                    tStat.SetStatValue(CInt((n - 0) / dicData.Count * 100))
                    Application.DoEvents()
                    sInternError &= Me.LoadData(n)
                    Me.GeneratePrimaryKeysControls(Me.Root)
                    ' When saving the key group fails, the record is deleted through DeleteData.
                    ' The dicData lookup sits in Try, so a missing row number does not stop the
                    ' loop. DeleteData starts by clearing sInternError, so the text gathered so
                    ' far is kept in sSave and appended again after DeleteData's own result.
                    If Not Me.SaveActualPrimaryKeyGroup(bFirst) Then

                        Dim sSave As String
                        Try
                            sInternError &= "SaveActualPrimaryKey Error " & Me.dicData(n).ToString & Environment.NewLine
                        Catch ex As Exception
                            ex = ex
                        End Try
                        sSave = sInternError
                        sInternError &= Me.DeleteData
                        sInternError &= sSave


                    End If
                Next
            End Using
            ' The record that was current before the rebuild is loaded again.
            sInternError &= Me.LoadData(sActualGroupId)
            ' Non-deleted records of this report that still have no index row are looked up by
            ' guid. The key lists are reloaded before them only when at least one such record
            ' exists. Each one is then loaded, its key controls are generated and its key group is
            ' saved.
            If Me.bPrimaryKey Then
                Using tIdx As Database = New Database(Me.tConnection, "")
                    If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                        tIdx.SqlDataSet("SELECT DISTINCT REPORT.GROUP_ID FROM " & Me.ReportDatabaseSchema & ".REPORT LEFT JOIN " & Me.ReportDatabaseSchema & ".REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) WHERE REPORT_INDEX.GROUP_ID IS NULL AND REPORT.DELETED = 0 AND REPORT.REPORT = '" & SqlText(Me.Report) & "'")
                    Else
                        tIdx.SqlDataSet("SELECT DISTINCT REPORT.GROUP_ID FROM REPORT LEFT JOIN REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) WHERE REPORT_INDEX.GROUP_ID IS NULL AND REPORT.DELETED = 0 AND REPORT.REPORT = '" & SqlText(Me.Report) & "'")
                    End If
                    Dim sGroupIDs() As String = Nothing
                    tIdx.GetDataColumn(sGroupIDs, 0)
                    If sGroupIDs IsNot Nothing AndAlso _
                    sGroupIDs.Length > 0 Then
                        LoadPrimaryKeys()
                        ControlsResetPrimaryList(Me.Root, "")
                    End If
                    For Each sGroupId As String In sGroupIDs
                        Me.LoadData(sGroupId)
                        Me.GeneratePrimaryKeysControls(Me.Root)
                        Me.SaveActualPrimaryKeyGroup(bFirst)
                    Next
                End Using
            End If
            ' The same query runs once more, and any group id still without an index row is
            ' reported as "PrimaryKey missing" in the returned text.
            If Me.bPrimaryKey Then
                Using tIdx As Database = New Database(Me.tConnection, "")
                    If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                        tIdx.SqlDataSet("SELECT DISTINCT REPORT.GROUP_ID FROM " & Me.ReportDatabaseSchema & ".REPORT LEFT JOIN " & Me.ReportDatabaseSchema & ".REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) WHERE REPORT_INDEX.GROUP_ID IS NULL AND REPORT.DELETED = 0 AND REPORT.REPORT = '" & SqlText(Me.Report) & "'")
                    Else
                        tIdx.SqlDataSet("SELECT DISTINCT REPORT.GROUP_ID FROM REPORT LEFT JOIN REPORT_INDEX ON (REPORT.GROUP_ID = REPORT_INDEX.GROUP_ID) WHERE REPORT_INDEX.GROUP_ID IS NULL AND REPORT.DELETED = 0 AND REPORT.REPORT = '" & SqlText(Me.Report) & "'")
                    End If
                    Dim sGroupIDs() As String = Nothing
                    tIdx.GetDataColumn(sGroupIDs, 0)
                    For Each sGroupId As String In sGroupIDs
                        sInternError &= Environment.NewLine & "PrimaryKey missing " & sGroupId
                    Next
                End Using
            End If
            tTimer.Stop()
            Me.LastEventTime = tTimer.TimerResultTime()
        End If
        ' On both paths NumberOfRows is refreshed from dicData, and DataRows tells the listeners
        ' the count.
        Me.NumberOfRows = Me.dicData.Count
        Dim nEventArgs As IntegerEventArgs
        nEventArgs = New IntegerEventArgs
        nEventArgs.nInteger = Me.NumberOfRows
        RaiseEvent DataRows(Me, nEventArgs)
        Return Me.sInternError
    End Function

    ''' <summary>Quote doubling for a text value inside an SQL string literal</summary>
    Private Shared Function SqlText(ByVal sValue As String) As String
        ' Nothing gives "", and each single quote is doubled so the value stays inside one SQL
        ' string literal. For example, it's becomes it''s.
        If sValue Is Nothing Then Return ""
        Return sValue.Replace("'", "''")
    End Function

End Class
