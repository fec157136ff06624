' Saves a report's current record to the database and converts long text values between their
' stored form and their displayed form. SaveData checks the primary key gathered from the control
' tree under Root, then either appends a new row or updates an existing one by running the
' statements gathered in lstUpdate as one script. When HFG is set and something changed, SaveData
' marks the old group's rows DELETED and moves the record to a fresh GUID. CompressLongText and
' the two ExtractLongText overloads work as a pair: a long value is stored encrypted behind an
' H5sIA marker, compressed, or unchanged, and extraction reverses this by looking at the prefix,
' optionally caching results in dicDecodedText. RecryptLongText rewrites the encrypted values when
' a control's name changes, because the control name is part of the key text.
Option Explicit On
Option Infer Off
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports System.Math
Imports SevenZip
Imports ICSharpCode.SharpZipLib
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.Checksums
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.GZip
Imports ICSharpCode.SharpZipLib.BZip2
Imports ICSharpCode.SharpZipLib.Tar
Imports Microsoft.Win32


Imports Controls1
Imports System.Windows.Forms

Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports PdfSharp.Fonts
Imports System.Management
Imports Lzma

Partial Public Class Report
    Implements IDisposable

#Region "Members"

#End Region ' Members

#Region "Properties"


#End Region ' Properties

#Region "Events"

#End Region ' Events

