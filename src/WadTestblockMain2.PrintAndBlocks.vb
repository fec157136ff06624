' Builds a print preview of the current test block and offers to export the same layout as a text
' file, and also provides database helpers for test-substance ids and block versions. Every helper
' that puts a block id or number into SQL first passes it through TryGetSqlInteger, so only a
' normalised integer reaches the statement. Each helper opens its own Database on tConnection,
' which is disposed when the helper returns. GetNextDkgBlockId derives the next version id from
' the highest stored blockid, ExistBlockChangeThisDay compares neighbouring versions with today's
' date, and DeactivateTestBlock ends a version by setting block_to to today. All methods depend on
' the control's shared tConnection, oOptions and oLanguage.
Partial Public Class WadTestblockMain2
    Inherits System.Windows.Forms.UserControl

#Region "Print"

    ''' <summary>
    ''' Builds the preview from one reusable descriptor, tPrint.tDocument, which is reconfigured and
    ''' passed again for each section. Any setting not overwritten stays from the previous section.
    ''' After the preview is set up, a save dialog is shown, and if the user accepts, the same
    ''' assembled document is written as text.
    ''' </summary>
    Private Function PrintBlock() As Boolean
        '-------------------------------------------------------------------------------
        ' Druck
        '-------------------------------------------------------------------------------
        ' Datum:        19.05.2006
        ' Beschreibung: Druck
        '-------------------------------------------------------------------------------
        Using tPrint As New DocumentPrinting(nStyle)
            tPrint.Preview = True                           ' als Vorschau
            tPrint.tDocument.bHeader = True                 ' Page-Header
            tPrint.tDocument.bBorder = True                 ' Border
            tPrint.tDocument.oFont = New Font(Font.FontFamily, 8.25F)
            tPrint.PreviewWindowState = FormWindowState.Maximized
            tPrint.DocumentName = oLanguage.CT("Testblock") ' Dokumentbezeichnung
            tPrint.PrintDocumentName = True                 ' Dokumentbezeichnung drucken
            tPrint.PrintPageNumber = True                   ' Seitennummer drucken
            tPrint.PrintPrintingDate = True                 ' Druckdatum drucken
            tPrint.PrintBorder = False
            tPrint.BaseFont = New Font(Font.FontFamily, 8.25F)
            ' The option takes effect only when the key exists and converts to True. It then
            ' replaces the normal page number with the simple form.
            If oOptions.ContainsKey("PrintSimplePageNumber") AndAlso CBool(oOptions("PrintSimplePageNumber")) = True Then
                tPrint.PrintPageNumber = False
                tPrint.PrintSimplePageNumber = True
            End If

            '*****************************************************************************
            ' Header 2
            '*****************************************************************************
            Dim sHeader2 As String = GetHeader()
            ' The header section and its spacer lines are added only when GetHeader returns
            ' non-blank text.
            If (Not String.IsNullOrWhiteSpace(sHeader2)) Then
                '-------------------------------------------------------------------------------
                tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
                tPrint.tDocument.oData = sHeader2
                ' The same text descriptor is registered with both AddHeader and AddHeader2.
                tPrint.AddHeader(tPrint.tDocument)

                tPrint.AddHeader2(tPrint.tDocument)
                '-------------------------------------------------------------------------------
                tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
                ' Three lines that each hold a single space, used as vertical spacing under the
                ' header text.
                tPrint.tDocument.oData = " " & Environment.NewLine & " " & Environment.NewLine & " "
                tPrint.AddHeader(tPrint.tDocument)

                tPrint.AddHeader2(tPrint.tDocument)
                '-------------------------------------------------------------------------------
            End If

            ' Print Testelement
            '*****************************************************************************
            Dim sPrintText(1) As String
            ' Each row is a two-element array holding a translated label and the matching
            ' control's text.
            tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
            sPrintText(0) = oLanguage.CT("Block-Nr.:")
            sPrintText(1) = dfBlock.Text
            ' Clone gives each AddDocument call its own array, so refilling sPrintText for the
            ' next row does not change rows already added.
            tPrint.tDocument.oData = sPrintText.Clone()
            ' The label column is right-aligned with width 15 and the value column is left-aligned
            ' with width 40. These settings carry over unchanged to the next three rows.
            tPrint.tDocument.sColumnAlignments = "r,l"
            tPrint.tDocument.sColumnWidths = "15,40"
            tPrint.tDocument.sColumnVisibles = "v,v"
            tPrint.tDocument.sFontStyles = "r,r"
            tPrint.AddDocument(tPrint.tDocument)
            sPrintText(0) = oLanguage.CT("Blockbezeichnung:")
            sPrintText(1) = dfBlockdef.Text
            tPrint.tDocument.oData = sPrintText.Clone()
            tPrint.AddDocument(tPrint.tDocument)
            sPrintText(0) = oLanguage.CT("Kontaktstoffart:")
            sPrintText(1) = coContact.Text
            tPrint.tDocument.oData = sPrintText.Clone()
            tPrint.AddDocument(tPrint.tDocument)
            sPrintText(0) = oLanguage.CT("Testart:")
            sPrintText(1) = coTestart.Text
            tPrint.tDocument.oData = sPrintText.Clone()
            tPrint.AddDocument(tPrint.tDocument)
            ' Two space-only lines separate the label rows from the grid. The column settings from
            ' the rows above are still set on the descriptor.
            tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
            tPrint.tDocument.oData = " " & Environment.NewLine & " "
            tPrint.AddDocument(tPrint.tDocument)
            tPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
            tPrint.tDocument.oData = tblBlock
            ' There are thirteen column specs for tblBlock. Only columns 0, 1, 3, 6 and 7 are
            ' visible, with widths 4, 15, 6, 6 and 2. Every column marked h has width 0.
            tPrint.tDocument.sColumnAlignments = "r,l,l,r,l,l,r,r,r,r,r,r,r"
            tPrint.tDocument.sColumnWidths = "4,15,0,6,0,0,6,2,0,0,0,0,0"
            tPrint.tDocument.sColumnVisibles = "v,v,h,v,h,h,v,v,h,h,h,h,h"
            tPrint.AddDocument(tPrint.tDocument)

            ' Export als Textdatei
            '*****************************************************************************
            Using oSaveFileDialog As New SaveFileDialog()
                oSaveFileDialog.Title = oLanguage.CT("Block exportieren")
                ' The starting folder is the trimmed TextFileName option value if present,
                ' otherwise the connection's error-log path if not blank, otherwise the base
                ' directory.
                If oOptions.ContainsKey("TextFileName") Then
                    oSaveFileDialog.InitialDirectory = oOptions("TextFileName").ToString().Trim()
                ElseIf Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                    oSaveFileDialog.InitialDirectory = tConnection.sErrorLogPath
                Else
                    oSaveFileDialog.InitialDirectory = Directorys.GetBaseDirectory()
                End If
                ' The suggested name comes from coBlock's text, with characters that are invalid
                ' in file names removed.
                oSaveFileDialog.FileName = Files.FilenameRemoveWrongChar(coBlock.Text, "")
                oSaveFileDialog.Filter = oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
                If oSaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    ' Renders the same document assembled for the preview as plain text.
                    Dim sText As String = tPrint.PrintToText().ToString()
                    Using tReadWrite As New ReadWrite()
                        Try
                            ' TextFileAppend chooses between appending and overwriting. If reading
                            ' or converting the option throws, or the append itself throws, the
                            ' Catch overwrites the file instead.
                            If CBool(oOptions("TextFileAppend")) Then
                                tReadWrite.AppendStringToFile(oSaveFileDialog.FileName, sText)
                            Else
                                tReadWrite.WriteToFile(oSaveFileDialog.FileName, sText)
                            End If
                        Catch
                            tReadWrite.WriteToFile(oSaveFileDialog.FileName, sText)
                        End Try
                    End Using
                    ' The written file is opened in the editor only after a successful OK in the
                    ' dialog.
                    OpenEditor(oSaveFileDialog.FileName)
                End If
            End Using
        End Using
        ' Returns True whether or not the export dialog was confirmed.
        Return True
    End Function

