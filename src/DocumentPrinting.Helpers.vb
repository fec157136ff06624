' Helpers for a partial printing class that lays out documents on a GDI+ Graphics surface, copies
' each drawing onto a PdfSharp XGraphics surface when bPdf is set, and exports content into a
' DataSet. PrintXsdXml turns the current body item (tActualObject) or header/footer item
' (tActualHFObject) into a DataTable and adds a copy to the caller's DataSet. The Generate methods
' word-wrap text into lstRTFLines or lstRTFLinesHF against nMaxX, and the Size methods derive the
' scale factors nFactor or nFactorHF from column widths; both reset the shared row counters
' nActualRow or nActualHFRow. ShortText and the Fill methods cut and pad cell text, using measured
' widths or character counts, while the drawing helpers read the shared layout fields nMinX, nMaxX
' and nActualY.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Text
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class DocumentPrinting
    Implements IDisposable


#Region "Print XML"

    ''' <summary>
    ''' Chooses the body or the header/footer item, turns its content into one DataTable and adds a
    ''' copy to dbDocument. If Add throws for any reason, such as a duplicate name, the table is
    ''' renamed with a numeric suffix starting at 2 and the Add is tried again. For example, if
    ''' "Text" and "Text2" already exist, the table goes in as "Text3". A kind of item that no Case
    ''' handles adds nothing.
    ''' </summary>
    Private Sub PrintXsdXml(ByRef dbDocument As DataSet, Optional eDocumentType As PrintType = PrintType.Document)
        Dim tDocument As Document

        ' PrintType.Header selects the header/footer item. PrintType.Document selects the body
        ' item.
        Select Case eDocumentType
            Case PrintType.Document
                tDocument = tActualObject
            Case PrintType.Header
                tDocument = tActualHFObject
        End Select

        Select Case tDocument.nDocumentType
            ' Plain text becomes a table with one column ("Column0") and one row. A non-empty
            ' sXmlName, trimmed, replaces the default table name.
            Case Document.DocumentType.Text, Document.DocumentType.SimpleText
                Dim sText(0) As String
                sText(0) = CStr(tDocument.oData)

                Dim sTextTable As String
                If String.IsNullOrEmpty(tDocument.sXmlName) Then
                    sTextTable = "Text"
                Else
                    sTextTable = tDocument.sXmlName.Trim
                End If

                Dim dbTable As DataTable = ArrayToDataTable(sText, sTextTable)
                Dim nName As Integer = 2
                Dim sError As String = ""
                Do
                    Try
                        ' A copy is added so that dbTable never belongs to dbDocument. That leaves
                        ' it free to be renamed and offered again on the next pass.
                        dbDocument.Tables.Add(dbTable.Copy)
                        sError = ""
                    Catch ex As Exception
                        sError = ex.ToString
                        dbTable.TableName = sTextTable & nName.ToString
                        nName = nName + 1
                        ' The limit ends the loop with nothing added. When the attempt named with
                        ' suffix 999 fails, the table is renamed to suffix 1000 and nName reaches
                        ' 1001, which clears sError before that name is tried.
                        If nName > 1000 Then
                            sError = ""
                        End If
                    End Try
                Loop Until String.IsNullOrEmpty(sError)

            ' The RTF is loaded into the shared dfData box only to extract its plain Text. This
            ' replaces whatever dfData held before, and GenerateRtfText reads from the same box.
            Case Document.DocumentType.RTF
                Dim sText(0) As String

                dfData.Rtf = CStr(tDocument.oData)
                sText(0) = dfData.Text

                Dim sRTFTable As String
                If String.IsNullOrEmpty(tDocument.sXmlName) Then
                    sRTFTable = "RTF"
                Else
                    sRTFTable = tDocument.sXmlName.Trim
                End If

                Dim dbTable As DataTable = ArrayToDataTable(sText, sRTFTable)
                Dim nName As Integer = 2
                Dim sError As String = ""
                Do
                    Try
                        dbDocument.Tables.Add(dbTable.Copy)
                        sError = ""
                    Catch ex As Exception
                        sError = ex.ToString
                        dbTable.TableName = sRTFTable & nName.ToString
                        nName = nName + 1
                        If nName > 1000 Then
                            sError = ""
                        End If
                    End Try
                Loop Until String.IsNullOrEmpty(sError)

            ' oData is read as a CheckState value. Checked, Indeterminate and Unchecked map to
            ' "true", "null" and "false". Any other value leaves the element Nothing.
            Case Document.DocumentType.CheckBox
                Dim sText(0) As String
                Select Case CInt(tDocument.oData)
                    Case CheckState.Checked
                        sText(0) = "true"
                    Case CheckState.Indeterminate
                        sText(0) = "null"
                    Case CheckState.Unchecked
                        sText(0) = "false"
                End Select

                Dim sCheckBoxTable As String
                If String.IsNullOrEmpty(tDocument.sXmlName) Then
                    sCheckBoxTable = "CheckBox"
                Else
                    sCheckBoxTable = tDocument.sXmlName.Trim
                End If

                Dim dbTable As DataTable = ArrayToDataTable(sText, sCheckBoxTable)
                Dim nName As Integer = 2
                Dim sError As String = ""
                Do
                    Try
                        dbDocument.Tables.Add(dbTable.Copy)
                        sError = ""
                    Catch ex As Exception
                        sError = ex.ToString
                        dbTable.TableName = sCheckBoxTable & nName.ToString
                        nName = nName + 1
                        If nName > 1000 Then
                            sError = ""
                        End If
                    End Try
                Loop Until String.IsNullOrEmpty(sError)

            ' Only Checked and Unchecked are mapped here. Any other value, Indeterminate included,
            ' leaves the element Nothing.
            Case Document.DocumentType.RadioButton
                Dim sText(0) As String
                Select Case CInt(tDocument.oData)
                    Case CheckState.Checked
                        sText(0) = "true"
                    Case CheckState.Unchecked
                        sText(0) = "false"
                End Select

                Dim sRadioButtonTable As String
                If String.IsNullOrEmpty(tDocument.sXmlName) Then
                    sRadioButtonTable = "RadioButton"
                Else
                    sRadioButtonTable = tDocument.sXmlName.Trim
                End If

                Dim dbTable As DataTable = ArrayToDataTable(sText, sRadioButtonTable)
                Dim nName As Integer = 2
                Dim sError As String = ""
                Do
                    Try
                        dbDocument.Tables.Add(dbTable.Copy)
                        sError = ""
                    Catch ex As Exception
                        sError = ex.ToString
                        dbTable.TableName = sRadioButtonTable & nName.ToString
                        nName = nName + 1
                        If nName > 1000 Then
                            sError = ""
                        End If
                    End Try
                Loop Until String.IsNullOrEmpty(sError)

            ' Only a grid whose DataSource is itself a DataTable is exported. TryCast yields
            ' Nothing for any other kind of source.
            Case Document.DocumentType.DataGridView
                Dim tabletoprint As DataTable = TryCast(DirectCast(tDocument.oData, DataGridView).DataSource, DataTable)

                    Dim nName As Integer = 2
                    Dim sError As String = ""
                    Dim sTableName = ""
                    If tabletoprint IsNot Nothing Then
                        sTableName = tabletoprint.TableName
                    End If
                    ' sXmlName is appended after a space to the grid's own table name, and the
                    ' bound source table itself is renamed. The change therefore stays on the
                    ' grid's data after the export. The empty Catch absorbs a rename that clashes
                    ' with a table in the source's own DataSet.
                    If Not String.IsNullOrWhiteSpace(tDocument.sXmlName) Then
                        sTableName = sTableName & " " & tDocument.sXmlName.Trim
                        Try
                            tabletoprint.TableName = sTableName
                        Catch
                        End Try
                    End If
                    Do
                        Try
                            dbDocument.Tables.Add(tabletoprint.Copy)
                            sError = ""
                        Catch ex As Exception
                            sError = ex.ToString

                            Try
                                ' Retries also rename the source table in place, so a suffixed
                                ' name such as "Orders Items2" remains on it afterwards.
                                tabletoprint.TableName = sTableName & nName.ToString
                            Catch
                            End Try

                            nName = nName + 1
                            If nName > 1000 Then
                                sError = ""
                            End If
                        End Try
                    Loop Until String.IsNullOrEmpty(sError)

            ' Only the first table of the DataSet is exported. If the DataSet has no tables, the
            ' Catch leaves sTableName empty.
            Case Document.DocumentType.DataSet
                Dim nName As Integer = 2
                Dim sError As String = ""
                Dim sTableName = ""
                Try
                    sTableName = CType(tDocument.oData, DataSet).Tables(0).TableName
                Catch
                End Try
                If Not String.IsNullOrWhiteSpace(tDocument.sXmlName) Then
                    sTableName = sTableName & " " & tDocument.sXmlName.Trim
                    Try
                        CType(tDocument.oData, DataSet).Tables(0).TableName = sTableName
                    Catch
                    End Try
                End If
                Do
                    Try
                        dbDocument.Tables.Add(CType(tDocument.oData, DataSet).Tables(0).Copy)
                        sError = ""
                    Catch ex As Exception
                        sError = ex.ToString

                        Try
                            CType(tDocument.oData, DataSet).Tables(0).TableName = sTableName & nName.ToString
                        Catch
                        End Try

                        nName = nName + 1
                        If nName > 1000 Then
                            sError = ""
                        End If
                    End Try
                Loop Until String.IsNullOrEmpty(sError)

            ' oData must be a String array. Each element becomes one column of a single-row table.
            Case Document.DocumentType.Array
                Dim sTableName As String
                If String.IsNullOrEmpty(tDocument.sXmlName) Then
                    sTableName = "Array"
                Else
                    sTableName = tDocument.sXmlName.Trim
                End If

                Dim dbTable As DataTable = ArrayToDataTable(CType(tDocument.oData, String()), sTableName)
                Dim nName As Integer = 2
                Dim sError As String = ""
                Do
                    Try
                        dbDocument.Tables.Add(dbTable.Copy)
                        sError = ""
                    Catch ex As Exception
                        sError = ex.ToString
                        dbTable.TableName = sTableName & nName.ToString
                        nName = nName + 1
                        If nName > 1000 Then
                            sError = ""
                        End If
                    End Try
                Loop Until String.IsNullOrEmpty(sError)

        End Select
    End Sub

    ''' <summary>
    ''' Builds a table with one column per array element and exactly one row holding the elements.
    ''' Column names come from the comma list in sColumnNames, and any missing names are filled in
    ''' as "Column" plus the index. For example, three elements with "A,B" give the columns A, B and
    ''' Column2. Extra names are ignored, and a blank sName becomes "Table". Duplicate column names
    ''' make Columns.Add throw to the caller, because that call sits outside the Try.
    ''' </summary>
    Private Shared Function ArrayToDataTable(ByVal asTable() As String, ByVal sName As String, Optional sColumnNames As String = "") As DataTable
        If String.IsNullOrWhiteSpace(sName) Then
            sName = "Table"
        End If

        Dim asColumnNames() As String
        If Not String.IsNullOrWhiteSpace(sColumnNames) Then
            asColumnNames = sColumnNames.Split(CChar(","))
            If asTable.Length > asColumnNames.Length Then
                Dim nNames As Integer = asColumnNames.Length
                ReDim Preserve asColumnNames(asTable.Length - 1)

                For nLoop = nNames To asTable.Length - 1
                    asColumnNames(nLoop) = "Column" & nLoop.ToString
                Next
            End If
        Else
            ' With no name list, the columns are named Column0 through ColumnN-1. An empty array
            ' gives a table with no columns.
            ReDim asColumnNames(asTable.Length - 1)
            For nLoop = 0 To asTable.Length - 1
                asColumnNames(nLoop) = "Column" & nLoop.ToString
            Next
        End If

        Using dbArrayTable As DataTable = New DataTable(sName)

            For Loop1 As Integer = 0 To asTable.Length - 1
                Dim dbColumn1 As DataColumn = New DataColumn(asColumnNames(Loop1))
                dbArrayTable.Columns.Add(dbColumn1)
            Next

            Try
                Dim dbRow As DataRow = dbArrayTable.NewRow
                ' The number of columns always equals the array length, so the ItemArray count
                ' matches the columns.
                dbRow.ItemArray = asTable
                dbArrayTable.Rows.Add(dbRow)
                Return dbArrayTable
            Catch ex As Exception
            End Try
        End Using

        ' This is reached only when creating or adding the row threw.
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the x position for centred text. With nMinX 50, nMaxX 750 and a measured width of
    ''' 100, the result is (750 + 50 - 100) / 2 = 350.
    ''' </summary>
    Private Function PrintCenter(ByRef sText As String, ByRef oFont As Font, ByRef oGraphics As Graphics) As Single
        Return (nMaxX + nMinX - oGraphics.MeasureString(sText, oFont).Width) / 2
    End Function

    ''' <summary>
    ''' Returns the x position that makes the text end at nMinX + nMaxX, the same right end that
    ''' PrintLine draws to. With 50, 750 and a width of 100, the result is 700.
    ''' </summary>
    Private Function PrintRight(ByRef sText As String, ByRef oFont As Font, ByRef oGraphics As Graphics) As Single
        Return nMaxX + nMinX - oGraphics.MeasureString(sText, oFont).Width
    End Function

    ''' <summary>
    ''' Trims the text and, if its measured width exceeds nWidth, cuts characters from the end and
    ''' appends "..". A Nothing text becomes an empty string. If nWidth is zero or less, or
    ''' DisableShortText is set, the text is only trimmed.
    ''' </summary>
    Private Function ShortText(sText As String, nWidth As Integer, ByRef oFont As Font, ByRef oGraphics As Graphics) As String
        If sText Is Nothing Then
            sText = ""
        End If
        sText = sText.Trim

        If Not DisableShortText Then
            If oGraphics.MeasureString(sText, oFont).Width > nWidth And nWidth > 0 Then
                ' Every pass measures the text again with GDI+, so the cost grows with the number
                ' of characters removed. The loop also stops at one character, even if that still
                ' does not fit.
                Do Until oGraphics.MeasureString(sText & "..", oFont).Width <= nWidth Or sText.Length <= 1
                    sText = sText.Substring(0, sText.Length - 1)
                Loop
                ' One more character is removed after the loop ends, so the result is one
                ' character shorter than the longest text that fit. If the loop stopped at a
                ' single character, the result is just "..".
                sText = sText.Substring(0, sText.Length - 1)
                sText = sText & ".."
            End If
        End If

        Return sText
    End Function

    ''' <summary>
    ''' Draws three short marks from nPrintableAreaHeight: at half the height, at height / 3.5, and
    ''' at height minus height / 2.93. Convert.ToInt32 rounds the last two. The marks lie within the
    ''' band from nMinX / 4 to nMinX - nMinX / 4, and the middle mark reaches nMinX - nMinX / 8.
    ''' </summary>
    Private Sub PrintFoldings(ByRef oGraphics As Graphics)
        Dim nHeight As Single = nPrintableAreaHeight

        ' In landscape the mark positions are x coordinates and the band is vertical. In portrait
        ' the same numbers become y coordinates, and the band runs horizontally in the left
        ' margin.
        If bLandscape Then
            'Querfalzungen
            oGraphics.DrawLine(oSmallBlackPen, nHeight / 2, nMinX / 4, nHeight / 2, nMinX - nMinX / 8)
            ' For nHeight = 1100 the marks sit at 550, 314 and 725; the middle mark reaches nMinX -
            ' nMinX / 8 and is longer than the other two.
            oGraphics.DrawLine(oSmallBlackPen, Convert.ToInt32(nHeight / 3.5), nMinX / 4, Convert.ToInt32(nHeight / 3.5), nMinX - nMinX / 4)
            oGraphics.DrawLine(oSmallBlackPen, nHeight - Convert.ToInt32(nHeight / 2.93), nMinX / 4, nHeight - Convert.ToInt32(nHeight / 2.93), nMinX - nMinX / 4)
        Else
            'Querfalzungen
            oGraphics.DrawLine(oSmallBlackPen, nMinX / 4, nHeight / 2, nMinX - nMinX / 8, nHeight / 2)
            oGraphics.DrawLine(oSmallBlackPen, nMinX / 4, Convert.ToInt32(nHeight / 3.5), nMinX - nMinX / 4, Convert.ToInt32(nHeight / 3.5))
            oGraphics.DrawLine(oSmallBlackPen, nMinX / 4, nHeight - Convert.ToInt32(nHeight / 2.93), nMinX - nMinX / 4, nHeight - Convert.ToInt32(nHeight / 2.93))
        End If
        ' The PDF copy receives the same numeric coordinates unchanged. Each line gets a new
        ' 0.25-wide XPen, because XGraphics needs PdfSharp pens rather than the GDI+
        ' oSmallBlackPen.
        If bPdf Then
            If bLandscape Then
                'Querfalzungen
                oPdfGraphics.DrawLine(New XPen(XColors.Black, 0.25), nHeight / 2, nMinX / 4, nHeight / 2, nMinX - nMinX / 8)
                oPdfGraphics.DrawLine(New XPen(XColors.Black, 0.25), Convert.ToInt32(nHeight / 3.5), nMinX / 4, Convert.ToInt32(nHeight / 3.5), nMinX - nMinX / 4)
                oPdfGraphics.DrawLine(New XPen(XColors.Black, 0.25), nHeight - Convert.ToInt32(nHeight / 2.93), nMinX / 4, nHeight - Convert.ToInt32(nHeight / 2.93), nMinX - nMinX / 4)

            Else
                'Querfalzungen
                oPdfGraphics.DrawLine(New XPen(XColors.Black, 0.25), nMinX / 4, nHeight / 2, nMinX - nMinX / 8, nHeight / 2)
                oPdfGraphics.DrawLine(New XPen(XColors.Black, 0.25), nMinX / 4, Convert.ToInt32(nHeight / 3.5), nMinX - nMinX / 4, Convert.ToInt32(nHeight / 3.5))
                oPdfGraphics.DrawLine(New XPen(XColors.Black, 0.25), nMinX / 4, nHeight - Convert.ToInt32(nHeight / 2.93), nMinX - nMinX / 4, nHeight - Convert.ToInt32(nHeight / 2.93))

            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a rule at the current nActualY from nMinX to nMinX + nMaxX, and mirrors it to the PDF
    ''' when bPdf is set. It does not move nActualY, so the caller must advance it.
    ''' </summary>
    Private Sub PrintLine(ByRef oGraphics As Graphics)
        oGraphics.DrawLine(oSmallBlackPen, nMinX, nActualY, nMinX + nMaxX, nActualY)
        If bPdf Then
            oPdfGraphics.DrawLine(New XPen(XColors.Black, 0.25), nMinX, nActualY, nMinX + nMaxX, nActualY)
        End If
    End Sub

    ''' <summary>
    ''' The plain-text version appends PrintTextChar underscores and a line break. A count of zero
    ''' or less appends only the line break.
    ''' </summary>
    Private Sub PrintLine(ByRef sbDocument As StringBuilder)
        For Loop1 As Integer = 0 To PrintTextChar - 1
            sbDocument.Append("_"c)
        Next
        sbDocument.AppendLine()
    End Sub

    ''' <summary>
    ''' Word-wraps plain text into lstRTFLines. Line breaks are first normalised to LF so that
    ''' dfData.Lines yields one entry per source line. Each line is measured with dfData.Font, and a
    ''' line that fits is kept whole; otherwise words are packed greedily at single spaces. Finally
    ''' nActualRow is set to 1, while the column sizing methods set it to 0.
    ''' </summary>
    Private Sub GenerateText(sText As String, ByRef oGraphics As Graphics)
        lstRTFLines.Clear()

        dfData.Text = sText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        For Each sLine As String In dfData.Lines
            Dim oSize As SizeF
            oSize = oGraphics.MeasureString(sLine, dfData.Font)
            ' SizeF.ToSize truncates the width, so a line measuring 600.9 still fits when nMaxX is
            ' 600.
            If oSize.ToSize.Width <= nMaxX Then
                'Kontrolle bezüglich noch-passt oder nicht
                lstRTFLines.Add(sLine)
            Else
                Dim sTempLine As String = ""
                ' Consecutive spaces yield empty words, and each one adds back a single space. A
                ' word that is wider than nMaxX on its own is never split and overruns the width
                ' on its line.
                For Each sWord As String In sLine.Split(CChar(" "))
                    If Not String.IsNullOrEmpty(sTempLine) Then
                        sWord = " " & sWord
                    End If
                    oSize = oGraphics.MeasureString(sTempLine & sWord, dfData.Font)
                    If oSize.ToSize.Width <= nMaxX Then
                        sTempLine = sTempLine & sWord
                    Else
                        lstRTFLines.Add(sTempLine)
                        ' Removing spaces drops the separator added above, so the new line starts
                        ' with the bare word. For example, if only "one two" fits, then "one two
                        ' three" becomes "one two" followed by "three".
                        sTempLine = sWord.Replace(" ", "")
                    End If
                Next
                If Not String.IsNullOrEmpty(sTempLine) Then
                    lstRTFLines.Add(sTempLine)
                End If
            End If
        Next

        nActualRow = 1
    End Sub

    ''' <summary>
    ''' This is the header/footer twin of GenerateText, writing to dfDataHF, lstRTFLinesHF and
    ''' nActualHFRow. Any change to the wrapping must be made in both methods.
    ''' </summary>
    Private Sub GenerateTextHF(sText As String, ByRef oGraphics As Graphics)
        lstRTFLinesHF.Clear()

        dfDataHF.Text = sText.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        For Each sLine As String In dfDataHF.Lines
            Dim oSize As SizeF
            oSize = oGraphics.MeasureString(sLine, dfDataHF.Font)
            If oSize.ToSize.Width <= nMaxX Then
                'Kontrolle bezüglich noch-passt oder nicht
                lstRTFLinesHF.Add(sLine)
            Else
                Dim sTempLine As String = ""
                For Each sWord As String In sLine.Split(CChar(" "))
                    If Not String.IsNullOrEmpty(sTempLine) Then
                        sWord = " " & sWord
                    End If
                    oSize = oGraphics.MeasureString(sTempLine & sWord, dfDataHF.Font)
                    If oSize.ToSize.Width <= nMaxX Then
                        sTempLine = sTempLine & sWord
                    Else
                        lstRTFLinesHF.Add(sTempLine)
                        sTempLine = sWord.Replace(" ", "")
                    End If
                Next
                If Not String.IsNullOrEmpty(sTempLine) Then
                    lstRTFLinesHF.Add(sTempLine)
                End If
            End If
        Next

        nActualHFRow = 1
    End Sub

    ''' <summary>
    ''' Loads the RTF into dfData and wraps its lines with the same greedy algorithm. If the Rtf
    ''' setter throws, dfData is replaced by a new RichTextBox and the load is tried once more, and
    ''' a second failure goes to the caller. Widths are measured with the control's Font, not with
    ''' the formatting inside the RTF.
    ''' </summary>
    Private Sub GenerateRtfText(ByRef sText As String, ByRef oGraphics As Graphics)
        lstRTFLines.Clear()

        Try
            dfData.Rtf = sText
        Catch
            dfData = New RichTextBox
            dfData.Rtf = sText
        End Try
        For Each sLine As String In dfData.Lines
            Dim oSize As SizeF
            oSize = oGraphics.MeasureString(sLine, dfData.Font)
            If oSize.ToSize.Width <= nMaxX Then
                'Kontrolle bezüglich noch-passt oder nicht
                lstRTFLines.Add(sLine)
            Else
                Dim sTempLine As String = ""
                For Each sWord As String In sLine.Split(CChar(" "))
                    If Not String.IsNullOrEmpty(sTempLine) Then
                        sWord = " " & sWord
                    End If
                    oSize = oGraphics.MeasureString(sTempLine & sWord, dfData.Font)
                    If oSize.ToSize.Width <= nMaxX Then
                        sTempLine = sTempLine & sWord
                    Else
                        lstRTFLines.Add(sTempLine)
                        sTempLine = sWord.Replace(" ", "")
                    End If
                Next
                If Not String.IsNullOrEmpty(sTempLine) Then
                    lstRTFLines.Add(sTempLine)
                End If
            End If
        Next

        nActualRow = 1
    End Sub

    ''' <summary>
    ''' Unlike GenerateRtfText, this has no second attempt, so an Rtf setter exception goes straight
    ''' to the caller.
    ''' </summary>
    Private Sub GenerateRtfTextHF(ByRef sText As String, ByRef oGraphics As Graphics)
        lstRTFLinesHF.Clear()

        dfDataHF.Rtf = sText
        For Each sLine As String In dfDataHF.Lines
            Dim oSize As SizeF
            oSize = oGraphics.MeasureString(sLine, dfDataHF.Font)
            If oSize.ToSize.Width <= nMaxX Then
                'Kontrolle bezüglich noch-passt oder nicht
                lstRTFLinesHF.Add(sLine)
            Else
                Dim sTempLine As String = ""
                For Each sWord As String In sLine.Split(CChar(" "))
                    If Not String.IsNullOrEmpty(sTempLine) Then
                        sWord = " " & sWord
                    End If
                    oSize = oGraphics.MeasureString(sTempLine & sWord, dfDataHF.Font)
                    If oSize.ToSize.Width <= nMaxX Then
                        sTempLine = sTempLine & sWord
                    Else
                        lstRTFLinesHF.Add(sTempLine)
                        sTempLine = sWord.Replace(" ", "")
                    End If
                Next
                If Not String.IsNullOrEmpty(sTempLine) Then
                    lstRTFLinesHF.Add(sTempLine)
                End If
            End If
        Next

        nActualHFRow = 1
    End Sub

    ''' <summary>
    ''' Sums the widths of the visible grid columns and sets nFactor so that the scaled widths add
    ''' up to nMaxX. For example, visible widths of 100, 200 and 100 with nMaxX 700 give 700 / 400 =
    ''' 1.75. Hidden columns do not count.
    ''' </summary>
    Private Sub SizeDGVColumns()
        Dim nWidth As Integer = 0
        For Loop1 As Integer = 0 To tblData.Columns.Count - 1
            If tblData.Columns(Loop1).Visible Then
                nWidth += tblData.Columns(Loop1).Width
            End If
        Next
        nFactor = nMaxX / nWidth

        nActualRow = 0
    End Sub

    ''' <summary>
    ''' This is the header/footer twin for tblDataHF, setting nFactorHF and nActualHFRow.
    ''' </summary>
    Private Sub SizeDGVColumnsHF()
        Dim nWidth As Integer = 0
        For Loop1 As Integer = 0 To tblDataHF.Columns.Count - 1
            If tblDataHF.Columns(Loop1).Visible Then
                nWidth += tblDataHF.Columns(Loop1).Width
            End If
        Next
        nFactorHF = nMaxX / nWidth

        nActualHFRow = 0
    End Sub

    ''' <summary>
    ''' Parses sColumnWidths as a comma list, for example "100,200,100" = 400, and sets nFactor to
    ''' nMaxX / 400. Convert.ToInt32 accepts surrounding spaces, but an empty or non-numeric entry
    ''' throws and the Catch sets nFactor to 1. nActualRow is reset only when parsing succeeds.
    ''' </summary>
    Private Sub SizeDSColumns()
        Try
            If Not tActualObject.sColumnWidths Is Nothing Then
                Dim nWidth As Integer = 0
                For Each sSingleWidth As String In tActualObject.sColumnWidths.Split(CChar(","))
                    nWidth += Convert.ToInt32(sSingleWidth)
                Next
                nFactor = nMaxX / nWidth

                nActualRow = 0
            Else
                nFactor = 1
            End If
        Catch ex As Exception
            nFactor = 1
        End Try
    End Sub

    ''' <summary>
    ''' Array items store their widths in the same sColumnWidths list on tActualObject, so the same
    ''' computation applies.
    ''' </summary>
    Private Sub SizeArrayColumns()
        SizeDSColumns()
    End Sub

    ''' <summary>
    ''' This is the header/footer version using tActualHFObject and nFactorHF. It has no Try, so a
    ''' bad width entry throws to the caller.
    ''' </summary>
    Private Sub SizeHFDSColumns()
        If Not tActualHFObject.sColumnWidths Is Nothing Then
            Dim nWidth As Integer = 0
            For Each sSingleWidth As String In tActualHFObject.sColumnWidths.Split(CChar(","))
                nWidth += Convert.ToInt32(sSingleWidth)
            Next
            nFactorHF = nMaxX / nWidth

            nActualHFRow = 0
        Else
            nFactorHF = 1
        End If
    End Sub

    Private Sub SizeHFArrayColumns()
        SizeHFDSColumns()
    End Sub

    ''' <summary>
    ''' Scales the widths to a total of 98 instead of nMaxX. For example, "100,200,100" gives 98 /
    ''' 400 = 0.245. A parse failure leaves nFactor unchanged, and the result always goes to
    ''' nFactor, even for a header/footer item.
    ''' </summary>
    Private Sub SizeHTMLColumns(ByRef tObject As Document)
        If Not tObject.sColumnWidths Is Nothing Then
            Try
                Dim nWidth As Integer = 0
                For Each sSingleWidth As String In tObject.sColumnWidths.Split(CChar(","))
                    nWidth += Convert.ToInt32(sSingleWidth)
                Next
                nFactor = CSng(98 / nWidth)
            Catch
            End Try
        Else
            nFactor = 1
        End If
    End Sub

    ''' <summary>
    ''' Scales by the smaller of the two ratios, which keeps the aspect ratio and fits oMaxSize.
    ''' Smaller images are enlarged as well. For example, 800x600 into 400x400 gives ratios of 0.5
    ''' and 0.667, so the result is 400x300. If anything throws, such as a rounded size of zero, the
    ''' original image is returned undisposed.
    ''' </summary>
    Private Shared Function ResizeImage(picImage As Image, oMaxSize As Size) As Image
        Try
            Dim nWidth As Integer
            Dim nHeight As Integer
            Dim nOriginalWidth As Integer = picImage.Width
            Dim nOriginalHeight As Integer = picImage.Height

            Dim nRatioX As Single = CSng(oMaxSize.Width) / CSng(nOriginalWidth)
            Dim nRatioY As Single = CSng(oMaxSize.Height) / CSng(nOriginalHeight)
            Dim nRatio As Single

            If nRatioY < nRatioX Then
                nRatio = nRatioY
            Else
                nRatio = nRatioX
            End If

            nWidth = Convert.ToInt32(nOriginalWidth * nRatio)
            nHeight = Convert.ToInt32(nOriginalHeight * nRatio)

            Dim picResized As Image = New Bitmap(nWidth, nHeight)
            Using oDestGraphics As Graphics = Graphics.FromImage(picResized)
                oDestGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic
                oDestGraphics.DrawImage(picImage, 0, 0, nWidth, nHeight)
            End Using

            ' On success the input image is disposed, so the caller must use only the returned
            ' image.
            picImage.Dispose()

            Return picResized
        Catch
        End Try

        Return picImage
    End Function