#Region "Methods"

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a single-quoted SQL literal, e.g. it's
    ''' becomes it''s; every string value concatenated into the SQL below passes through it.
    ''' </summary>
    Private Shared Function QuoteSqlValue(ByVal sValue As String) As String
        Return Replace(sValue, "'", "''")
    End Function

    ''' <summary>
    ''' Returns the accumulated error text, which is empty after a passing key check and "Primarykey
    ''' violation" after a failing one; bSaveData stays True for the whole call, and bInsertOnly
    ''' reaches SaveDataControls only for a record not yet in dicData.
    ''' </summary>
    Public Function SaveData(Optional ByVal bInsertOnly As Boolean = False) As String
        Dim bKeyEmpty As Boolean = True
        bSaveData = True
        sInternError = ""

        ' A GUID is created once for an unsaved record, so BeginSave handlers and the key
        ' bookkeeping already see the group id that will be written.
        If String.IsNullOrWhiteSpace(ActualGuid) Then
            ActualGuid = Guid.NewGuid().ToString()
        End If

        Dim eBegin As New TextEventArgs()
        eBegin.sText = ActualGuid
        RaiseEvent BeginSave(Me, eBegin)

        ' Key values are rebuilt from the current controls before the check; bKeyEmpty, read in
        ' the failure branch, separates an empty key from a duplicate one.
        ClearActualPrimaryKey()
        GeneratePrimaryKeysControls(Root)

        If SaveActualPrimaryKey(bKeyEmpty) Then
            sInternError = ""
            ' dicData maps row index to group GUID; finding ActualGuid there means the record is
            ' already stored and is updated rather than appended.
            If dicData.ContainsValue(ActualGuid) Then
                If HFG Then
                    tConnection.bTimestampLogOnly = False
                    SaveDataControls(Root, True)
                    ' Only when SaveDataControls produced statements does the record get a new
                    ' version: the pending statements are dropped and the controls are saved again
                    ' under a new GUID below.
                    If lstUpdate.Count > 0 Then
                        lstUpdate.Clear()
                        dbData.ClearDataSet()
                        dbData.ClearValues()

                        Dim sNewGuid As String = Guid.NewGuid().ToString()
                        Dim dtNow As DateTime = DateTime.Now
                        Dim sUser As String
                        If Not String.IsNullOrEmpty(tConnection.sUserId) Then
                            sUser = tConnection.sUserId
                        Else
                            sUser = Environment.UserName
                        End If

                        Dim sDate As String
                        ' The timestamp literal follows each database's syntax: SQL Server gets a
                        ' quoted value with a T between date and time, Access uses # delimiters,
                        ' and any other type gets a quoted value with a space.
                        Select Case tConnection.nDatabaseTypeIndex
                            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                                sDate = "'" & DateAndTime.Date2ISODate(dtNow) & "T" & dtNow.ToLongTimeString() & "'"
                            Case DB_Connection.eDatabaseType.DB_ACCESS, DB_Connection.eDatabaseType.DB_ACCESS_2007
                                sDate = "#" & DateAndTime.Date2ISODate(dtNow) & " " & dtNow.ToLongTimeString() & "#"
                            Case Else
                                sDate = "'" & DateAndTime.Date2ISODate(dtNow) & " " & dtNow.ToLongTimeString() & "'"
                        End Select

                        ' The group's current rows are flagged DELETED, index rows move to the new
                        ' GUID, and index rows pointing at the old GUID through FOREIGN_KEY are
                        ' repointed, so the old rows remain while the current data lives under
                        ' sNewGuid.
                        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                            dbData.DataTableName = ReportDatabaseSchema & ".REPORT"
                            sInternError &= dbData.ExecuteSql("UPDATE " & ReportDatabaseSchema & ".REPORT SET DELETED = 1, DATE_UPDATED = " & sDate & ", USER_UPDATED = '" & QuoteSqlValue(sUser) & "' WHERE REPORT = '" & QuoteSqlValue(Me.Report) & "' AND GROUP_ID = '" & QuoteSqlValue(ActualGuid) & "'")
                            sInternError &= dbData.ExecuteSql("UPDATE " & ReportDatabaseSchema & ".REPORT_INDEX SET GROUP_ID = '" & sNewGuid & "', DATE_UPDATED = " & sDate & ", USER_UPDATED = '" & QuoteSqlValue(sUser) & "' WHERE REPORT = '" & QuoteSqlValue(Me.Report) & "' AND GROUP_ID = '" & QuoteSqlValue(ActualGuid) & "'")
                            dbData.ExecuteSql("UPDATE " & ReportDatabaseSchema & ".REPORT_INDEX SET FOREIGN_KEY = '" & sNewGuid & "' WHERE FOREIGN_KEY = '" & QuoteSqlValue(ActualGuid) & "'")
                        Else
                            dbData.DataTableName = "REPORT"
                            sInternError &= dbData.ExecuteSql("UPDATE REPORT SET DELETED = 1, DATE_UPDATED = " & sDate & ", USER_UPDATED = '" & QuoteSqlValue(sUser) & "' WHERE REPORT = '" & QuoteSqlValue(Me.Report) & "' AND GROUP_ID = '" & QuoteSqlValue(ActualGuid) & "'")
                            sInternError &= dbData.ExecuteSql("UPDATE REPORT_INDEX SET GROUP_ID = '" & sNewGuid & "', DATE_UPDATED = " & sDate & ", USER_UPDATED = '" & QuoteSqlValue(sUser) & "' WHERE REPORT = '" & QuoteSqlValue(Me.Report) & "' AND GROUP_ID = '" & QuoteSqlValue(ActualGuid) & "'")
                            dbData.ExecuteSql("UPDATE REPORT_INDEX SET FOREIGN_KEY = '" & sNewGuid & "' WHERE FOREIGN_KEY = '" & QuoteSqlValue(ActualGuid) & "'")
                        End If

                        ' The old GUID is replaced by sNewGuid in dicPrimaryKeys and in dicData
                        ' under the same row index, and the controls are saved again so lstUpdate
                        ' holds statements for the new group. Remove precedes Add because
                        ' Dictionary.Add throws on an existing key; Exit For is required because
                        ' dicData changes inside the loop, and enumerating a modified Dictionary
                        ' further throws.
                        For Each kvpData As KeyValuePair(Of Integer, String) In dicData
                            If kvpData.Value = ActualGuid Then
                                Dim sPrimaryKey As String = GetActualPrimaryKey()
                                dicPrimaryKeys.Remove(sPrimaryKey)
                                dicPrimaryKeys.Add(sPrimaryKey, sNewGuid)
                                dicData.Remove(kvpData.Key)
                                ActualGuid = sNewGuid
                                dicData.Add(kvpData.Key, ActualGuid)
                                ClearActualPrimaryKey()
                                dicActualData.Clear()
                                SaveActualPrimaryKey(bKeyEmpty)
                                SaveDataControls(Root, True)
                                ControlsResetPrimaryList(Root, sPrimaryKey)
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' Without HFG the stored rows of this record are updated in place.
                    SaveDataControls(Root, False)
                End If
            Else
                ' A new record is appended at index dicData.Count, so with rows 0 to 2 present it
                ' becomes row 3 and NumberOfRows becomes 4.
                SaveDataControls(Root, bInsertOnly)
                dicData.Add(dicData.Count, ActualGuid)
                NumberOfRows = dicData.Count
                ControlsResetPrimaryList(Root, "")

                Dim eRows As New IntegerEventArgs()
                eRows.nInteger = NumberOfRows
                RaiseEvent DataRows(Me, eRows)
                RaiseEvent NewDataRow(Me, eRows)
            End If

            ' The table name is set again because the versioning branch may have changed it; the
            ' pending statements then run as one script and lstUpdate is emptied so the next save
            ' starts with no leftovers.
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                dbData.DataTableName = ReportDatabaseSchema & ".REPORT"
            Else
                dbData.DataTableName = "REPORT"
            End If
            dbData.ClearDataSet()
            dbData.ClearValues()

            Dim aScript() As String = lstUpdate.ToArray()
            sInternError &= dbData.ExecuteSqlScript(aScript, False)
            lstUpdate.Clear()
            ClearActualPrimaryKey()
            ' The error text is reset here, so on the key-passing path the Saved event below
            ' always fires.
            sInternError = ""
        Else
            ' On a failed key check nothing is written. The plural message is shown when more than
            ' one key field exists, and the Catch shows the singular text if building the plural
            ' one throws.
            If bKeyEmpty Then
                Try
                    If dicActualPrimaryKey.Count > 1 Then
                        MessageBox.Show(oLanguage.CT("Schlüsselfelder sind leer!"), oLanguage.CT("Schlüsselverletzung"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    Else
                        MessageBox.Show(oLanguage.CT("Schlüsselfeld ist leer!"), oLanguage.CT("Schlüsselverletzung"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                    End If
                Catch ex As Exception
                    MessageBox.Show(oLanguage.CT("Schlüsselfeld ist leer!"), oLanguage.CT("Schlüsselverletzung"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
                End Try
            Else
                MessageBox.Show(oLanguage.CT("Schlüssel bereits vorhanden!"), oLanguage.CT("Schlüsselverletzung"), MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
            sInternError = "Primarykey violation"
        End If

        If String.IsNullOrWhiteSpace(sInternError) Then
            Dim eSaved As New IntegerEventArgs()
            eSaved.nInteger = NumberOfRows
            RaiseEvent Saved(Me, eSaved)
        End If

        ' EndSave fires on every path and carries the GUID that is current after any versioning.
        Dim eEnd As New TextEventArgs()
        eEnd.sText = ActualGuid
        RaiseEvent EndSave(Me, eEnd)

        bSaveData = False
        Return sInternError
    End Function

    ''' <summary>
    ''' Recognises the stored form by prefix: raw RTF, H4sIA (Base64-decoded, then passed to
    ''' Crypt.DecompressString), H5sIA (encrypted by CompressLongText), or anything else, which is
    ''' tried with DecodeLZMA. When the result is RTF, bRtf chooses between the RTF itself and the
    ''' plain text taken from RichTextBoxPrintCtrl. sText must not be Nothing, since StartsWith is
    ''' called on it. The key text uses ActualGuid, so this overload decrypts values of the current
    ''' record.
    ''' </summary>
    Public Function ExtractLongText(ByVal sText As String, ByVal bRtf As Boolean, ByVal sControlName As String) As String
        Using rtbText As New RichTextBoxPrintCtrl()
            If sText.StartsWith("{\rtf1") Then
                If bRtf Then
                    Return sText
                End If
                rtbText.Rtf = sText
                Return rtbText.Text
            ElseIf sText.StartsWith("H4sIA") Then
                ' dicDecodedText is keyed by the stored string; an existing entry is reused, and a
                ' new entry is added only when PrefetchDecode is set.
                If dicDecodedText.ContainsKey(sText) Then
                    sText = dicDecodedText(sText)
                ElseIf PrefetchDecode Then
                    dicDecodedText.Add(sText, Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False))
                    sText = dicDecodedText(sText)
                Else
                    sText = Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False)
                End If
                ' Decompressed text that is not RTF falls through to the final Return as plain
                ' text.
                If sText.StartsWith("{\rtf1") Then
                    If bRtf Then
                        Return sText
                    End If
                    rtbText.Rtf = sText
                    Return rtbText.Text
                End If
            ElseIf sText.StartsWith("H5sIA") Then
                ' Encrypted values are cached only when both PrefetchDecode and
                ' PrefetchEncryptedDecode are set. Substring(5) removes the five-character marker,
                ' and the key text sHash1 & sHash4 & ActualGuid & sControlName must equal the one
                ' CompressLongText built when it encrypted the value.
                If dicDecodedText.ContainsKey(sText) Then
                    sText = dicDecodedText(sText)
                ElseIf PrefetchDecode AndAlso PrefetchEncryptedDecode Then
                    dicDecodedText.Add(sText, Crypt.DecryptBase642String(sText.Substring(5), sCryptPass, sKeyfile, True, sHash1 & sHash4 & ActualGuid & sControlName, nRounds, False))
                    sText = dicDecodedText(sText)
                Else
                    sText = Crypt.DecryptBase642String(sText.Substring(5), sCryptPass, sKeyfile, True, sHash1 & sHash4 & ActualGuid & sControlName, nRounds, False)
                End If
                If sText.StartsWith("{\rtf1") Then
                    If bRtf Then
                        Return sText
                    End If
                    rtbText.Rtf = sText
                    Return rtbText.Text
                End If
            Else
                ' Any other text is treated as possibly LZMA output from CompressLongText; an
                ' exception from DecodeLZMA is swallowed, nothing is cached, and sText is returned
                ' as stored.
                Try
                    Dim sDecoded As String = ""
                    If PrefetchDecode Then
                        If dicDecodedText.ContainsKey(sText) Then
                            sDecoded = dicDecodedText(sText)
                        Else
                            sDecoded = DecodeLZMA(sText)
                            dicDecodedText.Add(sText, sDecoded)
                        End If
                    Else
                        sDecoded = DecodeLZMA(sText)
                    End If
                    If sDecoded.StartsWith("{\rtf1") Then
                        If bRtf Then
                            Return sDecoded
                        End If
                        rtbText.Rtf = sDecoded
                        Return rtbText.Text
                    End If
                Catch ex As Exception
                End Try
            End If
        End Using
        Return sText
    End Function

    ''' <summary>
    ''' Works like the overload above, but sGuid takes ActualGuid's place in the key text, so
    ''' encrypted values of a group other than the current record can be decrypted.
    ''' </summary>
    Public Function ExtractLongText(ByVal sText As String, ByVal bRtf As Boolean, ByVal sControlName As String, ByVal sGuid As String) As String
        Using rtbText As New RichTextBoxPrintCtrl()
            If sText.StartsWith("{\rtf1") Then
                If bRtf Then
                    Return sText
                End If
                rtbText.Rtf = sText
                Return rtbText.Text
            ElseIf sText.StartsWith("H4sIA") Then
                If dicDecodedText.ContainsKey(sText) Then
                    sText = dicDecodedText(sText)
                ElseIf PrefetchDecode Then
                    dicDecodedText.Add(sText, Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False))
                    sText = dicDecodedText(sText)
                Else
                    sText = Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False)
                End If
                If sText.StartsWith("{\rtf1") Then
                    If bRtf Then
                        Return sText
                    End If
                    rtbText.Rtf = sText
                    Return rtbText.Text
                End If
            ElseIf sText.StartsWith("H5sIA") Then
                If dicDecodedText.ContainsKey(sText) Then
                    sText = dicDecodedText(sText)
                ElseIf PrefetchDecode AndAlso PrefetchEncryptedDecode Then
                    dicDecodedText.Add(sText, Crypt.DecryptBase642String(sText.Substring(5), sCryptPass, sKeyfile, True, sHash1 & sHash4 & sGuid & sControlName, nRounds, False))
                    sText = dicDecodedText(sText)
                Else
                    sText = Crypt.DecryptBase642String(sText.Substring(5), sCryptPass, sKeyfile, True, sHash1 & sHash4 & sGuid & sControlName, nRounds, False)
                End If
                If sText.StartsWith("{\rtf1") Then
                    If bRtf Then
                        Return sText
                    End If
                    rtbText.Rtf = sText
                    Return rtbText.Text
                End If
            Else
                Try
                    Dim sDecoded As String = ""
                    If PrefetchDecode Then
                        If dicDecodedText.ContainsKey(sText) Then
                            sDecoded = dicDecodedText(sText)
                        Else
                            sDecoded = DecodeLZMA(sText)
                            dicDecodedText.Add(sText, sDecoded)
                        End If
                    Else
                        sDecoded = DecodeLZMA(sText)
                    End If
                    If sDecoded.StartsWith("{\rtf1") Then
                        If bRtf Then
                            Return sDecoded
                        End If
                        rtbText.Rtf = sDecoded
                        Return rtbText.Text
                    End If
                Catch ex As Exception
                End Try
            End If
        End Using
        Return sText
    End Function

    ''' <summary>
    ''' Encryption takes priority: non-empty text is encrypted and marked H5sIA. Otherwise, text of
    ''' up to 255 characters is kept unchanged, and empty text comes back as "". sText must not be
    ''' Nothing, because its Length is read.
    ''' </summary>
    Public Function CompressLongText(ByVal sText As String, ByVal sControlName As String, ByVal bNeedsEncription As Boolean) As String
        If bNeedsEncription AndAlso Not String.IsNullOrEmpty(sText) Then
            sText = Crypt.EncryptString2Base64(sText, sCryptPass, sKeyfile, True, sHash1 & sHash4 & ActualGuid & sControlName, nRounds, False)
            sText = "H5sIA" & sText
        ElseIf sText.Length > 255 Then
            ' Above 2048 characters only LZMA is tried, and its output is kept only if it is
            ' shorter than the input.
            If sText.Length > 2048 Then
                Dim sLzma As String = EncodeLZMA(sText)
                If sLzma.Length < sText.Length Then
                    Return sLzma
                End If
            Else
                ' For 256 to 2048 characters both encodings are tried and the shorter one wins,
                ' with ties going to GZip. For a 1000-character text: LZMA 600 and GZip 640
                ' returns LZMA; LZMA 1200 and GZip 900 returns GZip; both at 1000 or more returns
                ' the original.
                Dim sLzma As String = EncodeLZMA(sText)
                Dim sGZip As String
                Dim aCompressed() As Byte = Crypt.CompressString(sText, False)
                sGZip = Crypt.Base64EncodeBinary(aCompressed)
                If sLzma.Length < sText.Length OrElse sGZip.Length < sText.Length Then
                    If sLzma.Length < sGZip.Length Then
                        Return sLzma
                    End If
                    Return sGZip
                End If
            End If
        End If
        Return sText
    End Function

    ''' <summary>
    ''' Used when a control is renamed: it rewrites that control's encrypted stored values, because
    ''' the control name is part of the key text. It returns True if any UPDATE reported an error,
    ''' and each error text is appended to sInternError.
    ''' </summary>
    Private Function RecryptLongText(ByVal sControlName As String, ByVal sOldControlName As String) As Boolean
        Dim bError As Boolean = False
        ' Selects the group id and long value of every non-empty row of this report stored under
        ' the old name; the brackets quote the NAME column.
        Dim sSql As String = "SELECT GROUP_ID, REPORT_LONG_VALUE FROM REPORT WHERE REPORT_LONG_VALUE <> '' AND REPORT = '" & QuoteSqlValue(Me.Report) & "' AND [NAME] = '" & QuoteSqlValue(sOldControlName) & "' "
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            sSql = "SELECT GROUP_ID, REPORT_LONG_VALUE FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT_LONG_VALUE <> '' AND REPORT = '" & QuoteSqlValue(Me.Report) & "' AND [NAME] = '" & QuoteSqlValue(sOldControlName) & "' "
        End If

        Using dbRecrypt As New Database(tConnection, "")
            dbRecrypt.SqlDataSet(sSql)
            If dbRecrypt.DataRowCount() > 0 Then
                Dim aRow() As String = Nothing
                For nRow As Integer = 0 To dbRecrypt.DataRowCount() - 1
                    dbRecrypt.GetDataRow(aRow, nRow)
                    ' aRow(0) is GROUP_ID and aRow(1) the value, in SELECT order. Only H5sIA rows
                    ' are rewritten, so other rows keep the old NAME here. Decryption uses the old
                    ' name and re-encryption through CompressLongText uses the new name, with
                    ' ActualGuid in both.
                    If aRow(1).StartsWith("H5sIA") Then
                        Dim sValue As String = aRow(1).Substring(5)
                        sValue = Crypt.DecryptBase642String(sValue, sCryptPass, sKeyfile, True, sHash1 & sHash4 & ActualGuid & sOldControlName, nRounds, False)
                        sValue = CompressLongText(sValue, sControlName, True)

                        Dim sError As String = ""
                        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                            ' Matching on the row's GROUP_ID makes each UPDATE touch only the row
                            ' just decrypted, together with its new name and value.
                            sError = dbRecrypt.ExecuteSql("UPDATE " & ReportDatabaseSchema & ".REPORT SET [NAME] = '" & QuoteSqlValue(sControlName) & "', REPORT_LONG_VALUE = '" & QuoteSqlValue(sValue) & "' WHERE REPORT = '" & QuoteSqlValue(Me.Report) & "' AND [NAME] = '" & QuoteSqlValue(sOldControlName) & "' AND GROUP_ID = '" & QuoteSqlValue(aRow(0)) & "' ")
                        Else
                            sError = dbRecrypt.ExecuteSql("UPDATE REPORT SET [NAME] = '" & QuoteSqlValue(sControlName) & "', REPORT_LONG_VALUE = '" & QuoteSqlValue(sValue) & "' WHERE REPORT = '" & QuoteSqlValue(Me.Report) & "' AND [NAME] = '" & QuoteSqlValue(sOldControlName) & "' AND GROUP_ID = '" & QuoteSqlValue(aRow(0)) & "' ")
                        End If
                        If Not String.IsNullOrWhiteSpace(sError) Then
                            sInternError &= sError
                            bError = True
                        End If
                    End If
                Next
            End If
        End Using
        Return bError
    End Function

#End Region ' Methods

End Class