#End Region

#Region "Neue Testsubstanz"

    ''' <summary>
    ''' Returns the highest tblTestsubst id plus one, for example "42" when the maximum is 41. An
    ''' empty first field gives "1". A value that CInt cannot convert leaves the result as "".
    ''' </summary>
    Private Function GetNextTestsubstanceId() As String
        '-------------------------------------------------------------------------------
        ' GetNextTestsubstanceId
        '-------------------------------------------------------------------------------
        ' Datum:        08.11.2005
        ' Beschreibung: Nächste Element-ID
        '-------------------------------------------------------------------------------
        GetNextTestsubstanceId = ""
        ' The increment happens in the query, so the result reflects the table at call time and
        ' nothing is reserved.
        Dim sSQL As String = "SELECT max(testsubstid) +1 FROM tblTestsubst "
        Dim sDataRow As String() = Nothing
        Using tData As New Database(tConnection, "tblTestsubst")
            '-------------------------------------------------------------------------------
            tData.SqlDataSet(sSQL)
            tData.GetDataRow(sDataRow, 0)
            If sDataRow(0).Length > 0 Then
                Try
                    GetNextTestsubstanceId = CInt(sDataRow(0)).ToString()
                Catch
                End Try
            Else
                GetNextTestsubstanceId = "1"
            End If
            '-------------------------------------------------------------------------------
        End Using
    End Function

