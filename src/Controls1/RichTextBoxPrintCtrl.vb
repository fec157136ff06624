' Controls1.RichTextBoxPrintCtrl: a rich text box that prints its text page by page. Print lays
' out the characters from..to with their own fonts and colours inside the page margins and
' returns the index of the first character that did not fit (the start of the next page).
Namespace Global.Controls1

    Public Class RichTextBoxPrintCtrl
        Inherits System.Windows.Forms.RichTextBox

        Public Property Code As String
        Public Property OldName As String
        Public Property Editable As Boolean
        Public Property ReducedEditable As Boolean
        Public Property TextOnlyEditable As Boolean
        Public Property Mark As Boolean
        Public Property FitToGrid As Boolean
        Public Property FitToGridSize As Point
        Public Property HelpKeyword As String
        Public Property HelpNamespace As String
        Public Property HelpString As String
        Public Property HelpNavigator As HelpNavigator
        Public Property ShowHelp As Boolean

        ''' <summary>Prints the characters nCharFrom to nCharTo (exclusive) onto the page of e and
        ''' returns where the next page starts (nCharTo when all was printed).</summary>
        Public Function Print(ByVal nCharFrom As Integer, ByVal nCharTo As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer
            Dim sText As String = Me.Text
            nCharTo = Math.Min(nCharTo, sText.Length)
            If nCharFrom >= nCharTo Then Return nCharTo
            Dim oBounds As Rectangle = e.MarginBounds
            Dim oFormat As StringFormat = CType(StringFormat.GenericTypographic.Clone, StringFormat)
            oFormat.FormatFlags = oFormat.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            Dim nSelStart As Integer = Me.SelectionStart, nSelLength As Integer = Me.SelectionLength

            ' runs of characters with the same font and colour, cut into words, spaces and line ends
            Dim lstPieces As New List(Of PrintPiece)
            Dim i As Integer = nCharFrom
            While i < nCharTo
                Me.Select(i, 1)
                Dim oFont As Font = If(Me.SelectionFont, Me.Font)
                Dim oColor As Color = Me.SelectionColor
                Dim nEnd As Integer = i + 1
                Dim sKind As Char = PieceKind(sText(i))
                If sKind <> "n"c Then
                    While nEnd < nCharTo AndAlso PieceKind(sText(nEnd)) = sKind
                        Me.Select(nEnd, 1)
                        If Not If(Me.SelectionFont, Me.Font).Equals(oFont) OrElse Me.SelectionColor <> oColor Then Exit While
                        nEnd += 1
                    End While
                End If
                lstPieces.Add(New PrintPiece With {.nStart = i, .sText = sText.Substring(i, nEnd - i), .oFont = oFont, .oColor = oColor, .cKind = sKind})
                i = nEnd
            End While
            Me.Select(nSelStart, nSelLength)

            ' lay out line by line; a line that does not fit ends the page
            Dim nY As Single = oBounds.Top
            Dim nPiece As Integer = 0
            While nPiece < lstPieces.Count
                Dim lstLine As New List(Of PrintPiece)
                Dim nWidth As Single = 0
                Dim nHeight As Single = 0
                Dim nNext As Integer = nPiece
                While nNext < lstPieces.Count
                    Dim oPiece As PrintPiece = lstPieces(nNext)
                    nHeight = Math.Max(nHeight, oPiece.oFont.GetHeight(e.Graphics))
                    If oPiece.cKind = "n"c Then
                        nNext += 1
                        Exit While
                    End If
                    Dim nPieceWidth As Single = e.Graphics.MeasureString(oPiece.sText, oPiece.oFont, PointF.Empty, oFormat).Width
                    If nWidth + nPieceWidth > oBounds.Width AndAlso oPiece.cKind = " "c Then
                        nNext += 1          ' spaces at a line break are dropped
                        Exit While
                    ElseIf nWidth + nPieceWidth > oBounds.Width AndAlso lstLine.Count > 0 Then
                        Exit While
                    ElseIf nPieceWidth > oBounds.Width Then
                        ' a word longer than the line: as many characters as fit
                        Dim nChars As Integer = 1
                        While nChars < oPiece.sText.Length AndAlso e.Graphics.MeasureString(oPiece.sText.Substring(0, nChars + 1), oPiece.oFont, PointF.Empty, oFormat).Width <= oBounds.Width
                            nChars += 1
                        End While
                        lstPieces.Insert(nNext + 1, New PrintPiece With {.nStart = oPiece.nStart + nChars, .sText = oPiece.sText.Substring(nChars), .oFont = oPiece.oFont, .oColor = oPiece.oColor, .cKind = oPiece.cKind})
                        oPiece.sText = oPiece.sText.Substring(0, nChars)
                        nPieceWidth = e.Graphics.MeasureString(oPiece.sText, oPiece.oFont, PointF.Empty, oFormat).Width
                    End If
                    oPiece.nX = nWidth
                    lstLine.Add(oPiece)
                    nWidth += nPieceWidth
                    nNext += 1
                End While
                If nY + nHeight > oBounds.Bottom AndAlso nY > oBounds.Top Then Return lstPieces(nPiece).nStart
                For Each oPiece As PrintPiece In lstLine
                    Using oBrush As New SolidBrush(oPiece.oColor)
                        e.Graphics.DrawString(oPiece.sText, oPiece.oFont, oBrush, oBounds.Left + oPiece.nX, nY, oFormat)
                    End Using
                Next
                nY += nHeight
                nPiece = nNext
            End While
            Return nCharTo
        End Function

        Private Shared Function PieceKind(c As Char) As Char
            If c = ControlChars.Lf OrElse c = ControlChars.Cr Then Return "n"c
            If Char.IsWhiteSpace(c) Then Return " "c
            Return "w"c
        End Function

        Private Class PrintPiece
            Public nStart As Integer
            Public sText As String
            Public oFont As Font
            Public oColor As Color
            Public cKind As Char
            Public nX As Single
        End Class
    End Class

End Namespace
