' Loads the options dialog from the shared oOptions key/value map. For each setting key that is
' present, the value is converted to a Color, Integer, Decimal, Boolean or text and pushed into
' its control; when a key is absent, the control gets a built-in default. From the YearsOld key
' onward, most absent keys are also added to oOptions with that default, so the map leaves this
' method holding those entries. The earlier settings and the combo indices are only shown, not
' stored. A global ivdkglob.ini in the base directory is read before the FORMATSTRING keys so its
' export format can seed them, and any conversion or control-range error outside the local Try
' blocks propagates to the caller.
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Compression
Imports System.Web
Imports System.Text
Imports System.Net.Mail

Partial Public Class WadOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True once every setting has been applied. There is no False path, so a failure
    ''' reaches the caller only as an exception from a conversion or a control assignment.
    ''' </summary>
    Private Function PopulateSettings() As Boolean

        ' The color is stored as a packed ARGB Integer, so FromArgb(Integer) restores alpha as
        ' well; for example, a stored -1 (all bits set) gives opaque white. Without the key, the
        ' pale yellow RGB 254,254,216 is used with full alpha.
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            oAlternatingRowsColor = Drawing.Color.FromArgb(CType(oOptions.Item("AlternatingRowsColor"), Integer))
        Else
            oAlternatingRowsColor = Drawing.Color.FromArgb(254, 254, 216)
        End If

        ' The swatch is drawn into a fresh bitmap the size of the picture box. It must be assigned
        ' to Image before Graphics.FromImage below, because that call draws on whatever Image
        ' holds at that moment.
        Dim bp As Bitmap = New Bitmap(Me.picAlternatingRowsColor.Width, Me.picAlternatingRowsColor.Height)
        Me.picAlternatingRowsColor.Image = bp

        ' The Using blocks dispose the Graphics and the brush right after the whole surface from
        ' 0,0 to the box's width and height is filled. The bitmap itself stays alive as the
        ' picture's image.
        Using g As Graphics = Graphics.FromImage(Me.picAlternatingRowsColor.Image)

            Using brush As SolidBrush = New SolidBrush(oAlternatingRowsColor)
                g.FillRectangle(brush, 0, 0, Me.picAlternatingRowsColor.Width, Me.picAlternatingRowsColor.Height)
            End Using

        End Using

        ' For the plain text settings in this first group, a missing key clears the field. Nothing
        ' is written back to oOptions for these early keys.
        If oOptions.ContainsKey("SMTPMailAdress") Then
            Me.dfSMTPMailAdress.Text = oOptions.Item("SMTPMailAdress").ToString
        Else
            Me.dfSMTPMailAdress.Text = ""
        End If

        If oOptions.ContainsKey("SMTPSubject") Then
            Me.coSubject.Text = oOptions.Item("SMTPSubject").ToString
        Else
            Me.coSubject.Text = ""
        End If

        If oOptions.ContainsKey("UpdateFolder") Then
            Me.dfIntranetUpdate.Text = oOptions.Item("UpdateFolder").ToString
        Else
            Me.dfIntranetUpdate.Text = ""
        End If

        ' A missing transfer folder is derived instead of cleared. With sErrorLogPath "C:\Logs"
        ' the field becomes "C:\Logs\DataExport"; if that path is empty or only spaces, the
        ' DataExport folder under Directorys.GetBaseDirectory is used instead.
        If oOptions.ContainsKey("TransferFolder") Then
            Me.dfTransfer.Text = oOptions.Item("TransferFolder").ToString
        Else
            If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                Me.dfTransfer.Text = System.IO.Path.Combine(tConnection.sErrorLogPath, "DataExport")
            Else
                Me.dfTransfer.Text = System.IO.Path.Combine(Directorys.GetBaseDirectory, "DataExport")
            End If
        End If

        If oOptions.ContainsKey("SMTPLogin") Then
            Me.dfSMTPLogin.Text = oOptions.Item("SMTPLogin").ToString
        Else
            Me.dfSMTPLogin.Text = ""
        End If

        If oOptions.ContainsKey("SMTPUser") Then
            Me.dfSMTPUser.Text = oOptions.Item("SMTPUser").ToString
        Else
            Me.dfSMTPUser.Text = ""
        End If

        If oOptions.ContainsKey("SMTPServer") Then
            Me.dfSMTPServer.Text = oOptions.Item("SMTPServer").ToString
        Else
            Me.dfSMTPServer.Text = ""
        End If

        ' Convert.ToInt32 accepts a stored string or number. Assigning the result to the up-down
        ' control's Value raises ArgumentOutOfRangeException if it lies outside the control's
        ' Minimum..Maximum, and this method does not catch it. The defaults are port 25 and
        ' timeout 30000.
        If oOptions.ContainsKey("SMTPPort") Then
            Me.udSMTPPort.Value = System.Convert.ToInt32(oOptions.Item("SMTPPort"))
        Else
            Me.udSMTPPort.Value = 25
        End If

        If oOptions.ContainsKey("SMTPTimeout") Then
            Me.udSMTPTimeout.Value = System.Convert.ToInt32(oOptions.Item("SMTPTimeout"))
        Else
            Me.udSMTPTimeout.Value = 30000
        End If

        ' CType to Boolean accepts a Boolean or a string such as "True", "False", "1" or "0". VB
        ' converts numeric strings by value, so "0" is False and any other number is True.
        ' Self-copy and SSL default to checked when the key is missing.
        If oOptions.ContainsKey("SMTPSelfCopy") Then
            Me.cbSMTPSelfCopy.Checked = CType(oOptions.Item("SMTPSelfCopy"), Boolean)
        Else
            Me.cbSMTPSelfCopy.Checked = True
        End If

        If oOptions.ContainsKey("SMTPSsl") Then
            Me.cbSMTPSsl.Checked = CType(oOptions.Item("SMTPSsl"), Boolean)
        Else
            Me.cbSMTPSsl.Checked = True
        End If

        If oOptions.ContainsKey("SMTPSendToFolder") Then
            Me.cbSMTPSendToFolder.Checked = CType(oOptions.Item("SMTPSendToFolder"), Boolean)
        Else
            Me.cbSMTPSendToFolder.Checked = False
        End If

        If oOptions.ContainsKey("SMTPFolder") Then
            Me.dfSMTPFolder.Text = oOptions.Item("SMTPFolder").ToString
        Else
            Me.dfSMTPFolder.Text = ""
        End If

        If oOptions.ContainsKey("HFG") Then
            Me.cbHfg.Checked = CType(oOptions.Item("HFG"), Boolean)
        Else
            Me.cbHfg.Checked = False
        End If

        If oOptions.ContainsKey("Zip") Then
            Me.cbZip.Checked = CType(oOptions.Item("Zip"), Boolean)
        Else
            Me.cbZip.Checked = True
        End If

        If oOptions.ContainsKey("PrintSimplePageNumber") Then
            Me.cbPrintSimplePageNumber.Checked = CType(oOptions.Item("PrintSimplePageNumber"), Boolean)
        Else
            Me.cbPrintSimplePageNumber.Checked = False
        End If

        If oOptions.ContainsKey("NoTyp1Printing") Then
            Me.cbNoTyp1Printing.Checked = CType(oOptions.Item("NoTyp1Printing"), Boolean)
        Else
            Me.cbNoTyp1Printing.Checked = False
        End If

        If oOptions.ContainsKey("SortPrinting") Then
            Me.cbSortPrinting.Checked = CType(oOptions.Item("SortPrinting"), Boolean)
        Else
            Me.cbSortPrinting.Checked = False
        End If

        If oOptions.ContainsKey("FullReactionOnly") Then
            Me.cbFullReactionOnly.Checked = CType(oOptions.Item("FullReactionOnly"), Boolean)
        Else
            Me.cbFullReactionOnly.Checked = False
        End If

        ' Stored values 0 and 2 both select rbOther, and 1 selects rbSmtp. Any other number falls
        ' into Case Else and leaves both radio buttons as they were, while a missing key selects
        ' rbOther.
        If oOptions.ContainsKey("Transfer") Then
            Select Case System.Convert.ToInt32(oOptions.Item("Transfer"))
                Case 0
                    Me.rbOther.Checked = True
                Case 1
                    Me.rbSmtp.Checked = True
                Case 2
                    Me.rbOther.Checked = True
                Case Else
            End Select
        Else
            Me.rbOther.Checked = True
        End If

        ' Numeric settings are converted with CType to Decimal for the NumericUpDown, so a stored
        ' string such as "2" works. From here on, a missing key is written back as a string
        ' default ("2", "0", "14") so that later readers of oOptions find it.
        If oOptions.ContainsKey("YearsOld") Then
            Me.nudDisableYears.Value = CType(oOptions.Item("YearsOld"), Decimal)
        Else
            ' Add is reached only when ContainsKey was false, so it never meets an existing entry
            ' for the same key.
            oOptions.Add("YearsOld", "2")
            Me.nudDisableYears.Value = 2
        End If

        If oOptions.ContainsKey("ErrorDate") Then
            Me.nudErrorDate.Value = CType(oOptions.Item("ErrorDate"), Decimal)
        Else
            oOptions.Add("ErrorDate", "0")
            Me.nudErrorDate.Value = 0
        End If

        If oOptions.ContainsKey("TransferNext") Then
            Me.nudTransferNext.Value = CType(oOptions.Item("TransferNext"), Decimal)
        Else
            oOptions.Add("TransferNext", "14")
            Me.nudTransferNext.Value = 14
        End If

        ' Text settings in this section store an empty string when missing, so the key exists
        ' afterwards with an empty value.
        If oOptions.ContainsKey("TextFileName") Then
            Me.dfTextFile.Text = oOptions.Item("TextFileName").ToString
        Else
            oOptions.Add("TextFileName", "")
            Me.dfTextFile.Text = ""
        End If

        If oOptions.ContainsKey("KisOutput") Then
            Me.dfKisOutputFolder.Text = oOptions.Item("KisOutput").ToString
        Else
            oOptions.Add("KisOutput", "")
            Me.dfKisOutputFolder.Text = ""
        End If

        If oOptions.ContainsKey("KisOutput2") Then
            Me.dfKisOutputFolder2.Text = oOptions.Item("KisOutput2").ToString
        Else
            oOptions.Add("KisOutput2", "")
            Me.dfKisOutputFolder2.Text = ""
        End If

        If oOptions.ContainsKey("KisOutput3") Then
            Me.dfKisOutputFolder3.Text = oOptions.Item("KisOutput3").ToString
        Else
            oOptions.Add("KisOutput3", "")
            Me.dfKisOutputFolder3.Text = ""
        End If

        If oOptions.ContainsKey("KisOutput4") Then
            Me.dfKisOutputFolder4.Text = oOptions.Item("KisOutput4").ToString
        Else
            oOptions.Add("KisOutput4", "")
            Me.dfKisOutputFolder4.Text = ""
        End If

        If oOptions.ContainsKey("EditorPath") Then
            Me.dfEditor.Text = oOptions.Item("EditorPath").ToString
        Else
            oOptions.Add("EditorPath", "")
            Me.dfEditor.Text = ""
        End If

        If oOptions.ContainsKey("KisFormatstring") Then
            Me.dfKisOutputFormat.Text = oOptions.Item("KisFormatstring").ToString
        Else
            oOptions.Add("KisFormatstring", "")
            Me.dfKisOutputFormat.Text = ""
        End If

        ' The comparison is made case-insensitive by lowercasing: "CSV" or "csv" selects the .csv
        ' button. Every other stored value, including "txt" or an empty string, selects the .txt
        ' button.
        If oOptions.ContainsKey("CsvExtension") Then
            If oOptions.Item("CsvExtension").ToString.ToLower = "csv" Then
                Me.rbCsvExtensionCsv.Checked = True
            Else
                Me.rbCsvExtensionTxt.Checked = True
            End If
        Else
            oOptions.Add("CsvExtension", "csv")
            Me.rbCsvExtensionCsv.Checked = True
        End If

        ' Only ",", ";" and "|" are recognized, mapping to combo indices 0, 1 and 2. Any other
        ' value, or a missing key, leaves the combo selection unchanged and adds nothing to
        ' oOptions.
        If oOptions.ContainsKey("CsvDelimiter") Then
            Select Case oOptions.Item("CsvDelimiter").ToString
                Case ","
                    Me.coDelimiter.SelectedIndex = 0
                Case ";"
                    Me.coDelimiter.SelectedIndex = 1
                Case "|"
                    Me.coDelimiter.SelectedIndex = 2
                Case Else
            End Select
        End If

        ' The logo path is shown in the text field even if loading the image fails. When the path
        ' is non-blank, SizeMode is set before the file is assigned. Any exception from loading
        ' the file is swallowed, so a missing or unreadable image does not stop the remaining
        ' settings from loading.
        If oOptions.ContainsKey("LogoFile") Then
            Me.dfPrintLogo.Text = oOptions.Item("LogoFile").ToString
            If Not String.IsNullOrWhiteSpace(Me.dfPrintLogo.Text) Then
                Me.picPrintLogo.SizeMode = 8
                Try
                    Me.picPrintLogo.File = Me.dfPrintLogo.Text
                Catch : End Try
            End If
        Else
            oOptions.Add("LogoFile", "")
            Me.dfPrintLogo.Text = ""
        End If

        ' Positions 0, 1 and 2 map to the left, middle and right buttons; other numbers leave the
        ' buttons untouched. The header and footer positions below follow the same pattern.
        If oOptions.ContainsKey("LogoPosition") Then
            Select Case System.Convert.ToInt32(oOptions.Item("LogoPosition"))
                Case 0
                    Me.rbPrintLogoL.Checked = True
                Case 1
                    Me.rbPrintLogoM.Checked = True
                Case 2
                    Me.rbPrintLogoR.Checked = True
                Case Else
            End Select
        Else
            oOptions.Add("LogoPosition", "0")
            Me.rbPrintLogoL.Checked = True
        End If

        ' These indices are applied directly, so a stored value outside the combo's item range
        ' makes SelectedIndex throw. The defaults are index 2 for the first output folder and 9
        ' for the other three, and none of the four is written back to oOptions.
        If oOptions.ContainsKey("KisOutputFormat") Then
            Me.coKisOutputFolder.SelectedIndex = System.Convert.ToInt32(oOptions.Item("KisOutputFormat"))
        Else
            Me.coKisOutputFolder.SelectedIndex = 2
        End If

        If oOptions.ContainsKey("KisOutputFormat2") Then
            Me.coKisOutputFolder2.SelectedIndex = System.Convert.ToInt32(oOptions.Item("KisOutputFormat2"))
        Else
            Me.coKisOutputFolder2.SelectedIndex = 9
        End If

        If oOptions.ContainsKey("KisOutputFormat3") Then
            Me.coKisOutputFolder3.SelectedIndex = System.Convert.ToInt32(oOptions.Item("KisOutputFormat3"))
        Else
            Me.coKisOutputFolder3.SelectedIndex = 9
        End If

        If oOptions.ContainsKey("KisOutputFormat4") Then
            Me.coKisOutputFolder4.SelectedIndex = System.Convert.ToInt32(oOptions.Item("KisOutputFormat4"))
        Else
            Me.coKisOutputFolder4.SelectedIndex = 9
        End If

        ' Only the codes 0, 1, 2, 3, 4, 6 and 8 have a button. A stored 5, 7 or any other value
        ' leaves all KisSystem radio buttons as they were.
        If oOptions.ContainsKey("KisSystem") Then
            Select Case System.Convert.ToInt32(oOptions.Item("KisSystem"))
                Case 0
                    Me.rbKisSystemNone.Checked = True
                Case 1
                    Me.rbKisSystemPdf.Checked = True
                Case 2
                    Me.rbKisSystemXml.Checked = True
                Case 3
                    Me.rbKisSystemText.Checked = True
                Case 4
                    Me.rbKisSystemCsv.Checked = True
                Case 6
                    Me.rbKisSystemHtml.Checked = True
                Case 8
                    Me.rbKisSystemPdfXml.Checked = True
                Case Else
            End Select
        Else
            oOptions.Add("KisSystem", "0")
            Me.rbKisSystemNone.Checked = True
        End If

        If oOptions.ContainsKey("HeaderPosition") Then
            Select Case System.Convert.ToInt32(oOptions.Item("HeaderPosition"))
                Case 0
                    Me.rbPrintHeaderL.Checked = True
                Case 1
                    Me.rbPrintHeaderM.Checked = True
                Case 2
                    Me.rbPrintHeaderR.Checked = True
                Case Else
            End Select
        Else
            oOptions.Add("HeaderPosition", "0")
            Me.rbPrintHeaderL.Checked = True
        End If

        If oOptions.ContainsKey("FooterPosition") Then
            Select Case System.Convert.ToInt32(oOptions.Item("FooterPosition"))
                Case 0
                    Me.rbPrintFooterL.Checked = True
                Case 1
                    Me.rbPrintFooterM.Checked = True
                Case 2
                    Me.rbPrintFooterR.Checked = True
                Case Else
            End Select
        Else
            oOptions.Add("FooterPosition", "0")
            Me.rbPrintFooterL.Checked = True
        End If

        ' For this family of flags, a stored true checks the box, but a stored false leaves the
        ' checkbox in whatever state it already had, because that case has no Else. Only a missing
        ' key forces the default state, which is stored as the string "0" or "1".
        If oOptions.ContainsKey("LogoBackground") Then
            If CType(oOptions.Item("LogoBackground"), Boolean) Then
                Me.cbPrintLogoBackground.Checked = True
            End If
        Else
            oOptions.Add("LogoBackground", "0")
            Me.cbPrintLogoBackground.Checked = False
        End If

        If oOptions.ContainsKey("PrintHeaderBold") Then
            If CType(oOptions.Item("PrintHeaderBold"), Boolean) Then
                Me.cbPrintHeaderBold.Checked = True
            End If
        Else
            oOptions.Add("PrintHeaderBold", "0")
            Me.cbPrintHeaderBold.Checked = False
        End If

        If oOptions.ContainsKey("PrintFooterBold") Then
            If CType(oOptions.Item("PrintFooterBold"), Boolean) Then
                Me.cbPrintFooterBold.Checked = True
            End If
        Else
            oOptions.Add("PrintFooterBold", "0")
            Me.cbPrintFooterBold.Checked = False
        End If

        If oOptions.ContainsKey("FreeText") Then
            Me.dfFreeText.Text = oOptions.Item("FreeText").ToString
        Else
            oOptions.Add("FreeText", "")
            Me.dfFreeText.Text = ""
        End If

        ' A stored true chooses append and a stored false chooses overwrite. A missing key means
        ' append and stores "1".
        If oOptions.ContainsKey("TextFileAppend") Then
            If CType(oOptions.Item("TextFileAppend"), Boolean) Then
                Me.rbTextFileAppend.Checked = True
            Else
                Me.rbTextFileOveride.Checked = True
            End If
        Else
            oOptions.Add("TextFileAppend", "1")
            Me.rbTextFileAppend.Checked = True
        End If

        ' DefaultTime has two fixed codes and a free form. "0" fills the first three time combos
        ' with the texts for the ids k, m and o, and "1" uses m, o and q. These two branches index
        ' dicDefaultTimeTimeId directly, so those ids must exist in it.
        If oOptions.ContainsKey("DefaultTime") Then
            If oOptions.Item("DefaultTime").ToString = "0" Then
                Me.coDefaultTime1.Text = Me.dicDefaultTimeTimeId("k")
                Me.coDefaultTime2.Text = Me.dicDefaultTimeTimeId("m")
                Me.coDefaultTime3.Text = Me.dicDefaultTimeTimeId("o")
            ElseIf oOptions.Item("DefaultTime").ToString = "1" Then
                Me.coDefaultTime1.Text = Me.dicDefaultTimeTimeId("m")
                Me.coDefaultTime2.Text = Me.dicDefaultTimeTimeId("o")
                Me.coDefaultTime3.Text = Me.dicDefaultTimeTimeId("q")
            Else
                ' Any other value is read as up to four ids separated by "|", and each id fills
                ' its combo only if the dictionary knows it. With "m|o", the first two combos are
                ' filled, then reading index 2 throws and the Catch swallows it, so combos 3 and 4
                ' keep their previous text.
                Try
                    Dim sDefaultTime As String() = oOptions.Item("DefaultTime").ToString.Split("|"c)
                    If Me.dicDefaultTimeTimeId.ContainsKey(sDefaultTime(0)) Then
                        Me.coDefaultTime1.Text = Me.dicDefaultTimeTimeId(sDefaultTime(0))
                    End If
                    If Me.dicDefaultTimeTimeId.ContainsKey(sDefaultTime(1)) Then
                        Me.coDefaultTime2.Text = Me.dicDefaultTimeTimeId(sDefaultTime(1))
                    End If
                    If Me.dicDefaultTimeTimeId.ContainsKey(sDefaultTime(2)) Then
                        Me.coDefaultTime3.Text = Me.dicDefaultTimeTimeId(sDefaultTime(2))
                    End If
                    If Me.dicDefaultTimeTimeId.ContainsKey(sDefaultTime(3)) Then
                        Me.coDefaultTime4.Text = Me.dicDefaultTimeTimeId(sDefaultTime(3))
                    End If
                Catch
                End Try
            End If
        Else
            ' Each default id is checked before use, so a dictionary without m, o or q leaves that
            ' combo as it was. The fourth combo is not touched in this branch.
            If Me.dicDefaultTimeTimeId.ContainsKey("m") Then
                Me.coDefaultTime1.Text = Me.dicDefaultTimeTimeId("m")
            End If
            If Me.dicDefaultTimeTimeId.ContainsKey("o") Then
                Me.coDefaultTime2.Text = Me.dicDefaultTimeTimeId("o")
            End If
            If Me.dicDefaultTimeTimeId.ContainsKey("q") Then
                Me.coDefaultTime3.Text = Me.dicDefaultTimeTimeId("q")
            End If
            ' The stored default "m|o|q|" splits into four parts with an empty fourth. On the next
            ' load, the free-form branch therefore fills three combos and reaches index 3 without
            ' going out of range.
            oOptions.Add("DefaultTime", "m|o|q|")
        End If

        ' Key names and control names do not always match: SortLikeGarvovia feeds cbSort,
        ' DataExportVersion3 feeds cbDataExportVersion2, ResultProtocollWithReactions feeds
        ' cbWastePaper, and WithNorvivexAnamnese feeds cbEccsa. The pairing written here is what
        ' links each key to its checkbox.
        If oOptions.ContainsKey("SortLikeGarvovia") Then
            If CType(oOptions.Item("SortLikeGarvovia"), Boolean) Then
                Me.cbSort.Checked = True
            End If
        Else
            oOptions.Add("SortLikeGarvovia", "0")
            Me.cbSort.Checked = False
        End If

        If oOptions.ContainsKey("StationInput") Then
            If CType(oOptions.Item("StationInput"), Boolean) Then
                Me.cbStation.Checked = True
            End If
        Else
            oOptions.Add("StationInput", "0")
            Me.cbStation.Checked = False
        End If

        If oOptions.ContainsKey("DataExportVersion3") Then
            If CType(oOptions.Item("DataExportVersion3"), Boolean) Then
                Me.cbDataExportVersion2.Checked = True
            End If
        Else
            oOptions.Add("DataExportVersion3", "0")
            Me.cbDataExportVersion2.Checked = False
        End If

        ' Unlike most flags, ChooseSubstance defaults to checked and stores "1" when missing.
        ' GlobalProtocolReadingTimes, MessageIfDoubleSubstance, DropdownIfPatientWithManyCases,
        ' ClassicTabPage and PreviewPages do the same.
        If oOptions.ContainsKey("ChooseSubstance") Then
            If CType(oOptions.Item("ChooseSubstance"), Boolean) Then
                Me.cbSubstance.Checked = True
            End If
        Else
            oOptions.Add("ChooseSubstance", "1")
            Me.cbSubstance.Checked = True
        End If

        If oOptions.ContainsKey("ResultProtocollWithReactions") Then
            If CType(oOptions.Item("ResultProtocollWithReactions"), Boolean) Then
                Me.cbWastePaper.Checked = True
            End If
        Else
            oOptions.Add("ResultProtocollWithReactions", "0")
            Me.cbWastePaper.Checked = False
        End If

        If oOptions.ContainsKey("NorvivexExtendedTestSeriesManagement") Then
            If CType(oOptions.Item("NorvivexExtendedTestSeriesManagement"), Boolean) Then
                Me.cbNorvivexExtendedTestSeriesManagement.Checked = True
            End If
        Else
            oOptions.Add("NorvivexExtendedTestSeriesManagement", "0")
            Me.cbNorvivexExtendedTestSeriesManagement.Checked = False
        End If

        If oOptions.ContainsKey("GlobalProtocolReadingTimes") Then
            If CType(oOptions.Item("GlobalProtocolReadingTimes"), Boolean) Then
                Me.cbGlobalProtocolReadingTimes.Checked = True
            End If
        Else
            oOptions.Add("GlobalProtocolReadingTimes", "1")
            Me.cbGlobalProtocolReadingTimes.Checked = True
        End If

        If oOptions.ContainsKey("MessageIfDoubleSubstance") Then
            If CType(oOptions.Item("MessageIfDoubleSubstance"), Boolean) Then
                Me.cbDoubleTesting.Checked = True
            End If
        Else
            oOptions.Add("MessageIfDoubleSubstance", "1")
            Me.cbDoubleTesting.Checked = True
        End If

        If oOptions.ContainsKey("DropdownIfPatientWithManyCases") Then
            If CType(oOptions.Item("DropdownIfPatientWithManyCases"), Boolean) Then
                Me.cbManyCases.Checked = True
            End If
        Else
            oOptions.Add("DropdownIfPatientWithManyCases", "1")
            Me.cbManyCases.Checked = True
        End If

        If oOptions.ContainsKey("ClassicTabPage") Then
            If CType(oOptions.Item("ClassicTabPage"), Boolean) Then
                Me.cbClassicTabPage.Checked = True
            End If
        Else
            oOptions.Add("ClassicTabPage", "1")
            Me.cbClassicTabPage.Checked = True
        End If

        If oOptions.ContainsKey("Maximize") Then
            If CType(oOptions.Item("Maximize"), Boolean) Then
                Me.cbMaximize.Checked = True
            End If
        Else
            oOptions.Add("Maximize", "0")
            Me.cbMaximize.Checked = False
        End If

        If oOptions.ContainsKey("ExamdateAsTestdate") Then
            If CType(oOptions.Item("ExamdateAsTestdate"), Boolean) Then
                Me.cbExamdateAsTestdate.Checked = True
            End If
        Else
            oOptions.Add("ExamdateAsTestdate", "0")
            Me.cbExamdateAsTestdate.Checked = False
        End If

        If oOptions.ContainsKey("MaximizeAnamnese") Then
            If CType(oOptions.Item("MaximizeAnamnese"), Boolean) Then
                Me.cbMaximizeAnamnese.Checked = True
            End If
        Else
            oOptions.Add("MaximizeAnamnese", "0")
            Me.cbMaximizeAnamnese.Checked = False
        End If

        If oOptions.ContainsKey("MaximizeReaction") Then
            If CType(oOptions.Item("MaximizeReaction"), Boolean) Then
                Me.cbMaximizeReaction.Checked = True
            End If
        Else
            oOptions.Add("MaximizeReaction", "0")
            Me.cbMaximizeReaction.Checked = False
        End If

        If oOptions.ContainsKey("Ende") Then
            If CType(oOptions.Item("Ende"), Boolean) Then
                Me.cbEnd.Checked = True
            End If
        Else
            oOptions.Add("Ende", "0")
            Me.cbEnd.Checked = False
        End If

        If oOptions.ContainsKey("Home") Then
            If CType(oOptions.Item("Home"), Boolean) Then
                Me.cbHome.Checked = True
            End If
        Else
            oOptions.Add("Home", "0")
            Me.cbHome.Checked = False
        End If

        If oOptions.ContainsKey("TabReturn") Then
            If CType(oOptions.Item("TabReturn"), Boolean) Then
                Me.cbTab.Checked = True
            End If
        Else
            oOptions.Add("TabReturn", "0")
            Me.cbTab.Checked = False
        End If

        If oOptions.ContainsKey("WithNorvivexAnamnese") Then
            If CType(oOptions.Item("WithNorvivexAnamnese"), Boolean) Then
                Me.cbEccsa.Checked = True
            End If
        Else
            oOptions.Add("WithNorvivexAnamnese", "0")
            Me.cbEccsa.Checked = False
        End If

        If oOptions.ContainsKey("RelevanceTree") Then
            If CType(oOptions.Item("RelevanceTree"), Boolean) Then
                Me.cbRelevanceTree.Checked = True
            End If
        Else
            oOptions.Add("RelevanceTree", "0")
            Me.cbRelevanceTree.Checked = False
        End If

        ' beim starten klinische anamnese neben der reaktionstabelle anzeigen - festverdrahtet
        Me.cbAnamnese2.Checked = True

        If oOptions.ContainsKey("PasswordFromServer") Then
            If CType(oOptions.Item("PasswordFromServer"), Boolean) Then
                Me.cbPasswordFromServer.Checked = True
            End If
        Else
            oOptions.Add("PasswordFromServer", "0")
            Me.cbPasswordFromServer.Checked = False
        End If

        If oOptions.ContainsKey("PreviewPages") Then
            If CType(oOptions.Item("PreviewPages"), Boolean) Then
                Me.cbPrintPreview.Checked = True
            End If
        Else
            oOptions.Add("PreviewPages", "1")
            Me.cbPrintPreview.Checked = True
        End If

        If oOptions.ContainsKey("DefaultKltxLetterID") Then
            Me.dfLetterTo.Text = oOptions.Item("DefaultKltxLetterID").ToString
        Else
            oOptions.Add("DefaultKltxLetterID", "")
            Me.dfLetterTo.Text = ""
        End If

        ' Zoom has no default branch. Without the key, the up-down keeps the value it already had
        ' and nothing is stored.
        If oOptions.ContainsKey("Zoom") Then
            Me.nudZoom.Value = System.Convert.ToInt32(oOptions.Item("Zoom"))
        End If

        ' FontCorrection drives cbZoom. A missing key unchecks the box without storing anything.
        If oOptions.ContainsKey("FontCorrection") Then
            Me.cbZoom.Checked = CType(oOptions.Item("FontCorrection"), Boolean)
        Else
            Me.cbZoom.Checked = False
        End If

        ' The header is one stored string holding up to three lines. Vertical tabs become carriage
        ' returns, the text is split on carriage returns, tabs are removed and each line is
        ' trimmed. For "A" & vbCrLf & "B", the parts are "A" and a linefeed followed by "B"; Trim
        ' strips the linefeed, giving "A" and "B".
        If oOptions.ContainsKey("Header") Then
            Dim asHeaderLines As String() = oOptions.Item("Header").ToString.Replace(ControlChars.VerticalTab, ControlChars.Cr).Split(ControlChars.Cr)
            Try
                ' With fewer than three parts, the first missing index throws and the empty Catch
                ' stops there. The earlier header fields stay set and the rest keep their previous
                ' text. The footer below does the same with two lines.
                Me.dfPrintHeader1.Text = asHeaderLines(0).Replace(ControlChars.Tab, "").Trim
                Me.dfPrintHeader2.Text = asHeaderLines(1).Replace(ControlChars.Tab, "").Trim
                Me.dfPrintHeader3.Text = asHeaderLines(2).Replace(ControlChars.Tab, "").Trim
            Catch : End Try
        Else
            oOptions.Add("Header", "")
            Me.dfPrintHeader1.Text = ""
            Me.dfPrintHeader2.Text = ""
            Me.dfPrintHeader3.Text = ""
        End If

        If oOptions.ContainsKey("Footer") Then
            Dim asFooterLines As String() = oOptions.Item("Footer").ToString.Replace(ControlChars.VerticalTab, ControlChars.Cr).Split(ControlChars.Cr)
            Try
                Me.dfPrintFooter1.Text = asFooterLines(0).Replace(ControlChars.Tab, "").Trim
                Me.dfPrintFooter2.Text = asFooterLines(1).Replace(ControlChars.Tab, "").Trim
            Catch : End Try
        Else
            oOptions.Add("Footer", "")
            Me.dfPrintFooter1.Text = ""
            Me.dfPrintFooter2.Text = ""
        End If

        ' The ini file is read before the FORMATSTRING keys so its values can act as defaults for
        ' them. Each read has its own Try, so a failing checked-flag read still lets the format
        ' text be read.
        If Files.ExistFile(System.IO.Path.Combine(Directorys.GetBaseDirectory, "ivdkglob.ini")) Then
            Dim ini As IniFile = New IniFile(System.IO.Path.Combine(Directorys.GetBaseDirectory, "ivdkglob.ini"))
            Try
                ' Only the exact text "1" checks the box; any other value, or a read error, leaves
                ' it unchanged.
                If ini.ReadIniFile("FORMATSTRING_CHECKED", "EXPORT") = "1" Then
                    Me.cbPrintFormat.Checked = True
                End If
            Catch : End Try
            Try
                Me.dfPrintFormat.Text = ini.ReadIniFile("FORMATSTRING", "EXPORT")
            Catch : End Try
            ' A blank format from the ini falls back to "%N_%V_%D_%F_%S". The Kis output format
            ' gets the same default only when KisFormatstring left it blank and this ini file
            ' exists.
            If String.IsNullOrWhiteSpace(dfPrintFormat.Text) Then
                dfPrintFormat.Text = "%N_%V_%D_%F_%S"
            End If
            If String.IsNullOrWhiteSpace(dfKisOutputFormat.Text) Then
                dfKisOutputFormat.Text = "%N_%V_%D_%F_%S"
            End If
        End If

        ' A stored option overrides the ini when present, but only in the true direction; a stored
        ' false keeps the result taken from the ini. When the key is missing, the current checkbox
        ' state is recorded as "1" or "0", so later loads no longer depend on the file.
        If oOptions.ContainsKey("FORMATSTRING_CHECKED") Then
            If CType(oOptions.Item("FORMATSTRING_CHECKED"), Boolean) Then
                Me.cbPrintFormat.Checked = True
            End If
        ElseIf Me.cbPrintFormat.Checked Then
            oOptions.Add("FORMATSTRING_CHECKED", "1")
            Me.cbPrintFormat.Checked = True
        Else
            oOptions.Add("FORMATSTRING_CHECKED", "0")
            Me.cbPrintFormat.Checked = False
        End If

        ' The format text follows the same precedence: a stored FORMATSTRING replaces the ini
        ' text, otherwise the current non-blank field text is stored as is, and failing both, the
        ' default pattern is stored and shown. Without the ini file, the field holds whatever text
        ' it had before this method ran.
        If oOptions.ContainsKey("FORMATSTRING") Then
            Me.dfPrintFormat.Text = oOptions.Item("FORMATSTRING").ToString
        ElseIf Not String.IsNullOrWhiteSpace(Me.dfPrintFormat.Text) Then
            oOptions.Add("FORMATSTRING", Me.dfPrintFormat.Text)
        Else
            oOptions.Add("FORMATSTRING", "%N_%V_%D_%F_%S")
            Me.dfPrintFormat.Text = "%N_%V_%D_%F_%S"
        End If

        If oOptions.ContainsKey("ExtendedPrinting") Then
            Me.cbExtendedPrinting.Checked = CType(oOptions.Item("ExtendedPrinting"), Boolean)
        Else
            ' These three defaults are stored as Boolean False rather than as strings, so oOptions
            ' can hold both kinds of value for flags. The CType conversions accept either kind.
            oOptions.Add("ExtendedPrinting", False)
            Me.cbExtendedPrinting.Checked = False
        End If

        If oOptions.ContainsKey("ExtendedRelevanceDescription") Then
            Me.cbExtendedRelevanceDescription.Checked = CType(oOptions.Item("ExtendedRelevanceDescription"), Boolean)
        Else
            oOptions.Add("ExtendedRelevanceDescription", False)
            Me.cbExtendedRelevanceDescription.Checked = False
        End If


        If oOptions.ContainsKey("ExtendedHight") Then
            Me.cbExtendedHight.Checked = CType(oOptions.Item("ExtendedHight"), Boolean)
        Else
            oOptions.Add("ExtendedHight", False)
            Me.cbExtendedHight.Checked = False
        End If

        If oOptions.ContainsKey("Proxy") Then
            Me.dfProxy.Text = oOptions.Item("Proxy").ToString
        Else
            oOptions.Add("Proxy", "")
            Me.dfProxy.Text = ""
        End If

        If oOptions.ContainsKey("ProxyPort") Then
            Me.udProxyPort.Value = System.Convert.ToInt32(oOptions.Item("ProxyPort"))
        Else
            ' The proxy port default is stored as the Integer 80, not as a string.
            oOptions.Add("ProxyPort", 80)
            Me.udProxyPort.Value = 80
        End If

        ' Style is an index applied directly. A missing key selects the first entry and stores
        ' nothing, and an out-of-range stored value makes SelectedIndex throw.
        If oOptions.ContainsKey("Style") Then
            Me.coStyle.SelectedIndex = System.Convert.ToInt32(oOptions.Item("Style"))
        Else
            Me.coStyle.SelectedIndex = 0
        End If

        ' The Uo flags follow the true-only pattern: a stored false leaves the checkbox unchanged,
        ' and a missing key unchecks it and stores "0".
        If oOptions.ContainsKey("UoTestblock2") Then
            If CType(oOptions.Item("UoTestblock2"), Boolean) Then
                Me.cbTestblock2.Checked = True
            End If
        Else
            oOptions.Add("UoTestblock2", "0")
            Me.cbTestblock2.Checked = False
        End If

        If oOptions.ContainsKey("UoDeleteCase") Then
            If CType(oOptions.Item("UoDeleteCase"), Boolean) Then
                Me.cbDeleteCase.Checked = True
            End If
        Else
            oOptions.Add("UoDeleteCase", "0")
            Me.cbDeleteCase.Checked = False
        End If

        If oOptions.ContainsKey("UoAdditionalQuestions") Then
            If CType(oOptions.Item("UoAdditionalQuestions"), Boolean) Then
                Me.cbAdditionalQuestions.Checked = True
            End If
        Else
            oOptions.Add("UoAdditionalQuestions", "0")
            Me.cbAdditionalQuestions.Checked = False
        End If

        If oOptions.ContainsKey("UoTransfer") Then
            If CType(oOptions.Item("UoTransfer"), Boolean) Then
                Me.cbTransfer.Checked = True
            End If
        Else
            oOptions.Add("UoTransfer", "0")
            Me.cbTransfer.Checked = False
        End If

        If oOptions.ContainsKey("UoQM") Then
            If CType(oOptions.Item("UoQM"), Boolean) Then
                Me.cbQM.Checked = True
            End If
        Else
            oOptions.Add("UoQM", "0")
            Me.cbQM.Checked = False
        End If

        If oOptions.ContainsKey("UoViewBasic") Then
            If CType(oOptions.Item("UoViewBasic"), Boolean) Then
                Me.cbViewBasic.Checked = True
            End If
        Else
            oOptions.Add("UoViewBasic", "0")
            Me.cbViewBasic.Checked = False
        End If

        ' Reached only when no unhandled exception was raised above.
        Return True

    End Function

End Class