#End Region

#Region "Block bereits vorhanden"

    ''' <summary>
    ''' Parses with integer style, which allows surrounding whitespace and a leading sign, using the
    ''' invariant culture, then rewrites the number canonically. For example, " 0012 " becomes "12"
    ''' and "-5" stays "-5". "12a" fails and sets sSqlValue to "".
    ''' </summary>
    Private Shared Function TryGetSqlInteger(ByVal sValue As String, ByRef sSqlValue As String) As Boolean
        Dim nValue As Long
        If Long.TryParse(sValue, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, nValue) Then
            sSqlValue = nValue.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Return True
        End If
        sSqlValue = ""
        Return False
    End Function

    ''' <summary>
    ''' Non-integer input returns False without querying.
    ''' </summary>
    Private Function ExistBlock(ByVal sBlockId As String) As Boolean
        '-------------------------------------------------------------------------------
        ' ExistBlock
        '-------------------------------------------------------------------------------
        ' Datum:        13.05.2006
        '-------------------------------------------------------------------------------
        Dim sDataRow As String() = Nothing
        Dim sSqlBlockId As String = ""
        If Not TryGetSqlInteger(sBlockId, sSqlBlockId) Then
            Return False
        End If
        Dim sSQL As String = "SELECT blockid FROM tblBlock WHERE blockid = " & sSqlBlockId & " "

        Using tData As New Database(tConnection, "tblBlock")
            tData.SqlDataSet(sSQL)
            If tData.DataRowCount() > 0 Then
                tData.GetDataRow(sDataRow, 0)
                ' The match uses the caller's original text, not the normalised value. So "0012"
                ' finds the row but fails this check if the row comes back as "12".
                If sDataRow(0) = sBlockId Then
                    Try
                        Return True
                    Catch
                    End Try
                End If
            End If
        End Using
        Return False
    End Function

    ''' <summary>
    ''' Returns True if the version just before sBlockId has block_to equal to today, or if sBlockId
    ''' itself has block_from equal to today. Both values are compared as ISO date strings.
    ''' </summary>
    Private Function ExistBlockChangeThisDay(ByVal sBlockId As String) As Boolean
        '-------------------------------------------------------------------------------
        ' ExistBlockChangeThisDay
        '-------------------------------------------------------------------------------
        ' Datum:        10.01.2010
        ' Beschreibung: Testet, ob heute bereits Block angelegt / geändert wurde
        '               in diesem Fall wird die block_to belassen und block_from angepasst
        '-------------------------------------------------------------------------------
        ' Wenn der block in der version von heute bereits geändert wurde so kann
        ' die block_to der vorgängerversion belassen werden

        ' vorherige version testen
        Try
            ' Moves to the previous version id, for example 123000005 becomes 123000004. If CLng
            ' fails, the text is left as is and the integer check below decides.
            sBlockId = (CLng(sBlockId) - 1).ToString()
        Catch

        End Try
        Dim sDataRow As String() = Nothing
        Dim sSqlBlockId As String = ""
        If Not TryGetSqlInteger(sBlockId, sSqlBlockId) Then
            Return False
        End If
        Dim sSQL As String = "SELECT block_to, block_from FROM tblBlock WHERE blockid = " & sSqlBlockId & " "
        Using tData As New Database(tConnection, "tblBlock")
            tData.SqlDataSet(sSQL)
            If tData.DataRowCount() > 0 Then
                tData.GetDataRow(sDataRow, 0)
                ' blockto ist identisch mit timestamp
                If DateAndTime.String2ISODate(sDataRow(0)) = DateAndTime.Date2ISODate(Date.Now) Then
                    Try
                        Return True
                    Catch
                    End Try
                End If
            End If

            'Nachfolgende Version testen
            Try
                ' Adding one undoes the decrement above, so this tests the original id, not the
                ' one after it. For example, 123000004 goes back to 123000005.
                sBlockId = (CLng(sBlockId) + 1).ToString()
            Catch

            End Try

            If Not TryGetSqlInteger(sBlockId, sSqlBlockId) Then
                Return False
            End If
            sSQL = "SELECT block_from FROM tblBlock WHERE blockid = " & sSqlBlockId & " "
            sDataRow = Nothing
            ' The row and the dataset are cleared so the second query on the same tData starts
            ' empty.
            tData.ClearDataSet()
            tData.SqlDataSet(sSQL)
            If tData.DataRowCount() > 0 Then
                tData.GetDataRow(sDataRow, 0)
                ' Timestamp ist identisch mit blockto
                If DateAndTime.String2ISODate(sDataRow(0)) = DateAndTime.Date2ISODate(Date.Now) Then
                    Return True
                End If
            End If
        End Using

        Return False
    End Function

