' Builds the printed case report for the current case and loads lookup and reaction data for the
' rest of the report. GetCaseHeader fills the body with patient, occupation and diagnosis rows,
' and the header and footer sets with logo, header text, footer and a short case line. It does
' this by changing one shared oPrintDocument.tDocument template and passing it to AddDocument,
' AddHeader, AddHeader2, AddFooter or AddFooter2, so formatting set for one element carries into
' the next until changed. The other functions query the current case (sActualCase) in the current
' language (sLanguageId): PopulateTime fills dicTimeId, CountReact counts block positions with
' positive reactions, and GetReactTimes and the GetReaction overloads return DataSets for one
' block. bNorvivex chooses between the two case tables.
Partial Public Class WadCase
	Inherits System.Windows.Forms.UserControl

	''' <summary>
	''' Builds the case report header. It adds the patient block, occupations and (outside NORVIVEX)
	''' diagnoses to the document body, and puts the logo, header text, footer and short case line
	''' into the header and footer sets. It also refills tExportData and tExportData2 from the
	''' case row.
	''' </summary>
	Private Sub GetCaseHeader(ByRef oPrintDocument As DocumentPrinting)
		'Variables
		Dim sSql As String
		Dim sSqlExtract As String

		Dim sCaseExtract() As String
		Dim sBlockExtract() As String
		Dim sTexts() As String

		Dim sHeader As String
		Dim sFooter As String
		Dim sLogo As String

		Dim nHeaderPosition As Integer

		' sCaseExtract stays Nothing unless a case row is found; the short case line at the end
		' checks this to leave the number and name blank.
		sCaseExtract = Nothing
		sBlockExtract = Nothing

		' Four slots per patient row: label, value, label, value.
		ReDim sTexts(3)

		' Cleared first, so when no case row is found tExportData carries no values from an
		' earlier case.
		tExportData = Nothing
		'Building Strings
		If bNorvivex Then
			sSql = "SELECT tblCaseNorvivex.fallid, tblPatient.adminid, tblPatient.patname, tblPatient.street, tblPatient.patfirstname, tblPatient.city, "
			sSql = sSql & "tblPatient.birthdate, tblCaseNorvivex.dateconsultation, tblPatient.phone_work, tblPatient.phone_athome, diag1 AS diagid_a1, "
			' Both case queries must return the same twenty columns in the same order, because the
			' code below reads them by index: 10/11 catalog diagnoses, 12/13 free-text diagnoses,
			' 14 zipcode, 18 fallidkis, 19 ipatid. The empty diag_2_other keeps NORVIVEX rows aligned
			' with this layout.
			sSql = sSql & "diag2 AS diagid_a2 , diag_other, '' AS diag_2_other, zipcode, sex, birthname, country, tblCaseNorvivex.fallidkis, tblPatient.ipatid FROM tblCaseNorvivex "
			sSql = sSql & "LEFT JOIN tblPatient ON (tblCaseNorvivex.ipatid = tblPatient.ipatid) "
			sSql = sSql & "WHERE fallid = " & sActualCase & " "

			' NORVIVEX keeps its two occupations on the case row. The empty active_from/active_to
			' columns give it the same shape as the occupation history query, and UNION turns two
			' equal occupations into one row.
			sSqlExtract = "SELECT occup1, cattext, '' AS active_from, '' AS active_to FROM tblCaseNorvivex LEFT JOIN tblSelectionCat ON (tblCaseNorvivex.occup1 = tblSelectionCat.catvalue)"
			sSqlExtract = sSqlExtract & "WHERE catid = 17 AND LangID = " & sLanguageId & " AND ipatid= " & sActualPatient & " "
			sSqlExtract = sSqlExtract & "UNION "
			sSqlExtract = sSqlExtract & "SELECT occup2, cattext, '' AS active_from, '' AS active_to FROM tblCaseNorvivex LEFT JOIN tblSelectionCat ON (tblCaseNorvivex.occup2 = tblSelectionCat.catvalue)"
			sSqlExtract = sSqlExtract & "WHERE catid = 17 AND LangID = " & sLanguageId & " AND ipatid= " & sActualPatient & " "
		Else
			sSql = "SELECT tblCaseALDATRA.fallid, tblPatient.adminid, tblPatient.patname, tblPatient.street, tblPatient.patfirstname, tblPatient.city, "
			sSql = sSql & "tblPatient.birthdate, tblCaseALDATRA.dateconsultation, tblPatient.phone_work, tblPatient.phone_athome, tblSelectionCat.cattext AS diagid_a1, "
			sSql = sSql & "tblSelectionCat2.cattext AS diagid_a2 , diag_1_other, diag_2_other, zipcode, sex, birthname, country, tblCaseALDATRA.fallidkis, tblPatient.ipatid FROM (((tblCaseALDATRA "
			sSql = sSql & "LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid)) "
			sSql = sSql & "LEFT JOIN tblSelectionCat ON (tblSelectionCat.catvalue = tblCaseALDATRA.diagid_a1 AND tblSelectionCat.catid = 12 AND tblSelectionCat.LangID = " & sLanguageId & ")) "
			sSql = sSql & "LEFT JOIN tblSelectionCat AS tblSelectionCat2 ON (tblSelectionCat2.catvalue = tblCaseALDATRA.diagid_a2 AND tblSelectionCat2.catid = 12 AND tblSelectionCat2.LangID = " & sLanguageId & ")) "
			sSql = sSql & "WHERE fallid = " & sActualCase & " "
			sSqlExtract = "SELECT occupid, cattext, active_from, active_to FROM tblOccupatHist LEFT JOIN tblSelectionCat ON (tblOccupatHist.occupid = tblSelectionCat.catvalue)"
			sSqlExtract = sSqlExtract & "WHERE catid = 17 AND LangID = " & sLanguageId & " AND ipatid= " & sActualPatient & " "

		End If

		'Execute
		Using tCaseDB As New Database(tConnection, "tblCaseALDATRA"), tOccupationDB As New Database(tConnection, "tblOccupatHist")
			' Both queries run before anything is printed; the occupation query uses
			' sActualPatient and does not depend on the case row.
			tCaseDB.SqlDataSet(sSql)

			tOccupationDB.SqlDataSet(sSqlExtract)


			If tCaseDB.DataRowCount > 0 Then
				tCaseDB.GetDataRow(sCaseExtract, 0)
				' Null columns come back as Nothing; turning them into empty strings lets the
				' label rows, the zipcode-plus-city concatenation and the diagnosis checks treat
				' them as blank text.
				For i As Integer = 0 To sCaseExtract.Length - 1
					If sCaseExtract(i) Is Nothing Then
						sCaseExtract(i) = ""
					End If
				Next
				' Columns are read by position in the shared twenty-column layout; CInt needs
				' ipatid and fallid to hold numeric text.
				tExportData.ipatid = CInt(sCaseExtract(19))
				tExportData.adminid = sCaseExtract(1)
				tExportData.patname = sCaseExtract(2)
				tExportData.patfirstname = sCaseExtract(4)
				tExportData.birthname = sCaseExtract(16)
				' Dates are stored without dashes, so a converted value of the form 1980-05-17
				' becomes 19800517.
				tExportData.birthdate = String2ISODate(sCaseExtract(6)).Replace("-", "")
				tExportData.sex = sCaseExtract(15)
				tExportData.street = sCaseExtract(3)
				tExportData.zipcode = sCaseExtract(14)
				tExportData.city = sCaseExtract(5)
				tExportData.country = sCaseExtract(17)
				tExportData.phone_work = sCaseExtract(8)
				tExportData.phone_athome = sCaseExtract(9)
				tExportData.dateconsultation = String2ISODate(sCaseExtract(7)).Replace("-", "")
				' tExportData2 gets the same patient fields plus the case number (column 0) and
				' the KIS case id (column 18).
				tExportData2.fallid = CInt(sCaseExtract(0))
				tExportData2.adminid = sCaseExtract(1)
				tExportData2.ipatid = CInt(sCaseExtract(19))
				tExportData2.kiscaseid = sCaseExtract(18)
				tExportData2.patname = sCaseExtract(2)
				tExportData2.patfirstname = sCaseExtract(4)
				tExportData2.birthname = sCaseExtract(16)
				tExportData2.birthdate = String2ISODate(sCaseExtract(6)).Replace("-", "")
				tExportData2.sex = sCaseExtract(15)
				tExportData2.street = sCaseExtract(3)
				tExportData2.zipcode = sCaseExtract(14)
				tExportData2.city = sCaseExtract(5)
				tExportData2.country = sCaseExtract(17)
				tExportData2.phone_work = sCaseExtract(8)
				tExportData2.phone_athome = sCaseExtract(9)
				tExportData2.dateconsultation = String2ISODate(sCaseExtract(7)).Replace("-", "")

				sTexts(0) = oLanguage.CT("Fall-Nr.")
				sTexts(1) = sCaseExtract(0)
				sTexts(2) = oLanguage.CT("KIS Pat-ID (Stamm-Nr.)")
				sTexts(3) = sCaseExtract(1)
				' The first row sets every format on the shared template; the following patient
				' rows change only oData and sometimes font styles, so border, font, alignments
				' and widths carry over to them.
				oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
				' Cloned so the row just added does not share the array that the next row
				' overwrites.
				oPrintDocument.tDocument.oData = sTexts.Clone
				oPrintDocument.tDocument.sColumnAlignments = "l,l,l,l"
				oPrintDocument.tDocument.sColumnVisibles = "v,v,v,v"

				' The narrow set totals 81 and the wide set 101; the two-column occupation rows
				' use 21,60 and 21,80 to keep the same total widths.
				If rbPrintText.Checked Then
					oPrintDocument.tDocument.sColumnWidths = "21,20,20,20"
				Else
					oPrintDocument.tDocument.sColumnWidths = "21,30,20,30"
				End If

				oPrintDocument.tDocument.sFontStyles = "r,b,r,b"
				oPrintDocument.tDocument.bBorder = True
				oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, 8.25F)
				oPrintDocument.AddDocument(oPrintDocument.tDocument)

				sTexts(0) = oLanguage.CT("Name")
				sTexts(1) = sCaseExtract(2)
				sTexts(2) = oLanguage.CT("Strasse")
				sTexts(3) = sCaseExtract(3)
				oPrintDocument.tDocument.oData = sTexts.Clone
				' Only the surname is bold here; the next row switches to all regular, and the
				' date and phone rows inherit that.
				oPrintDocument.tDocument.sFontStyles = "r,b,r,r"
				oPrintDocument.AddDocument(oPrintDocument.tDocument)

				sTexts(0) = oLanguage.CT("Vorname")
				sTexts(1) = sCaseExtract(4)
				sTexts(2) = oLanguage.CT("Ort")
				' Zipcode and city are joined by one space into a single value.
				sTexts(3) = sCaseExtract(14) & " " & sCaseExtract(5)
				oPrintDocument.tDocument.oData = sTexts.Clone
				oPrintDocument.tDocument.sFontStyles = "r,r,r,r"
				oPrintDocument.AddDocument(oPrintDocument.tDocument)

				sTexts(0) = oLanguage.CT("Geburtsdatum")
				' If the stored birth date cannot be converted, the raw text is printed instead of
				' aborting the report; the examination date below is handled the same way.
				Try
					sTexts(1) = String2Date(sCaseExtract(6)).ToShortDateString
				Catch
					sTexts(1) = sCaseExtract(6)
				End Try
				sTexts(2) = oLanguage.CT("Untersuchungs Datum")
				Try
					sTexts(3) = String2Date(sCaseExtract(7)).ToShortDateString
				Catch
					sTexts(3) = sCaseExtract(7)
				End Try
				oPrintDocument.tDocument.oData = sTexts.Clone
				oPrintDocument.AddDocument(oPrintDocument.tDocument)

				sTexts(0) = oLanguage.CT("Telefon (Arbeit)")
				sTexts(1) = sCaseExtract(8)
				sTexts(2) = oLanguage.CT("Telefon (Privat)")
				sTexts(3) = sCaseExtract(9)
				oPrintDocument.tDocument.oData = sTexts.Clone
				oPrintDocument.AddDocument(oPrintDocument.tDocument)
				'Insert free line
				oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
				oPrintDocument.tDocument.oData = " " & Environment.NewLine & " "
				oPrintDocument.AddDocument(oPrintDocument.tDocument)
			End If

			' ReDim without Preserve gives a new two-slot array: label and occupation text.
			ReDim sTexts(1)
			If tOccupationDB.DataRowCount > 0 Then
				' Column 1 of the occupation row is the catalog text; if it cannot be read, the
				' value prints blank.
				tOccupationDB.GetDataRow(sBlockExtract, 0)
				If bNorvivex Then
					sTexts(0) = oLanguage.CT("Aktueller Beruf I")
				Else
					sTexts(0) = oLanguage.CT("1. aktueller Beruf")
					' Only the non-NORVIVEX labels get a gender suffix. The HFG option selects which
					' form GetGenderString returns.
					If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) = True Then
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
					Else
						'deprecated gender print as string
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
					End If
				End If
				Try
					sTexts(1) = sBlockExtract(1)
				Catch
					sTexts(1) = ""
				End Try
				oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
				oPrintDocument.tDocument.oData = sTexts.Clone
				If rbPrintText.Checked Then
					oPrintDocument.tDocument.sColumnWidths = "21,60"
				Else
					oPrintDocument.tDocument.sColumnWidths = "21,80"
				End If
				oPrintDocument.AddDocument(oPrintDocument.tDocument)

				' Row 1 is the second occupation; the history query has no ORDER BY, so which
				' entry counts as first follows the order the database returns.
				tOccupationDB.GetDataRow(sBlockExtract, 1)
				If bNorvivex Then
					sTexts(0) = oLanguage.CT("Aktueller Beruf II")
				Else
					sTexts(0) = oLanguage.CT("2. weiterer Beruf")
					If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) = True Then
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
					Else
						'deprecated gender print as string
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
					End If
				End If
				Try
					sTexts(1) = sBlockExtract(1)
				Catch
					sTexts(1) = ""
				End Try
				oPrintDocument.tDocument.oData = sTexts.Clone
				oPrintDocument.AddDocument(oPrintDocument.tDocument)
			Else
				tOccupationDB.GetDataRow(sBlockExtract, 0)
				If bNorvivex Then
					sTexts(0) = oLanguage.CT("Aktueller Beruf I")
				Else
					sTexts(0) = oLanguage.CT("1. aktueller Beruf")
					If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) = True Then
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
					Else
						'deprecated gender print as string
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
					End If
				End If
				' With no occupation rows both labels are still printed with empty values, so the
				' layout matches a filled report.
				sTexts(1) = ""
				oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
				oPrintDocument.tDocument.oData = sTexts.Clone
				If rbPrintText.Checked Then
					oPrintDocument.tDocument.sColumnWidths = "21,60"
				Else
					oPrintDocument.tDocument.sColumnWidths = "21,80"
				End If
				oPrintDocument.AddDocument(oPrintDocument.tDocument)

				tOccupationDB.GetDataRow(sBlockExtract, 1)
				If bNorvivex Then
					sTexts(0) = oLanguage.CT("Aktueller Beruf II")
				Else
					sTexts(0) = oLanguage.CT("2. weiterer Beruf")
					If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions.Item("HFG")) = True Then
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
					Else
						'deprecated gender print as string
						sTexts(0) += " " & GetGenderString(tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
					End If
				End If
				sTexts(1) = ""
				oPrintDocument.tDocument.oData = sTexts.Clone
				oPrintDocument.AddDocument(oPrintDocument.tDocument)
			End If

			' Four slots again for the main and secondary diagnosis row.
			ReDim sTexts(3)
			' NORVIVEX reports get no diagnosis row at all.
			If Not bNorvivex Then
				If tCaseDB.DataRowCount > 0 Then
					sTexts(0) = oLanguage.CT("7. Hauptdiagnose")
					' Free text wins over the catalog text: if column 12 holds any non-blank text
					' it is printed, and only an empty or whitespace-only value falls back to the
					' catalog text in column 10; column 13 and 11 follow the same rule.
					If Not String.IsNullOrWhiteSpace(sCaseExtract(12)) Then
						sTexts(1) = sCaseExtract(12)
					Else
						sTexts(1) = sCaseExtract(10)
					End If
					sTexts(2) = oLanguage.CT("8. Nebendiagnose")
					If Not String.IsNullOrWhiteSpace(sCaseExtract(13)) Then
						sTexts(3) = sCaseExtract(13)
					Else
						sTexts(3) = sCaseExtract(11)
					End If


				Else
					sTexts(0) = oLanguage.CT("7. Hauptdiagnose")
					sTexts(1) = ""
					sTexts(2) = oLanguage.CT("8. Nebendiagnose")
					sTexts(3) = ""
				End If

				' nDocumentType is still Array from the occupation block, so only data and widths
				' need setting.
				oPrintDocument.tDocument.oData = sTexts.Clone
				If rbPrintText.Checked Then
					oPrintDocument.tDocument.sColumnWidths = "21,20,20,20"
				Else
					oPrintDocument.tDocument.sColumnWidths = "21,30,20,30"
				End If
				oPrintDocument.AddDocument(oPrintDocument.tDocument)
			End If

			' Blank gap closing the body part of the report.
			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
			oPrintDocument.tDocument.oData = " " & Environment.NewLine & " "
			oPrintDocument.AddDocument(oPrintDocument.tDocument)

			' GetLogo returns a file path for Image.FromFile; any failure while loading or placing
			' the logo is caught, so the report continues without a logo.
			sLogo = GetLogo()
			If Not String.IsNullOrWhiteSpace(sLogo) Then
				Try
					oPrintDocument.tDocument.oData = Image.FromFile(sLogo)
					If Options.ContainsKey("LogoBackground") Then
						oPrintDocument.tDocument.bImageAsBackground = CBool(Options.Item("LogoBackground"))
					Else
						oPrintDocument.tDocument.bImageAsBackground = False
					End If
					If Options.ContainsKey("LogoPosition") Then
						' 0 aligns left and 2 right; 1 sets bImage2Size instead of an alignment,
						' and any other value keeps the alignment last set on the template
						' ("l,l,l,l" from the patient rows).
						Select Case CInt(Options.Item("LogoPosition"))
							Case 0 'Left
								oPrintDocument.tDocument.sColumnAlignments = "l"
								Exit Select
							Case 1 'Center
								oPrintDocument.tDocument.bImage2Size = True
								Exit Select
							Case 2 'Right
								oPrintDocument.tDocument.sColumnAlignments = "r"
								Exit Select
							Case Else
								'Nothing
						End Select
					Else
						oPrintDocument.tDocument.sColumnAlignments = "l"
					End If
					oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Image
					' The logo goes into both header sets.
					oPrintDocument.AddHeader(oPrintDocument.tDocument)
					oPrintDocument.AddHeader2(oPrintDocument.tDocument)
					' Reset to a single left column so the following header and footer text does
					' not inherit the logo alignment.
					oPrintDocument.tDocument.sColumnAlignments = "l"
				Catch
					'Nothing
				End Try
			End If
		End Using

		sHeader = GetHeader()
		If Not String.IsNullOrWhiteSpace(sHeader) Then
			' 0, 1 and 2 select left, centre and right; any other value keeps the current
			' alignment.
			If Options.ContainsKey("HeaderPosition") Then
				nHeaderPosition = CInt(Options.Item("HeaderPosition"))
				Select Case nHeaderPosition
					Case 0
						oPrintDocument.tDocument.sColumnAlignments = "l"
						Exit Select
					Case 1
						oPrintDocument.tDocument.sColumnAlignments = "c"
						Exit Select
					Case 2
						oPrintDocument.tDocument.sColumnAlignments = "r"
						Exit Select
					Case Else
						'Nothing
				End Select
			Else
				oPrintDocument.tDocument.sColumnAlignments = "l"
			End If

			' The font is only made bold when the option is true, and it is reset to regular
			' afterwards; that reset uses the control's font size, not the 8.25 point size of the
			' body rows.
			If oOptions.ContainsKey("PrintHeaderBold") AndAlso CBool(oOptions.Item("PrintHeaderBold")) = True Then
				oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Bold)
			End If
			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
			oPrintDocument.tDocument.oData = sHeader
			oPrintDocument.AddHeader(oPrintDocument.tDocument)
			oPrintDocument.AddHeader2(oPrintDocument.tDocument)
			oPrintDocument.tDocument.sColumnAlignments = "l"
			oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Regular)
			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
			' Three blank lines separate the header text from the page content in both header
			' sets.
			oPrintDocument.tDocument.oData = " " & Environment.NewLine & " " & Environment.NewLine & " "
			oPrintDocument.AddHeader(oPrintDocument.tDocument)
			oPrintDocument.AddHeader2(oPrintDocument.tDocument)
		End If

		sFooter = GetFooter()
		If Not String.IsNullOrWhiteSpace(sFooter) Then
			' Same position rules as the header: 0, 1, 2 give left, centre, right; other values
			' keep the current alignment.
			If Options.ContainsKey("FooterPosition") Then
				Select Case CInt(Options.Item("FooterPosition"))
					Case 0
						oPrintDocument.tDocument.sColumnAlignments = "l"
						Exit Select
					Case 1
						oPrintDocument.tDocument.sColumnAlignments = "c"
						Exit Select
					Case 2
						oPrintDocument.tDocument.sColumnAlignments = "r"
						Exit Select
					Case Else
						'Nothing
				End Select
			Else
				oPrintDocument.tDocument.sColumnAlignments = "l"
			End If

			If oOptions.ContainsKey("PrintFooterBold") AndAlso CBool(oOptions.Item("PrintFooterBold")) = True Then
				oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Bold)
			End If
			oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
			oPrintDocument.tDocument.oData = sFooter
			' The footer goes into both footer sets, then alignment and font are reset as for the
			' header.
			oPrintDocument.AddFooter(oPrintDocument.tDocument)
			oPrintDocument.AddFooter2(oPrintDocument.tDocument)
			oPrintDocument.tDocument.sColumnAlignments = "l"
			oPrintDocument.tDocument.oFont = New Font(Me.Font.FontFamily, Me.Font.Size, FontStyle.Regular)
		End If

		' Three slots: label, case number, and surname and first name joined by a comma.
		ReDim sTexts(2)
		sTexts(0) = oLanguage.CT("Fall")
		' Without a case row the two values stay Nothing and only the label prints.
		If sCaseExtract IsNot Nothing Then
			sTexts(1) = sCaseExtract(0)
			sTexts(2) = sCaseExtract(2) & "," & sCaseExtract(4)
		End If
		oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Array
		oPrintDocument.tDocument.oData = sTexts.Clone
		' Widths 10, 10 and 80 fill a total of 100.
		oPrintDocument.tDocument.sColumnWidths = "10,10,80"
		oPrintDocument.tDocument.sFontStyles = "r,b,r"
		' Only the second header set gets this short case line; the first holds just logo and
		' header text.
		oPrintDocument.AddHeader2(oPrintDocument.tDocument)
		oPrintDocument.tDocument.sFontStyles = "r,r,r"
		oPrintDocument.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.Text
		oPrintDocument.tDocument.oData = " " & Environment.NewLine
		oPrintDocument.AddHeader2(oPrintDocument.tDocument)
	End Sub

	Private Function PopulateTime() As Boolean
		'Variables
		Dim sSql As String
		Dim sSqlExtract() As String

		'Temp
		sSql = "SELECT '' AS [time], '' as timeid FROM tblTimeCat UNION SELECT [time], timeid FROM tblTimeCat WHERE LangID = " & sLanguageId & " ORDER BY timeid"

		'Execute
		Using tDB As New Database(tConnection, "tblSelectionCat")
			' The first SELECT gives one blank row per tblTimeCat row and UNION collapses them
			' into a single entry with an empty timeid. The function returns True only when the
			' string returned by SqlDataSet is blank; otherwise dicTimeId is left as it was and
			' False is returned.
			If String.IsNullOrWhiteSpace(tDB.SqlDataSet(sSql)) Then
				sSqlExtract = Nothing
				' Cleared only after a successful query, so a failed one keeps the previous
				' entries.
				dicTimeId.Clear()
				For i As Integer = 0 To tDB.DataRowCount - 1
					tDB.GetDataRow(sSqlExtract, i)
					' Key is the timeid (column 1) and value is the time text (column 0).
					dicTimeId.Add(sSqlExtract(1), sSqlExtract(0))
				Next
				Return True
			End If
			Return False
		End Using
	End Function

	Private Function GetFeetext() As String
		'Variables
		Dim tFreetext As WadFreeTextS

		' Loads the free text stored under id "99" for the current case and returns its text.
		tFreetext = New WadFreeTextS(tConnection, oOptions)
		tFreetext.LoadText(sActualCase, "99")

		Return tFreetext.GetText
	End Function

	Private Function GetReactTimes(ByVal sBlockId As String) As DataSet
		'Variables
		Dim sSql As String

		' DISTINCT over time text, note days, category days, time id and comment, so readings with
		' identical values give one row; rows are ordered by time id.
		sSql = "SELECT DISTINCT time, tblReadingNote.days, tblTimeCat.days, tblTimeCat.timeid, comment FROM ((tblReading "
		sSql = sSql & "LEFT JOIN tblTimeCat ON (tblReading.timeid = tblTimeCat.timeid)) "
		sSql = sSql & "LEFT JOIN tblReadingNote ON (tblReading.ReadingNoteID = tblReadingNote.ReadingNoteID)) "
		sSql = sSql & "WHERE fallid = " & sActualCase & " AND blockid = " & sBlockId & " AND LangID = " & sLanguageId & " ORDER BY tblTimeCat.timeid"


		Using oDatabase As New Database(tConnection, "tblTime")
			oDatabase.SqlDataSet(sSql)
			' The DataSet is taken before the Database object is disposed at the end of the Using
			' block.
			GetReactTimes = oDatabase.GetDataSet
		End Using
	End Function

	Private Function CountReact(ByVal bReducedReactionPrinting As Boolean) As Integer
		Dim nReturn As Integer = 0
		Dim sblockPositionExtract() As String

		Dim sPKEPHCount As String

		' The outer query lists each distinct block and position pair of the case; each pair then
		' gets its own count query.
		sPKEPHCount = "SELECT DISTINCT blockid, [position] FROM tblReaction WHERE fallid =" & sActualCase & " "
		Using tblock As New Database(tConnection, "tblReading"), tCount As New Database(tConnection, "tblReading")
			sblockPositionExtract = Nothing
			Dim sSQLPKEPHCOUNT As String = ""

			tblock.SqlDataSet(sPKEPHCount)

			' One query runs per pair, so the cost grows with the number of pairs.
			For i As Integer = 0 To tblock.DataRowCount - 1

				tblock.GetDataRow(sblockPositionExtract, i)
				sSQLPKEPHCOUNT = ""
				sSQLPKEPHCOUNT &= "SELECT DISTINCT tblReactionCat.positive, tblReaction.[position], tblReaction.blockid, tblReactionCat.react_symbol "
				sSQLPKEPHCOUNT = sSQLPKEPHCOUNT & "FROM (( tblReaction LEFT JOIN tblBlock ON (tblReaction.blockid = tblBlock.Blockid)) "
				sSQLPKEPHCOUNT = sSQLPKEPHCOUNT & "LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.LangID = " & sLanguageId & ")) "
				' With reduced printing and FullReactionOnly set, only reactions with positive = 1
				' count; otherwise any positive > 0 counts. For example, a position whose only
				' reaction has positive = 2 adds 1 normally and 0 under the option.
				If bReducedReactionPrinting AndAlso Options.ContainsKey("FullReactionOnly") AndAlso CBool(Options.Item("FullReactionOnly")) AndAlso CBool(Options.Item("FullReactionOnly")) = True Then
					sSQLPKEPHCOUNT &= "WHERE tblBlock.TestartId IS NOT NULL AND tblReactionCat.positive = 1 "
				Else
					sSQLPKEPHCOUNT &= "WHERE tblBlock.TestartId IS NOT NULL AND tblReactionCat.positive > 0 "
				End If
				sSQLPKEPHCOUNT = sSQLPKEPHCOUNT & "AND tblReaction.fallid = " & sActualCase & " AND tblReaction.blockid = " & sblockPositionExtract(0) & " AND tblReaction.[position] = " & sblockPositionExtract(1) & " "
				' The UNION half checks the block in tblPatBlock, so a position counts if its
				' block has a TestartId in either block table; both halves use the same positive
				' filter.
				sSQLPKEPHCOUNT &= "UNION SELECT DISTINCT tblReactionCat.positive, tblReaction.[position], tblReaction.blockid, tblReactionCat.react_symbol "
				sSQLPKEPHCOUNT = sSQLPKEPHCOUNT & "FROM (( tblReaction LEFT JOIN tblPatBlock ON (tblReaction.blockid = tblPatBlock.Blockid)) "
				sSQLPKEPHCOUNT = sSQLPKEPHCOUNT & "LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.LangID = " & sLanguageId & ")) "
				If bReducedReactionPrinting AndAlso Options.ContainsKey("FullReactionOnly") AndAlso CBool(Options.Item("FullReactionOnly")) Then
					sSQLPKEPHCOUNT &= "WHERE tblPatBlock.TestartId IS NOT NULL AND tblReactionCat.positive = 1 "
				Else
					sSQLPKEPHCOUNT &= "WHERE tblPatBlock.TestartId IS NOT NULL AND tblReactionCat.positive > 0 "
				End If
				sSQLPKEPHCOUNT = sSQLPKEPHCOUNT & "AND tblReaction.fallid = " & sActualCase & " AND tblReaction.blockid = " & sblockPositionExtract(0) & " AND tblReaction.[position] = " & sblockPositionExtract(1) & " "

				tCount.SqlDataSet(sSQLPKEPHCOUNT)

				' The function counts pairs, not reactions: three positive reactions at one
				' position add 1.
				If tCount.DataRowCount > 0 Then
					nReturn = nReturn + 1
				End If

			Next

			Return nReturn


		End Using
	End Function


	''' <summary>Gets Reactions from specified Block.</summary>
	Private Function GetReaction(ByVal sBlockId As String) As DataSet
		'Variables
		Dim sSql As String

		' LangID sits in the ON clauses, so reactions without text in the current language are
		' still returned with an empty symbol and definition instead of being dropped; the rows
		' are not ordered.
		sSql = "SELECT tblTimeCat.timeid, [position], react_symbol, react_definition FROM ((tblReaction "
		sSql = sSql & "LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.LangID = " & sLanguageId & ")) "
		sSql = sSql & "LEFT JOIN tblTimeCat ON (tblReaction.timeid = tblTimeCat.timeid AND tblTimeCat.LangID = " & sLanguageId & ")) "
		sSql = sSql & "WHERE fallid = " & sActualCase & " AND blockid = " & sBlockId & " "

		Using tDatabase As New Database(tConnection, "tblReaction")
			tDatabase.SqlDataSet(sSql)
			GetReaction = tDatabase.GetDataSet
		End Using
	End Function

	''' <summary>
	''' Same query as the block-only overload, narrowed to one position; sBlockId and sPosition are
	''' inserted as they are, so they must be numeric text.
	''' </summary>
	Private Function GetReaction(ByVal sBlockId As String, ByVal sPosition As String) As DataSet
		'Variables
		Dim sSql As String
		Dim tReturnDataset As DataSet

		'Build SQL
		sSql = "SELECT tblTimeCat.timeid, [position], react_symbol, react_definition FROM ((tblReaction "
		sSql = sSql & "LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.LangID = " & sLanguageId & ")) "
		sSql = sSql & "LEFT JOIN tblTimeCat ON (tblReaction.timeid = tblTimeCat.timeid AND tblTimeCat.LangID = " & sLanguageId & ")) "
		sSql = sSql & "WHERE fallid = " & sActualCase & " AND blockid = " & sBlockId & "  AND [position] = " & sPosition


		'Execute SQL
		Using tDatabase As New Database(tConnection, "tblReaction")
			tDatabase.SqlDataSet(sSql)
			tReturnDataset = tDatabase.GetDataSet()
		End Using

		' The DataSet is taken inside the Using block and returned after the Database object is
		' disposed.
		GetReaction = tReturnDataset
	End Function


End Class
