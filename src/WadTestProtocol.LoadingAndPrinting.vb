' Lets the user pick reading-time labels for twelve column headers and turns the selected test
' blocks into a printed, previewed or exported test protocol form. On load, PopulateTime reads the
' time labels for the current language into the dicTime and dicTimeId maps and the twelve combo
' boxes. After that, PopulateSettings restores each box's stored default through dicTimeId, so it
' must run after PopulateTime. PrintTest walks the rows of tblPrintBlock and adds a spacer, a
' title line and a data table per block to one DocumentPrinting job. It then prints the job,
' exports it to a file, or only returns the page count.
Partial Public Class WadTestProtocol
    Inherits System.Windows.Forms.Form

    Private Sub WadTestProtocol_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The frame caption changes only when the option exists; otherwise it keeps its designer
        ' text.
        If Options.ContainsKey("GlobalProtocolReadingTimes") = True Then
            If CBool(Options("GlobalProtocolReadingTimes")) = True Then
                Me.frTestProtocol.Text = oLanguage.CT("Ablesezeitpunkte für das allgemeine und das patienteneigene Testprotokoll Formular")
            Else
                Me.frTestProtocol.Text = oLanguage.CT("Ablesezeitpunkte für das allgemeine Testprotokoll Formular")
            End If
        End If

        ' Must run before the default-time label is built below and before PopulateSettings,
        ' because both look up labels in dicTimeId.
        PopulateTime()

        ' "0" and "1" are fixed presets; any other value is a pipe-separated list of up to four
        ' timeid keys whose labels are shown instead.
        Select Case sTimeLine
            Case "0"
                Me.pbDefaultTime.Text &= " (24h,48h,72h)"
            Case "1"
                Me.pbDefaultTime.Text &= " (48h,72h,96h)"
            Case Else
                ' Each further part is read only while the previous one is non-empty. For "A|B"
                ' the split gives two parts, so "(" plus the labels for A and B are added, and
                ' sTime(2) then throws. The Catch closes the bracket, giving "(labelA,labelB)".
                Try
                    Dim sTime() As String = sTimeLine.Split("|"c)
                    Me.pbDefaultTime.Text = "("
                    If sTime(0).Trim.Length > 0 Then
                        Me.pbDefaultTime.Text &= dicTimeId(sTime(0)).Trim
                        If sTime(1).Length > 0 Then
                            Me.pbDefaultTime.Text &= "," & dicTimeId(sTime(1)).Trim
                            If sTime(2).Length > 0 Then
                                Me.pbDefaultTime.Text &= "," & dicTimeId(sTime(2)).Trim
                                If sTime(3).Length > 0 Then Me.pbDefaultTime.Text &= "," & dicTimeId(sTime(3)).Trim
                            End If
                        End If
                    End If
                    Me.pbDefaultTime.Text &= ")"
                Catch
                    ' An unknown first key leaves the text at "(", so the Catch produces "()",
                    ' which is hidden on the next line.
                    If Me.pbDefaultTime.Text.StartsWith("(") Then Me.pbDefaultTime.Text &= ")"
                End Try
        End Select
        If Me.pbDefaultTime.Text = "()" Then Me.pbDefaultTime.Visible = False
        Me.dfPrintPages.Text = "0"
        PopulateSettings()
        PopulateBlock(True)
    End Sub

    ''' <summary>
    ''' Always returns True. Each stored default is an integer, turned into the character with that
    ''' code and then used as a dicTimeId key. For example, 65 becomes "A", and the box shows the
    ''' label of timeid "A". An empty or non-numeric value makes CInt throw, and a key missing from
    ''' dicTimeId throws too; both leave the box empty. A missing option is added with an empty
    ''' value, so all twelve keys exist after this call.
    ''' </summary>
    Private Function PopulateSettings() As Boolean
        If Options.ContainsKey("ExtendedHight") = True Then
            Me.cbExtendedHight.Checked = CBool(Options("ExtendedHight"))
        End If

        If Options.ContainsKey("default_time_1") = True Then
            Try
                Me.coTime1.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_1"))))
            Catch
                Me.coTime1.Text = ""
            End Try
        Else
            Options.Add("default_time_1", "")
            Me.coTime1.Text = ""
        End If
        If Options.ContainsKey("default_time_2") = True Then
            Try
                Me.coTime2.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_2"))))
            Catch
                Me.coTime2.Text = ""
            End Try
        Else
            Options.Add("default_time_2", "")
            Me.coTime2.Text = ""
        End If
        If Options.ContainsKey("default_time_3") = True Then
            Try
                Me.coTime3.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_3"))))
            Catch
                Me.coTime3.Text = ""
            End Try
        Else
            Options.Add("default_time_3", "")
            Me.coTime3.Text = ""
        End If
        If Options.ContainsKey("default_time_4") = True Then
            Try
                Me.coTime4.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_4"))))
            Catch
                Me.coTime4.Text = ""
            End Try
        Else
            Options.Add("default_time_4", "")
            Me.coTime4.Text = ""
        End If
        If Options.ContainsKey("default_time_5") = True Then
            Try
                Me.coTime5.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_5"))))
            Catch
                Me.coTime5.Text = ""
            End Try
        Else
            Options.Add("default_time_5", "")
            Me.coTime5.Text = ""
        End If
        If Options.ContainsKey("default_time_6") = True Then
            Try
                Me.coTime6.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_6"))))
            Catch
                Me.coTime6.Text = ""
            End Try
        Else
            Options.Add("default_time_6", "")
            Me.coTime6.Text = ""
        End If
        If Options.ContainsKey("default_time_7") = True Then
            Try
                Me.coTime7.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_7"))))
            Catch
                Me.coTime7.Text = ""
            End Try
        Else
            Options.Add("default_time_7", "")
            Me.coTime7.Text = ""
        End If
        If Options.ContainsKey("default_time_8") = True Then
            Try
                Me.coTime8.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_8"))))
            Catch
                Me.coTime8.Text = ""
            End Try
        Else
            Options.Add("default_time_8", "")
            Me.coTime8.Text = ""
        End If
        If Options.ContainsKey("default_time_9") = True Then
            Try
                Me.coTime9.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_9"))))
            Catch
                Me.coTime9.Text = ""
            End Try
        Else
            Options.Add("default_time_9", "")
            Me.coTime9.Text = ""
        End If
        If Options.ContainsKey("default_time_10") = True Then
            Try
                Me.coTime10.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_10"))))
            Catch
                Me.coTime10.Text = ""
            End Try
        Else
            Options.Add("default_time_10", "")
            Me.coTime10.Text = ""
        End If
        If Options.ContainsKey("default_time_11") = True Then
            Try
                Me.coTime11.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_11"))))
            Catch
                Me.coTime11.Text = ""
            End Try
        Else
            Options.Add("default_time_11", "")
            Me.coTime11.Text = ""
        End If
        If Options.ContainsKey("default_time_12") = True Then
            Try
                Me.coTime12.Text = dicTimeId(Convert.ToChar(CInt(Options("default_time_12"))))
            Catch
                Me.coTime12.Text = ""
            End Try
        Else
            Options.Add("default_time_12", "")
            Me.coTime12.Text = ""
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns False without touching the maps or boxes when the language id is not an integer or
    ''' the query fails. The id is concatenated only after TryParse, so the SQL text can only
    ''' contain digits there.
    ''' </summary>
    Private Function PopulateTime() As Boolean
        Dim nLanguageId As Integer
        If Not Integer.TryParse(sLanguageId, nLanguageId) Then Return False
        ' The first SELECT adds one blank row, which UNION reduces to a single row and ORDER BY
        ' timeid sorts first. This lets each combo box offer an empty choice that maps "" to "" in
        ' both dictionaries.
        Dim sSql As String = "Select '' AS [time], '' as timeid FROM tblTimeCat" & _
                             " UNION SELECT [time], timeid FROM tblTimeCat WHERE LangID = " & nLanguageId.ToString & " ORDER BY timeid"
        Using oDb As New Database(tConnection, "tblSelectionCat")
            ' The query counts as successful only when SqlDataSet returns a null or empty string.
            If String.IsNullOrEmpty(oDb.SqlDataSet(sSql)) Then
                Dim sTimeCat() As String = Nothing
                ' Both maps are rebuilt from scratch. Add throws if two rows share a time label or
                ' a timeid, so the labels must be unique within a language.
                dicTime.Clear()
                dicTimeId.Clear()
                For nRow As Integer = 0 To oDb.DataRowCount - 1
                    oDb.GetDataRow(sTimeCat, nRow)
                    dicTime.Add(sTimeCat(0), sTimeCat(1))
                    dicTimeId.Add(sTimeCat(1), sTimeCat(0))
                Next
                ' sTimeCat is refilled with column 0, the label text. AddRange appends to existing
                ' items, so calling this twice would list every label twice.
                oDb.GetDataColumn(sTimeCat, 0)
                Me.coTime1.Items.AddRange(sTimeCat)
                Me.coTime2.Items.AddRange(sTimeCat)
                Me.coTime3.Items.AddRange(sTimeCat)
                Me.coTime4.Items.AddRange(sTimeCat)
                Me.coTime5.Items.AddRange(sTimeCat)
                Me.coTime6.Items.AddRange(sTimeCat)
                Me.coTime7.Items.AddRange(sTimeCat)
                Me.coTime8.Items.AddRange(sTimeCat)
                Me.coTime9.Items.AddRange(sTimeCat)
                Me.coTime10.Items.AddRange(sTimeCat)
                Me.coTime11.Items.AddRange(sTimeCat)
                Me.coTime12.Items.AddRange(sTimeCat)
                Return True
            End If
        End Using
        Return False
    End Function

    ''' <summary>
    ''' Reverses the mapping used in PopulateSettings. A label is looked up in dicTime, and the
    ''' character code of its timeid's first character is returned. Because the return type is
    ''' Integer, Nothing becomes 0, so an empty label and an unknown label both give 0.
    ''' </summary>
    Private Function GetTimeId(ByVal sTime As String) As Integer
        If String.IsNullOrEmpty(sTime) Then Return Nothing
        Try
            Return Functions.AscW(dicTime(sTime))
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Every key handled here returns True and is consumed. Keys that are not handled, or whose
    ''' option is missing or not Boolean (the Catch branches), fall back to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_testprotokollform"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.F12
                ' The bitmap is drawn before the dialog opens, so the image shows only the form.
                ' The default file name is the form caption without invalid characters plus the
                ' ISO date with its hyphens removed.
                Using SaveFileDialog As New SaveFileDialog
                    SaveFileDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    SaveFileDialog.Filter = "PNG (*.png)|*.png"
                    SaveFileDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                        SaveFileDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        SaveFileDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    Using MyBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim myRectangle As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(MyBitmap, myRectangle)
                        If SaveFileDialog.ShowDialog() = DialogResult.OK Then MyBitmap.Save(SaveFileDialog.FileName, Imaging.ImageFormat.Png)
                    End Using
                End Using

            Case Keys.Home
                Try
                    ' Home saves only when the "Home" option is True.
                    If CBool(Options("Home")) = True Then
                        SaveData()
                    Else : Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch : Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If CBool(Options("Ende")) = True Then
                        ' The second button, No, is the default, so pressing Enter in the prompt
                        ' keeps the form open.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            Me.Close()
                        End If
                    Else : Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch : Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Enter
                Try
                    ' These two fields move focus with GetNextControl; every other control gets a
                    ' simulated Tab. With no active control, reading Name throws and the base
                    ' handling runs.
                    If CBool(Options("TabReturn")) = True Then
                        If Me.ActiveControl.Name = "dfLetterTo" Then
                            Me.GetNextControl(Me.ActiveControl, True).Focus()
                        ElseIf Me.ActiveControl.Name = "dfPrintHeader" Then
                            Me.GetNextControl(Me.ActiveControl, True).Focus()
                        Else
                            SendKeys.Send("{TAB}")
                        End If
                    Else : Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch : Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True
    End Function

    Private Sub pbSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' The XML settings are always written. The second SaveSettings call is skipped when
    ''' Functions.IsMono is True.
    ''' </summary>
    Private Sub SaveData()
        SaveSettingsXml()
        If Functions.IsMono = False Then SaveSettings()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub pbPrintTest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbPrintTest.Click
        PrintTest(True)
    End Sub

    ''' <summary>
    ''' When bPrint is False nothing is output, and the page count of the built job is returned.
    ''' When bPrint is True the result is always 0, even if the save dialog is cancelled.
    ''' </summary>
    Private Function PrintTest(ByVal bPrint As Boolean) As Integer
        Using oPrint As New DocumentPrinting(nStyle)
            If Options.ContainsKey("PreviewPages") Then
                oPrint.Preview = CBool(Options("PreviewPages"))
            Else
                oPrint.Preview = True
            End If
            ' Extended height gives 7, or 6 when the patient header is also printed. The value is
            ' used as the table margin and to enlarge nColumnsOrNewPage below.
            Dim nExtendedHight As Integer = 0
            If Me.cbExtendedHight.Checked = True AndAlso Me.cbPatientHeader.Checked = True Then
                nExtendedHight = 6
            ElseIf Me.cbExtendedHight.Checked = True Then
                nExtendedHight = 7
            End If
            oPrint.PreviewWindowState = FormWindowState.Maximized
            oPrint.DocumentName = oLanguage.CT("Testprotokoll Formular")
            oPrint.PrintPaperFoldings = True
            oPrint.PrintDocumentName = True
            oPrint.PrintPageNumber = True
            oPrint.PrintPrintingDate = True
            oPrint.PrintBorder = False
            oPrint.BaseFont = New Font(Me.Font.FontFamily, 8.25F)
            If Options.ContainsKey("PrintSimplePageNumber") AndAlso CBool(Options("PrintSimplePageNumber")) = True Then
                oPrint.PrintPageNumber = False
                oPrint.PrintSimplePageNumber = True
            End If
            If Me.cbPatientHeader.Checked Then GetCaseHeader(oPrint)
            ' The same tDocument is reconfigured and passed to AddDocument three times per block,
            ' so any property not set again keeps its earlier value. Block ids come from column 0
            ' of tblPrintBlock, and test blocks are fetched for today's date.
            For nRow As Integer = 0 To tblPrintBlock.Rows.Count - 1
                Dim dsTestblock As DataSet = GetTestblock(CInt(tblPrintBlock.Item(0, nRow).Value), DateAndTime.Date2ISODate(Date.Now))
                oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
                oPrint.tDocument.oData = " "
                oPrint.AddDocument(oPrint.tDocument)

                oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
                oPrint.tDocument.sColumnVisibles = "v,v"
                oPrint.tDocument.sColumnAlignments = "l,l"
                oPrint.tDocument.sFontStyles = "b,b"
                oPrint.tDocument.sColumnWidths = "80,20"
                oPrint.tDocument.bBorder = False
                ' Columns 0 to 3 of the grid row fill the title, column 3 is read as a date, and
                ' the right-hand cell holds only the "Testdatum" label.
                oPrint.tDocument.oData = New String() {tblPrintBlock.Item(0, nRow).Value.ToString & " " & tblPrintBlock.Item(1, nRow).Value.ToString & "        " & tblPrintBlock.Item(2, nRow).Value.ToString & _
                                                        "         " & oLanguage.CT("Gültig ab") & " " & CDate(tblPrintBlock.Item(3, nRow).Value).ToShortDateString, oLanguage.CT("Testdatum") & " "}
                oPrint.tDocument.nMargin = 2
                ' The first block gets 1; later blocks get their row count plus 2. With extended
                ' height, (nExtendedHight * 2) \ rows is added too: 10 rows and height 7 give 10 +
                ' 14 \ 10 + 2 = 13. Zero rows make the integer division throw, and a missing table
                ' throws as well; both cases land in the Catch and use 2.
                If nRow = 0 Then
                    oPrint.tDocument.nColumnsOrNewPage = 1
                Else
                    Try
                        If nExtendedHight > 0 Then
                            oPrint.tDocument.nColumnsOrNewPage = dsTestblock.Tables(0).Rows.Count + ((nExtendedHight * 2) \ dsTestblock.Tables(0).Rows.Count) + 2
                        Else
                            oPrint.tDocument.nColumnsOrNewPage = dsTestblock.Tables(0).Rows.Count + 2
                        End If
                    Catch ex As Exception
                        oPrint.tDocument.nColumnsOrNewPage = 2
                    End Try
                End If
                oPrint.tDocument.sColumnAlignments = "l"
                oPrint.tDocument.oFont = New Font(Me.Font.FontFamily, 8.25F)
                oPrint.AddDocument(oPrint.tDocument)

                oPrint.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataSet
                oPrint.tDocument.oData = dsTestblock
                ' The eleven column settings match by position. Column 3 is hidden with width 0
                ' and gets no header name below. Text output widens column 2 from 7 to 8.
                oPrint.tDocument.sColumnAlignments = "r,l,r,r,r,l,l,l,l,l,l"
                oPrint.tDocument.sColumnVisibles = "v,v,v,h,v,v,v,v,v,v,v"
                If Me.rbPrintText.Checked = True Then
                    oPrint.tDocument.sColumnWidths = "3,35,8,0,5,5,5,5,5,5,5"
                Else
                    oPrint.tDocument.sColumnWidths = "3,35,7,0,5,5,5,5,5,5,5"
                End If
                ' Without extended height, the table keeps the margin of 2 set for the title line
                ' above.
                If nExtendedHight > 0 Then
                    oPrint.tDocument.nMargin = nExtendedHight
                End If
                oPrint.tDocument.bLongNameSubFooter = True
                oPrint.tDocument.nLongNameColumn = 1
                oPrint.tDocument.nColumnsOrNewPage = 0

                oPrint.tDocument.dicColumnHeaderNames = New Dictionary(Of Integer, String)
                oPrint.tDocument.dicColumnHeaderNames.Add(0, oLanguage.CT("Po"))
                oPrint.tDocument.dicColumnHeaderNames.Add(1, oLanguage.CT("Substanz"))
                oPrint.tDocument.dicColumnHeaderNames.Add(2, oLanguage.CT("Konz"))
                oPrint.tDocument.dicColumnHeaderNames.Add(4, oLanguage.CT("Veh"))
                ' The first radio option uses boxes 1 to 6 as headers for columns 5 to 10;
                ' otherwise boxes 7 to 12 are used. Empty box texts give empty headers.
                If Me.rbTyp1.Checked = True Then
                    oPrint.tDocument.dicColumnHeaderNames.Add(5, Me.coTime1.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(6, Me.coTime2.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(7, Me.coTime3.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(8, Me.coTime4.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(9, Me.coTime5.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(10, Me.coTime6.Text)
                Else
                    oPrint.tDocument.dicColumnHeaderNames.Add(5, Me.coTime7.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(6, Me.coTime8.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(7, Me.coTime9.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(8, Me.coTime10.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(9, Me.coTime11.Text)
                    oPrint.tDocument.dicColumnHeaderNames.Add(10, Me.coTime12.Text)
                End If
                oPrint.tDocument.bHeader = True
                oPrint.tDocument.bBorder = True
                oPrint.tDocument.oFont = New Font(Me.Font.FontFamily, 8.25F)
                oPrint.AddDocument(oPrint.tDocument)
            Next
            ' The long-name sub footer is switched off only after all blocks are added, and
            ' GetReportHeader is called last.
            oPrint.tDocument.bLongNameSubFooter = False
            oPrint.tDocument.bHeader = True
            GetReportHeader(oPrint)
            If bPrint = True Then
                ' File export is chosen by the radio button, and the format comes from the
                ' extension the user types. Any extension other than .xml or .pdf, including files
                ' picked with the "*.*" filter, is written as plain text.
                If Me.rbPrintText.Checked = True Then
                    If Options.ContainsKey("TextFileName") = True Then
                        ' A TextFileName option takes precedence for the start folder, even when
                        ' its value is empty.
                        Me.ofdSave.InitialDirectory = Options("TextFileName").ToString.Trim
                    ElseIf Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                        ofdSave.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        ofdSave.InitialDirectory = Directorys.GetBaseDirectory
                    End If
                    ofdSave.FileName = oLanguage.CT("Testprotokoll-Form")
                    ofdSave.Filter = oLanguage.CT("PDF-Datei") & " (*.pdf)|*.pdf|" & oLanguage.CT("Textdatei") & " (*.txt)|*.txt|" & oLanguage.CT("XML-Datei") & " (*.xml)|*.xml|" & oLanguage.CT("Alle Dateien") & " (*.*)|*.*"
                    If ofdSave.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        Dim sData As String = ""
                        If Files.GetFileExtension(ofdSave.FileName).ToLower = ".xml" Then
                            sData = oPrint.PrintToXsdXml.ToString
                            Using oRead As New ReadWrite
                                oRead.WriteToFile(ofdSave.FileName, sData)
                            End Using
                        ElseIf Files.GetFileExtension(ofdSave.FileName).ToLower = ".pdf" Then
                            oPrint.PrintToPdf(ofdSave.FileName)
                            ' After the PDF is written, it is opened with the shell's default
                            ' handler for the file type.
                            Using oProcess As New Process
                                oProcess.StartInfo.UseShellExecute = True
                                oProcess.StartInfo.FileName = ofdSave.FileName
                                oProcess.Start()
                            End Using
                        Else
                            sData = oPrint.PrintToText.ToString
                            Using oRead As New ReadWrite
                                Try
                                    ' Text is appended only when TextFileAppend is True. A missing
                                    ' or non-Boolean option throws and falls back to overwriting
                                    ' the file.
                                    If CBool(Options("TextFileAppend")) = True Then
                                        oRead.AppendStringToFile(ofdSave.FileName, sData)
                                    Else
                                        oRead.WriteToFile(ofdSave.FileName, sData)
                                    End If
                                Catch
                                    oRead.WriteToFile(ofdSave.FileName, sData)
                                End Try
                            End Using
                            Me.OpenEditor(ofdSave.FileName)
                        End If
                    End If
                Else
                    ' Without text export the job goes to DocumentPrinting.Print. Preview was set
                    ' earlier from PreviewPages and is on when that option is missing.
                    oPrint.Print()
                End If
            Else
                Return oPrint.PageCount
            End If
        End Using
        Return 0
    End Function
End Class
