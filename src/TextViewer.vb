' Shows plain or rich text in dfEditor, optionally after Base64-decoding it and decompressing it
' as GZip. A collapsible search panel drives SearchNext, which keeps the last hit in nFindPos so
' that repeated F3 or button presses step through matches and wrap to the start. Printing goes
' through a preview dialog whose PrintDocument events share nCheckPrint and the page counters,
' which BeginPrint resets on every run. Zoom is kept as an integer step in nZoom and turned into a
' ZoomFactor, and ProcessCmdKey adds F3, F12 (save a PNG snapshot of the form) and a configurable
' close on Home.
Imports System.Windows.Forms
Imports System.IO
Imports System.Text
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip
Imports ICSharpCode.SharpZipLib.BZip2
Imports ICSharpCode.SharpZipLib.GZip

Public Class TextViewer

    ''' <summary>
    ''' Passed to the About dialog together with nVersion.
    ''' </summary>
    Private sLicense As String = ""
    Private nVersion As Integer = 0
    ''' <summary>
    ''' Looked up by the key "Home" in ProcessCmdKey; a missing key throws there and falls back to
    ''' default key handling.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)

    ''' <summary>
    ''' The Language helper gets the style and is then applied to the whole form. ChangeRtfStyle is
    ''' switched off for read-only viewers before FormChangeLanguage runs, and Using disposes the
    ''' helper afterwards.
    ''' </summary>
    Public Sub New(ByVal oStyle As Language.ControlStyle, ByVal sText As String, ByVal sCaption As String, Optional ByVal bReadOnly As Boolean = False)
        InitializeComponent()

        Using oLanguage As New Language
            oLanguageStyle = oStyle
            oLanguage.Style = oStyle
            If bReadOnly Then
                oLanguage.ChangeRtfStyle = False
            End If
            oLanguage.FormChangeLanguage(Me, "")
        End Using
        ' Records the text frame's top while the search panel is still visible; ShowSearch needs
        ' this value to move the frame back when the panel is shown again, so it must be read
        ' before ShowSearch is set to False.
        nSearchPosTop = frTextViewer.Top
        ShowSearch = False

        Me.Text = sCaption
        dfEditor.Text = sText
        If bReadOnly Then
            dfEditor.ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' With bCompress, sText must be Base64 text of GZip data (the False argument selects GZip over
    ''' BZip2). A bad Base64 string or bad stream throws out of the constructor, because neither
    ''' step catches errors.
    ''' </summary>
    Public Sub New(ByVal oStyle As Language.ControlStyle, ByVal sText As String, ByVal sCaption As String, Optional ByVal bReadOnly As Boolean = False, Optional ByVal bCompress As Boolean = False, Optional ByVal bRTF As Boolean = False)
        InitializeComponent()

        Using oLanguage As New Language
            oLanguageStyle = oStyle
            oLanguage.Style = oStyle
            If bReadOnly Then
                oLanguage.ChangeRtfStyle = False
            End If
            oLanguage.FormChangeLanguage(Me, "")
        End Using
        nSearchPosTop = frTextViewer.Top
        ShowSearch = False

        dfEditor.WordWrap = True
        Me.Text = sCaption
        dfEditor.Text = sText
        If bCompress Then
            If bRTF Then
                dfEditor.Rtf = DecompressString(Base64DecodeBinary(sText), False)
            Else
                dfEditor.Text = DecompressString(Base64DecodeBinary(sText), False)
            End If
        Else
            If bRTF Then
                dfEditor.Rtf = sText
            Else
                dfEditor.Text = sText
            End If
        End If
        If bReadOnly Then
            dfEditor.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' Starts as True so that the constructors' ShowSearch = False really runs the hide branch; the
    ''' setter does nothing when the value is unchanged.
    ''' </summary>
    Private bShowSearch As Boolean = True
    Private nSearchPosTop As Integer
    <System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public Property ShowSearch() As Boolean
        Get
            Return bShowSearch
        End Get
        Set(ByVal value As Boolean)
            ' Hiding moves the text frame up to the panel's top and grows it by the gap, and
            ' showing undoes that exactly. For example, with the panel at 0 and nSearchPosTop 30,
            ' hiding puts the frame at 0 and makes it 30 pixels taller.
            If Not bShowSearch = value Then
                bShowSearch = value
                If bShowSearch Then
                    frSearch.Visible = True
                    frTextViewer.Top = nSearchPosTop
                    frTextViewer.Height -= (nSearchPosTop - frSearch.Top)
                Else
                    frSearch.Visible = False
                    frTextViewer.Top = frSearch.Top
                    frTextViewer.Height += (nSearchPosTop - frSearch.Top)

                End If
            End If
        End Set
    End Property

    Private Function Base64DecodeBinary(ByRef sBase64Text As String) As Byte()
        Return Convert.FromBase64String(sBase64Text)
    End Function
    ''' <summary>
    ''' Shared, so callers outside this form can decompress too. Errors from the streams are not
    ''' caught here and reach the caller, while the Finally blocks still close the streams.
    ''' </summary>
    Public Shared Function DecompressString(ByVal asByte() As Byte, Optional ByVal bBZ2 As Boolean = False) As String
        ' VB array bounds are inclusive, so this buffer holds 4097 bytes.
        Dim abBuffer(4096) As Byte
        Dim nReadCount As Integer
        Dim sText As String = ""
        Dim msTemp As MemoryStream = Nothing
        Dim zsInput As BZip2InputStream
        Dim gsInput As GZipInputStream
        Try

            msTemp = New MemoryStream(asByte)
            If bBZ2 Then
                zsInput = New ICSharpCode.SharpZipLib.BZip2.BZip2InputStream(msTemp)
                Try
                    nReadCount = zsInput.Read(abBuffer, 0, abBuffer.Length)
                    Do While nReadCount > 0
                        ' Trims the buffer after a short read so that GetString decodes only the
                        ' bytes just read and no leftovers from an earlier read. A read of 100
                        ' bytes leaves indexes 0 to 99, and later reads then ask for at most 100
                        ' bytes.
                        If nReadCount < abBuffer.Length Then
                            ReDim Preserve abBuffer(nReadCount - 1)
                        End If
                        sText &= System.Text.Encoding.Default.GetString(abBuffer)
                        nReadCount = zsInput.Read(abBuffer, 0, abBuffer.Length)
                    Loop
                Finally
                    If Not zsInput Is Nothing Then
                        zsInput.Close()
                    End If
                End Try

            Else

                gsInput = New GZipInputStream(msTemp)
                Try
                    nReadCount = gsInput.Read(abBuffer, 0, abBuffer.Length)
                    Do While nReadCount > 0
                        If nReadCount < abBuffer.Length Then
                            ReDim Preserve abBuffer(nReadCount - 1)
                        End If
                        sText &= System.Text.Encoding.Default.GetString(abBuffer)
                        nReadCount = gsInput.Read(abBuffer, 0, abBuffer.Length)
                    Loop
                Finally
                    If Not gsInput Is Nothing Then
                        gsInput.Close()
                    End If
                End Try

            End If

        Finally
            If Not msTemp Is Nothing Then
                msTemp.Dispose()
            End If
        End Try

        Return sText
    End Function

    ''' <summary>
    ''' Public entry point that opens the search panel and searches from index 0. It does not update
    ''' nFindPos, so a following SearchNext still continues from its own last hit. Errors are
    ''' ignored.
    ''' </summary>
    Public Sub SearchText(ByVal sSearchText As String)
        Try
            ShowSearch = True
            dfEditor.Find(sSearchText, 0, oRichTextBoxFinds)
            dfEditor.ScrollToCaret()
        Catch

        End Try
    End Sub

    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        Me.Close()
    End Sub
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub
    Private Sub mnuSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        dfEditor.SelectAll()
    End Sub
    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        dfEditor.Copy()
    End Sub
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Print()
    End Sub
    Private Sub mnuSelectAll2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectAll2.Click
        dfEditor.SelectAll()
    End Sub
    Private Sub mnuCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy2.Click
        dfEditor.Copy()
    End Sub
    Private Sub mnuPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint2.Click
        Print()
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click

        ' The About dialog is modal and disposed once it closes.
        Using oAbout As New About(oLanguageStyle, sLicense, False, nVersion)
            oAbout.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Continues from nFindPos + 1. If nothing more is found after an earlier hit, it searches once
    ''' more from 0, which wraps around. When the text has no match at all, nPreviousFindPos is -1 and the
    ''' recursion stops.
    ''' </summary>
    Private Sub SearchNext(ByVal sSearchText As String)
        sLastSearch = sSearchText
        Try
            Dim nPreviousFindPos As Integer = nFindPos
            nFindPos = dfEditor.Find(sSearchText, nFindPos + 1, oRichTextBoxFinds)
            If nFindPos = -1 AndAlso nPreviousFindPos > -1 Then
                SearchNext(sLastSearch)
                Return
            End If
            ' Find has already selected the match. The selection is set again after Focus so that
            ' the highlighted range is the one the user sees.
            dfEditor.ScrollToCaret()
            dfEditor.Focus()
            dfEditor.Select(nFindPos, sSearchText.Length)
        Catch
        End Try
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F3
                ' Repeats the last search. Activate brings the form back to the front after the
                ' editor took focus.
                SearchNext(sLastSearch)
                Activate()
                Return True
            Case Keys.F12
                Using sfd As New SaveFileDialog()
                    sfd.Title = Me.Text & " als Bild speichern"
                    sfd.Filter = "PNG (*.png)|*.png"
                    ' The file name is the caption with invalid characters removed, plus the date
                    ' without dashes, in the form Caption_YYYYMMDD.png.
                    sfd.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    sfd.InitialDirectory = Directorys.GetBaseDirectory
                    Using oBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim oRect As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        ' The form is drawn before the save dialog opens, so the dialog does not
                        ' appear in the image. The key is consumed even when the dialog is
                        ' cancelled.
                        Me.DrawToBitmap(oBitmap, oRect)
                        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                            oBitmap.Save(sfd.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using

                    Return True

                End Using
            Case Keys.Home
                Try
                    ' If the option is true, Home closes the form. If it is false, missing or not
                    ' convertible to Boolean, the key goes to the default handling, so Home still
                    ' moves the caret.
                    If CBool(oOptions("Home")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)

                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
                Return True
        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Function Date2ISODate(ByVal dtDate As Date) As String
        ' Produces yyyy-MM-dd with zero padding. Month 3 and day 5 become "-03-05".
        Return FillWithNulls(dtDate.Year.ToString, 4) & "-" & FillWithNulls(dtDate.Month.ToString, 2) & "-" & FillWithNulls(dtDate.Day.ToString, 2)
    End Function

    Private Function FillWithNulls(ByVal sText As String, ByVal nLength As Integer) As String
        Return sText.PadLeft(nLength, "0"c)
    End Function

    Private Sub dfEditor_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dfEditor.SelectionChanged
        ' Line and column are shown 1-based. With the caret at index 12 on a line starting at
        ' index 10, the column shows "Zeichen: 3".
        lbLine.Text = "Zeile: " & (dfEditor.GetLineFromCharIndex(dfEditor.GetFirstCharIndexOfCurrentLine) + 1).ToString
        lbPos.Text = "Zeichen: " & (dfEditor.SelectionStart - dfEditor.GetFirstCharIndexOfCurrentLine + 1).ToString

    End Sub

    Private Sub Print()
        ' The preview dialog runs oPrintDocument, which raises BeginPrint and then PrintPage for
        ' each page.
        Using oPreviewPrint As New PreviewPrint(oPrintDocument)
            oPreviewPrint.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Index of the first character of the next page to print. It carries over between PrintPage
    ''' calls of a single job.
    ''' </summary>
    Private nCheckPrint As Integer
    Private nStartPage As Integer
    Private nNumPages As Integer
    Private nPageNumber As Integer

    ''' <summary>
    ''' Runs at the start of every print job, so the preview and a later real print each start from
    ''' a fresh position and page 1.
    ''' </summary>
    Private Sub oPrintDocument_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles oPrintDocument.BeginPrint
        If oPrintDialog.PrinterSettings.PrintRange = Printing.PrintRange.Selection Then
            nCheckPrint = dfEditor.SelectionStart
        Else
            nCheckPrint = 0
        End If
        nStartPage = oPrintDialog.PrinterSettings.FromPage
        nNumPages = oPrintDialog.PrinterSettings.ToPage
        nPageNumber = 1
    End Sub
    ''' <summary>
    ''' dfEditor.Print lays out one page from the start index up to the stop index, and its result
    ''' is used as the start of the next page. For example, with 5000 characters and a first page
    ''' ending at 2200, HasMorePages is True and the next call starts at 2200.
    ''' </summary>
    Private Sub oPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles oPrintDocument.PrintPage

        Dim nStopChar As Integer = dfEditor.TextLength
        Select Case oPrintDialog.PrinterSettings.PrintRange
            Case Printing.PrintRange.AllPages
                nCheckPrint = dfEditor.Print(nCheckPrint, nStopChar, e)
                If nCheckPrint < nStopChar Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
                Return
            Case Printing.PrintRange.Selection
                ' BeginPrint already set the start to SelectionStart, so only the selected range
                ' is printed.
                nStopChar = dfEditor.SelectionStart + dfEditor.SelectionLength
                nCheckPrint = dfEditor.Print(nCheckPrint, nStopChar, e)
                If nCheckPrint < nStopChar Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
                Return
            Case Printing.PrintRange.SomePages
                ' Pages before nStartPage are laid out with an empty clip and counted, so that
                ' nCheckPrint reaches the first requested page and nothing of them is drawn.
                Dim oState As Drawing2D.GraphicsState = e.Graphics.Save()
                e.Graphics.SetClip(Rectangle.Empty)
                While nPageNumber < nStartPage AndAlso nCheckPrint < nStopChar
                    nCheckPrint = dfEditor.Print(nCheckPrint, nStopChar, e)
                    nPageNumber += 1
                End While
                e.Graphics.Restore(oState)
                nCheckPrint = dfEditor.Print(nCheckPrint, nStopChar, e)
                ' Stops at the last requested page. With FromPage 3 and ToPage 4, the first call
                ' skips pages 1 and 2, prints page 3 and sets nPageNumber to 4. The second call
                ' skips nothing, prints page 4, and 4 < 4 is false, so the job ends.
                If nCheckPrint < nStopChar AndAlso nPageNumber < nNumPages Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
                nPageNumber += 1

            Case Printing.PrintRange.CurrentPage
                ' The pages up to the one with the caret are laid out with an empty clip; then
                ' that page alone is drawn from its start.
                Dim nPageStart As Integer = nCheckPrint
                Dim oState As Drawing2D.GraphicsState = e.Graphics.Save()
                e.Graphics.SetClip(Rectangle.Empty)
                ' With the caret at index 3000 and pages ending at 2200 and 4400, the loop stops
                ' once nCheckPrint is 4400, leaving nPageStart at 2200. That page is then drawn as
                ' the only page.
                Do Until dfEditor.SelectionStart < nCheckPrint OrElse nCheckPrint >= nStopChar
                    nPageStart = nCheckPrint
                    nCheckPrint = dfEditor.Print(nCheckPrint, nStopChar, e)
                Loop
                e.Graphics.Restore(oState)
                dfEditor.Print(nPageStart, nStopChar, e)
                e.HasMorePages = False

        End Select


    End Sub

    Private Sub dfEditor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles dfEditor.LinkClicked
        ' The link text is handed to the shell, which opens it with the system's handler for it.
        ' Disposing the Process object does not end the program that was started.
        Using oProcess As New Process
            oProcess.StartInfo.UseShellExecute = True
            oProcess.StartInfo.FileName = e.LinkText
            oProcess.Start()
        End Using
    End Sub

    ''' <summary>
    ''' Encodes the zoom as a step: a positive n means factor n, a negative n means 1/|n|. The
    ''' values 0 and -1 are skipped, so 1 is the only step for factor 1.
    ''' </summary>
    Private nZoom As Integer = 1
    ''' <summary>
    ''' Index of the last match. -1 makes the next search start at index 0.
    ''' </summary>
    Private nFindPos As Integer = -1
    Private sLastSearch As String
    Private oRichTextBoxFinds As RichTextBoxFinds
    Private oLanguageStyle As Language.ControlStyle


    Private Sub mnuZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomIn.Click
        ' Capped at 63. Stepping up from -2 reaches -1, which is replaced by 1, so the factor goes
        ' from 0.5 to 1.
        If nZoom < 63 Then
            nZoom += 1
            If nZoom = 0 Or nZoom = -1 Then
                nZoom = 1
            End If
        End If

        If nZoom < 0 Then
            ' For example, nZoom -4 gives a factor of 0.25.
            dfEditor.ZoomFactor = CSng(1 / (nZoom * -1))
        Else
            dfEditor.ZoomFactor = nZoom
        End If
    End Sub
    Private Sub mnuZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOut.Click
        ' Floors nZoom at -63, a factor of 1/63: the RichTextBox refuses 1/64. Stepping down from 1
        ' jumps to -2, so the factor goes from 1 to 0.5.
        If nZoom > -63 Then
            nZoom -= 1
            If nZoom = 0 Or nZoom = -1 Then
                nZoom = -2
            End If
        End If

        If nZoom < 0 Then
            dfEditor.ZoomFactor = CSng(1 / (nZoom * -1))
        Else
            dfEditor.ZoomFactor = nZoom
        End If
    End Sub

    Private Sub mnuZoomOriginal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOriginal.Click
        ' Resets the step as well as the factor, so later zoom clicks count from 1 again.
        nZoom = 1
        dfEditor.ZoomFactor = nZoom
    End Sub

    Private Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        ' Clearing nFindPos makes this a fresh search from the start of the text, unlike
        ' pbSearchNext, which continues after the last hit.
        nFindPos = -1
        SearchNext(dfSearch.Text)
        Activate()
    End Sub

    Private Sub pbSearchNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearchNext.Click
        SearchNext(dfSearch.Text)
        Activate()
    End Sub

End Class