#End Region

#Region "Neuen Block anlegen"

    ''' <summary>
    ''' The block id is the block number followed by a six-digit version. For blocknr "123" with a
    ''' stored maximum of 123000004, the result is "123000005". With no row or a blank maximum, it
    ''' is "123000001".
    ''' </summary>
    Private Function GetNextDkgBlockId(ByVal sBlockNr As String) As String
        '-------------------------------------------------------------------------------
        ' GetNextDkgBlockId
        '-------------------------------------------------------------------------------
        ' Datum:        17.05.2006
        ' Beschreibung: Die BlockId soll folgendermaßen zusammengesetzt sein:
        '               BlocknummerBlockversion
        '               Die Blocknummer besteht aus 6 Ziffern
        '               Die Version besteht aus 6 Ziffern
        '-------------------------------------------------------------------------------
        Dim sDataRow As String() = Nothing
        Dim sSqlBlockNr As String = ""
        If Not TryGetSqlInteger(sBlockNr, sSqlBlockNr) Then
            ' An unparsable number skips the query and still gets version 000001 appended to the
            ' original text.
            Return sBlockNr & "000001"
        End If
        Dim sSql As String = "SELECT MAX(blockid) FROM tblBlock WHERE blocknr = " & sSqlBlockNr & " "
        Using tData As New Database(tConnection, "tblBlock")
            tData.SqlDataSet(sSql)
            If tData.DataRowCount > 0 Then
                tData.GetDataRow(sDataRow, 0)
                If sDataRow(0).Trim.Length = 0 Then
                    Return sBlockNr & "000001"
                Else
                    ' The increment is applied to the whole stored id, so the block-number part
                    ' comes from the database value, and any leading zeros are dropped by CLng.
                    Return (CLng(sDataRow(0)) + 1).ToString()
                End If
            End If
        End Using
        Return sBlockNr & "000001"
    End Function

#End Region

#Region "Block löschen"

    ''' <summary>
    ''' Ends a version by setting its block_to to today's date. Returns True only when ExecuteSql
    ''' reports no error text. Otherwise it shows the error and returns False.
    ''' </summary>
    Private Function DeactivateTestBlock(ByVal sBlockId As String) As Boolean
        '-------------------------------------------------------------------------------
        ' DeactivateTestBlock
        '-------------------------------------------------------------------------------
        ' Datum:        27.05.2006
        '-------------------------------------------------------------------------------
        Dim sSqlBlockId As String = ""
        If Not TryGetSqlInteger(sBlockId, sSqlBlockId) Then
            Return False
        End If
        Using tData As New Database(tConnection, "tblBlock")
            '-------------------------------------------------------------------------------
            Dim sSqlUpdate As String = "UPDATE tblBlock SET block_to = "
            ' SQLDateString turns today's ISO date into the date literal tData expects.
            sSqlUpdate &= tData.SQLDateString(DateAndTime.Date2ISODate(Date.Now))
            sSqlUpdate &= " WHERE blockid = " & sSqlBlockId & " "

            ' Loggen
            '-------------------------------------------------------------------------------
            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                Dim sDataValue As String = ""
                ' The current block_to is read before the update runs, so the log pairs the
                ' statement with the value it replaces.
                tData.SqlDataSet("SELECT block_to FROM tblBlock WHERE blockid = " & sSqlBlockId & " ")
                tData.GetDataRow(sDataValue, 0)
                oLogging.WriteLog(sSqlUpdate, sDataValue)
            End If
            '-------------------------------------------------------------------------------

            ' Update durchführen
            '-------------------------------------------------------------------------------
            Dim sMessage As String = tData.ExecuteSql(sSqlUpdate)
            ' A blank message from ExecuteSql means success. Any other text is the database error
            ' that is shown to the user.
            If String.IsNullOrWhiteSpace(sMessage) Then
                Return True
            Else
                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Ändern der Daten aufgetreten!") _
                    & Environment.NewLine & sMessage, oLanguage.CT("Datenbankfehler"), _
                    MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            '-------------------------------------------------------------------------------
        End Using
        Return False
    End Function

#End Region

End Class