#End Region

    ''' <summary>
    ''' Right-aligns the text in nLength - 1 characters and appends one space, for nLength
    ''' characters in all. Text longer than nLength - 1 is cut to nLength - 3 characters plus "..".
    ''' For example, "Hello World" with 8 gives "Hello.. ". The text must not be Nothing, and an
    ''' nLength of 1 or less returns the text plus a space, uncut.
    ''' </summary>
    Private Function FillLeft(sText As String, nLength As Integer) As String
        sText = sText.Trim

        If Not DisableShortText Then
            If sText.Length > (nLength - 1) And nLength > 2 Then
                sText = sText.Substring(0, nLength - 3) & ".."
            End If
        End If

        If nLength > 1 Then
            Return sText.PadLeft(nLength - 1, CChar(" ")) & " "
        End If

        Return sText & " "
    End Function


    ''' <summary>
    ''' Cuts the text the same way as FillLeft, then pads it on the right to nLength, so a trailing
    ''' space separates columns. With an nLength of 2 or less nothing is cut, and PadRight never
    ''' shortens, so "abc" with 2 stays "abc".
    ''' </summary>
    Private Function FillRight(sText As String, nLength As Integer) As String
        sText = sText.Trim

        If Not DisableShortText Then
            If sText.Length > (nLength - 1) And nLength > 2 Then
                sText = sText.Substring(0, nLength - 3) & ".."
            End If
        End If

        If nLength > 1 Then
            Return sText.PadRight(nLength, CChar(" "))
        End If

        Return sText
    End Function

    ''' <summary>
    ''' Centres the text in nLength characters after the same cutting rule as the other Fill
    ''' methods. For example, "abc" with 10 gives a fill of 8 and a left pad of 4, so PadLeft(6)
    ''' adds 3 spaces and PadRight(10) adds 4.
    ''' </summary>
    Private Function FillCenter(sText As String, nLength As Integer) As String
        sText = sText.Trim

        If Not DisableShortText Then
            If sText.Length > (nLength - 1) And nLength > 2 Then
                sText = sText.Substring(0, nLength - 3) & ".."
            End If
        End If

        ' The fill is worked out from the length after any cutting.
        Dim nFillLength As Integer = nLength - sText.Length + 1
        ' Convert.ToInt32 rounds halves to even. "ab" with 10 gives 9 / 2 = 4.5, which becomes 4,
        ' so PadLeft(6) adds 4 spaces.
        Dim nFillLeft As Integer = Convert.ToInt32(nFillLength / 2)
        If nLength > 1 Then
            sText = sText.PadLeft(nLength - nFillLeft, CChar(" "))
        End If

        If nLength > 1 Then
            Return sText.PadRight(nLength, CChar(" "))
        End If

        Return sText
    End Function


    ''' <summary>
    ''' Escapes text for HTML or XML output and trims it, and returns an empty string for Nothing.
    ''' &amp; is replaced first, so the &amp; in the entities added afterwards is not escaped a
    ''' second time.
    ''' </summary>
    Private Shared Function ReplaceKeywords(sString As String) As String
        If sString Is Nothing Then
            Return ""
        End If

        Return sString.Replace("&", "&amp;").Replace("""", "&quot;").Replace("<", "&lt;").Replace(">", "&gt;").Trim
    End Function

    ''' <summary>
    ''' Strips quotes, &amp;, &lt; and &gt; and every space, rather than escaping them. For example,
    ''' "Order &lt;A&gt; &amp; B" becomes "OrderAB".
    ''' </summary>
    Private Shared Function RemoveKeywords(ByVal sString As String) As String
        If sString Is Nothing Then
            Return ""
        End If

        Return sString.Replace("""", "").Replace("&", "").Replace("<", "").Replace(">", "").Replace(" ", "").Trim
    End Function

    ''' <summary>
    ''' Picks a fallback printer name. It prefers a name containing "pdf" in any case, then one
    ''' containing "microsoft", then sDefaultPrinterName. Since the loops overwrite, the last
    ''' matching printer wins, and an empty string is returned when nothing is found.
    ''' </summary>
    Private Shared Function AlternatePrinter() As String
        Dim sDefaultPrinterName As String = ""
        Dim sMicrosoftPrinter As String = ""
        Dim sPdfPrinter As String = ""
        Try
            Dim lstPrinters As List(Of String) = PrintFunctions.GetPrinterList
            If Not lstPrinters Is Nothing AndAlso lstPrinters.Count > 0 Then
                ' In this branch sDefaultPrinterName is the system default, and every listed
                ' printer is checked for a match.
                sDefaultPrinterName = PrintFunctions.GetDefaultPrinter

                For Each sPrinter As String In lstPrinters
                    If sPrinter.ToLower.IndexOf("pdf") > -1 Then
                        sPdfPrinter = sPrinter
                    End If
                    If sPrinter.ToLower.IndexOf("microsoft") > -1 Then
                        sMicrosoftPrinter = sPrinter
                    End If
                Next
            Else
                ' When the list is empty or Nothing, only non-default installed printers are
                ' checked, and sDefaultPrinterName ends up as the last of them rather than the
                ' default.
                Dim localPrinter As New PrinterSettings
                For Each sPrinter As String In PrinterSettings.InstalledPrinters
                    localPrinter.PrinterName = sPrinter

                    If Not localPrinter.IsDefaultPrinter Then
                        sDefaultPrinterName = sPrinter

                        If sPrinter.ToLower.IndexOf("pdf") > -1 Then
                            sPdfPrinter = sPrinter
                        End If
                        If sPrinter.ToLower.IndexOf("microsoft") > -1 Then
                            sMicrosoftPrinter = sPrinter
                        End If
                    End If
                Next
            End If
        Catch
            ' If PrintFunctions throws, the installed printers are scanned again the same way. Any
            ' values set before the exception may be overwritten here.
            Dim localPrinter As New PrinterSettings
            For Each sPrinter As String In PrinterSettings.InstalledPrinters
                localPrinter.PrinterName = sPrinter

                If Not localPrinter.IsDefaultPrinter Then
                    sDefaultPrinterName = sPrinter

                    If sPrinter.ToLower.IndexOf("pdf") > -1 Then
                        sPdfPrinter = sPrinter
                    End If
                    If sPrinter.ToLower.IndexOf("microsoft") > -1 Then
                        sMicrosoftPrinter = sPrinter
                    End If
                End If
            Next
        End Try

        If Not String.IsNullOrWhiteSpace(sPdfPrinter) Then
            Return sPdfPrinter
        End If
        If Not String.IsNullOrWhiteSpace(sMicrosoftPrinter) Then
            Return sMicrosoftPrinter
        End If

        Return sDefaultPrinterName
    End Function


#Region "IDisposable Support"
    ''' <summary>
    ''' Managed resources are released only on the first call with bDisposing True, and the
    ''' null-conditional calls skip fields that were never set. The header and footer lists are
    ''' cleared rather than disposed. bDisposed is set even when bDisposing is False, so a later
    ''' call releases nothing.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(bDisposing As Boolean)
        If bDisposed = False AndAlso bDisposing Then
            lstHeaderList?.Clear()
            lstHeader2List?.Clear()
            lstFooterList?.Clear()
            lstFooter2List?.Clear()

            oBlackPen?.Dispose()
            oGrayPen?.Dispose()
            oSmallBlackPen?.Dispose()
            oBlackBrush?.Dispose()
            dfData?.Dispose()
            dfDataHF?.Dispose()
            oLanguage?.Dispose()
            oPdfDocument?.Dispose()
        End If

        bDisposed = True
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)

        ' Tells the garbage collector that no finalization is needed for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
