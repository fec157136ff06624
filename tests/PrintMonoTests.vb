Imports System.Drawing.Printing
Imports System.Reflection
Imports System.Resources

' Tests of printing from the preview, the block export as text, the art the forms read from the
' resource sets and the statistics menu of the report data export, none of which needs a
' printer, and of the text viewer's pages, laid out for the printer in the print preview.
Public Class PrintMonoTests

    ' The block export's layout (WadTestblockMain2.pbBlockExport_Click): label and value rows, then
    ' the block grid with its own column widths and hidden columns.
    <Fact>
    Public Sub BlockExportTextHoldsTheBlockAndItsSubstances()
        Using oPrint As New DocumentPrinting, oGrid As New DataGridView With {.AllowUserToAddRows = False}
            oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
            oPrint.tDocument.oData = New String() {"Block-Nr.:", "400"}
            oPrint.tDocument.sColumnAlignments = "r,l"
            oPrint.tDocument.sColumnWidths = "15,40"
            oPrint.tDocument.sColumnVisibles = "v,v"
            oPrint.AddDocument(oPrint.tDocument)
            oPrint.tDocument.oData = New String() {"Blockbezeichnung:", "Klinikreihe Friseur"}
            oPrint.AddDocument(oPrint.tDocument)
            For Each sColumn As String In {"Position", "Substanz", "Intern", "Konzentration"}
                oGrid.Columns.Add(sColumn, sColumn)
            Next
            oGrid.Rows.Add("1", "Duftstoff-Mix", "x", "8 %")
            oGrid.Rows.Add("2", "Nickelsulfat", "y", "5 %")
            oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
            oPrint.tDocument.oData = oGrid
            oPrint.tDocument.sColumnAlignments = "r,l,l,r"
            oPrint.tDocument.sColumnWidths = "4,15,0,6"
            oPrint.tDocument.sColumnVisibles = "v,v,h,v"
            oPrint.AddDocument(oPrint.tDocument)

            Dim sText As String = oPrint.PrintToText().ToString()
            Assert.Matches("Block-Nr\.:\s+400", sText)
            Assert.Contains("Klinikreihe Friseur", sText)
            Assert.Matches("1\s+Duftstoff-Mix\s+8 %", sText)
            Assert.Matches("2\s+Nickelsulfat\s+5 %", sText)
            Assert.DoesNotContain("Intern", sText)
        End Using
    End Sub

    ' A centred column cuts a text that is too long for it and keeps its width, so the next column
    ' starts at the same place in every row.
    <Fact>
    Public Sub TextExportKeepsTheColumnAfterACutCentredText()
        Using oPrint As New DocumentPrinting
            oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
            oPrint.tDocument.sColumnAlignments = "c,l"
            oPrint.tDocument.sColumnWidths = "10,30"
            oPrint.tDocument.sColumnVisibles = "v,v"
            oPrint.tDocument.oData = New String() {"Nickel", "5 %"}
            oPrint.AddDocument(oPrint.tDocument)
            oPrint.tDocument.oData = New String() {"Nickelsulfat-Hexahydrat in Vaseline", "2,5 %"}
            oPrint.AddDocument(oPrint.tDocument)

            Dim asLines() As String = oPrint.PrintToText().ToString().Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim sShort As String = asLines.Single(Function(s) s.Contains("5 %") AndAlso Not s.Contains("2,5 %"))
            Dim sLong As String = asLines.Single(Function(s) s.Contains("2,5 %"))
            Assert.Equal(sShort.IndexOf("5 %"), sLong.IndexOf("2,5 %"))
        End Using
    End Sub

    ' Every image name that the code reads from a resource set by name.
    <Fact>
    Public Sub ImagesReadByNameExistInTheirResourceSets()
        Dim oAssembly As Assembly = GetType(PreviewPrint).Assembly
        Dim dicNames As New Dictionary(Of String, String()) From {
            {"cynedex.Bitmaps", {"Search35x35", "Up32x32", "Down32x32", "NewRight20x20", "NewRightTransaction20x20",
                                 "Page1_20x20", "Page2_20x20", "Page3_20x20", "Page4_20x20", "Page6_20x20", "Page8_20x20",
                                 "Page1_red20x20", "Page2_red20x20", "Page3_red20x20", "Page4_red20x20", "Page6_red20x20", "Page8_red20x20"}},
            {"cynedex.WadBitmaps", {"winalldatback", "winalldatbackessca"}},
            {"cynedex.Logo", {"Logo"}}}
        For Each kvSet As KeyValuePair(Of String, String()) In dicNames
            Dim oManager As New ResourceManager(kvSet.Key, oAssembly)
            For Each sName As String In kvSet.Value
                Assert.True(TypeOf oManager.GetObject(sName) Is Image, kvSet.Key & ": " & sName)
            Next
        Next
    End Sub

    ' The preview renders the document first; OK in the print dialog then prints it with a
    ' standard print controller, not with the preview's. BeginPrint cancels every pass, so no
    ' page reaches a printer.
    <Fact>
    Public Sub PrintFromThePreviewUsesAStandardPrintController()
        Dim lstControllers As New List(Of PrintController)
        Dim oTimer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    For Each frmDialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "DialogForm").ToList
                                        frmDialog.AcceptButton.PerformClick()
                                    Next
                                End Sub
        Using oDocument As New PrintDocument, frmPreview As New PreviewPrint(oDocument)
            AddHandler oDocument.BeginPrint, Sub(s, e)
                                                 lstControllers.Add(oDocument.PrintController)
                                                 e.Cancel = True
                                             End Sub
            frmPreview.Show()
            Settle()
            Try
                oTimer.Start()
                frmPreview.pbPrint.PerformClick()
            Finally
                oTimer.Dispose()
            End Try
        End Using
        Assert.True(lstControllers.Count > 1)
        Assert.IsType(Of StandardPrintController)(lstControllers.Last)
    End Sub

    ' With two pages shown side by side, confirming the page settings counts the pages again and
    ' the page list still holds every page.
    <Fact>
    Public Sub PageListAfterPageSettingsInTwoPageViewHoldsEveryPage()
        Using oDocument As New PrintDocument, frmPreview As New PreviewPrint(oDocument)
            Dim nPage As Integer = 0
            AddHandler oDocument.BeginPrint, Sub(s, e) nPage = 0
            AddHandler oDocument.PrintPage, Sub(s, e)
                                                nPage += 1
                                                e.Graphics.DrawString(nPage.ToString, SystemFonts.DefaultFont, Brushes.Black, 100, 100)
                                                e.HasMorePages = nPage < 3
                                            End Sub
            frmPreview.Show()
            Settle()
            frmPreview.pbTwoPages.PerformClick()
            Using oDialogs As New DialogTimer With {.DialogAction = Sub(f) f.AcceptButton.PerformClick()}
                frmPreview.pbPageSettings.PerformClick()
            End Using
            Settle()
            Assert.Equal({"1", "2", "3"}, frmPreview.coPage.Items.Cast(Of String).ToArray)
        End Using
    End Sub

    ' A right click on a value of the preview grid opens the menu with the column statistics.
    <Fact>
    Public Sub RightClickInTheExportGridOpensTheStatisticsMenu()
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-exportmenu-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sFolder)
        Dim sFile As String = Path.Combine(sFolder, "reports.db3")
        Try
            Using oReport As Report = TestReport.Create(sFile, New Controls1.DataField With {.Name = "dfValue", .DataFieldType = Controls1.DataField.eFieldType.Int, .Location = New Point(10, 70)})
                Dim oFrame As Control = oReport.Root
                oReport.NewData()
                oFrame.Controls("dfName").Text = "Meier"
                oFrame.Controls("dfValue").Text = "5"
                Assert.Equal("", oReport.SaveData())

                Using frmExport As New ReportExportData(oReport, Language.ControlStyle.Standard)
                    frmExport.Show()
                    frmExport.tcMain.SelectedTab = frmExport.tpPreview
                    frmExport.pbPreview.PerformClick()
                    Assert.Equal(1, frmExport.tblPreview.RowCount)
                    Dim oArgs As New DataGridViewCellMouseEventArgs(1, 0, 5, 5, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                    GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frmExport.tblPreview, {oArgs})
                    Assert.True(frmExport.cmsPreview.Visible)
                    Assert.True(frmExport.mnuAll.Available AndAlso frmExport.mnuFull.Available)
                    frmExport.cmsPreview.Close()
                End Using
            End Using
        Finally
            Try
                Directory.Delete(sFolder, True)
            Catch
            End Try
        End Try
    End Sub

    ' A page range of the text viewer prints those pages, each on its own sheet as in the print of
    ' all pages.
    <Fact>
    Public Sub TextViewerPrintsThePageRangeAskedFor()
        Using frmText As New TextViewer(Language.ControlStyle.Standard, String.Join(vbLf, Enumerable.Range(1, 300).Select(Function(n) "Zeile " & n)), "Text", True, False)
            Dim asAll() As String = TextViewerPages(frmText)
            frmText.oPrintDialog.PrinterSettings.PrintRange = PrintRange.SomePages
            frmText.oPrintDialog.PrinterSettings.FromPage = 2
            frmText.oPrintDialog.PrinterSettings.ToPage = 3
            Assert.Equal({asAll(1), asAll(2)}, TextViewerPages(frmText))
        End Using
    End Sub

    ' The sheets of the text viewer's print, each as PNG in Base64.
    Private Shared Function TextViewerPages(ByVal frmText As TextViewer) As String()
        Dim oController As New PreviewPrintController
        frmText.oPrintDocument.PrintController = oController
        frmText.oPrintDocument.Print()
        Return oController.GetPreviewPageInfo.Select(Function(oPage)
                                                          Using oStream As New MemoryStream
                                                              oPage.Image.Save(oStream, Imaging.ImageFormat.Png)
                                                              Return Convert.ToBase64String(oStream.ToArray)
                                                          End Using
                                                      End Function).ToArray
    End Function

    ' Lets the shown preview render its pages.
    Private Shared Sub Settle()
        For nLoop As Integer = 1 To 20
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

End Class
