' A Windows Forms dialog that maps the columns of a sample delimited or HL7 line to the columns of
' a patient or case database table, in import or export mode. The user loads a sample file and
' picks lines through TextSelection. The joined text is split by the chosen delimiter into
' numbered rows of tblData. The selected table's column names become items in the context menu
' mnuFields. Clicking an item moves it into the selected row's third cell, and Delete moves it
' back, so oHandler must always hold exactly the dynamic items still in the menu. Construction
' also points tConnectionOptions at an SQLite options file, creating it with an OPTIONS table if
' missing, and SaveOption and LoadOption read and write through that connection.
Imports System.IO
Imports System.Collections.Generic

Imports Microsoft.VisualBasic.FileIO
Imports System.Text
Imports System.Drawing.Imaging
Imports System.ComponentModel

Public Class ImportExportDataMapping
    Private oLanguage As New Language
    ''' <summary>
    ''' Connection to the main database; AddMenu reads table columns through it, so it must be set
    ''' before the table combo gets a selection.
    ''' </summary>
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Filled field by field in InitConnectionOptions; SaveOption and LoadOption depend on that
    ''' having run first.
    ''' </summary>
    Private tConnectionOptions As DB_Connection
    Private oAlternatingRowsColor As Drawing.Color
    ''' <summary>
    ''' Starts as an empty dictionary so the Load handler can call ContainsKey even when the
    ''' constructor receives Nothing or the parameterless constructor is used.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private sOptionDatabasePath As String
    ''' <summary>
    ''' Holds every dynamic menu item wired to MenuClick, so RemoveMenu can detach and drop them
    ''' without touching designer items such as mnuDelete.
    ''' </summary>
    Private oHandler As New List(Of Object)
    ''' <summary>
    ''' Switches the captions to export wording, hides the delete-after-import option and enables
    ''' the placeholder help in PbMappingFileFilter_Click.
    ''' </summary>
    Private bExport As Boolean
    ''' <summary>
    ''' Raw style number, kept alongside the enum on oLanguage because WadFreeText takes it as an
    ''' integer.
    ''' </summary>
    Private nStyle As Integer = 0

    ''' <summary>
    ''' Only translates the form; no connection, options path or table entries are set, so AddMenu
    ''' and InitConnectionOptions never run on this path.
    ''' </summary>
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        oLanguage.FormChangeLanguage(Me, "")
    End Sub

    ''' <summary>
    ''' Order matters: the style is applied before FormChangeLanguage so translation uses it, and
    ''' tConnection is assigned before SelectedIndex = 0, because that raises SelectedIndexChanged,
    ''' which calls AddMenu with tConnection.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sOptionDatabasePath As String, ByVal bExport As Boolean)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                ' The option is stored as Object, so it is converted to Integer before the cast to
                ' the enum.
                oLanguage.Style = CType(CInt(oOptions("Style")), Language.ControlStyle)
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.sOptionDatabasePath = sOptionDatabasePath

        Me.tConnection = tConnection

        Me.bExport = bExport

        coMappingTable.Items.Add(oLanguage.CT("Patientendaten"))
        coMappingTable.Items.Add(oLanguage.CT("Falldaten"))

        coMappingTable.SelectedIndex = 0

        InitConnectionOptions()
    End Sub

    Private Sub ImportExportDataMapping_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The stored value is a packed ARGB integer, as produced by Color.ToArgb.
            oAlternatingRowsColor = System.Drawing.Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Else
            ' Fallback is an opaque pale yellow when no colour option was passed in.
            oAlternatingRowsColor = System.Drawing.Color.FromArgb(254, 254, 216)
        End If

        ' Add the columns to the DataGridView.
        Dim sTextColumn As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ' Column order is fixed: 0 is the running field number, 1 the sample value and 2 the
        ' assigned database column; other methods reach cells by these indices.
        sTextColumn.Name = "FIELD_NR"
        sTextColumn.HeaderText = "Feld-Nr"
        Me.tblData.Columns.Add(sTextColumn)


        sTextColumn = New DataGridViewTextBoxColumn
        sTextColumn.Name = "FIELD"
        sTextColumn.HeaderText = "Feld"
        Me.tblData.Columns.Add(sTextColumn)

        sTextColumn = New DataGridViewTextBoxColumn
        sTextColumn.Name = "ALLOCATION"
        sTextColumn.HeaderText = "Zuordnung"
        Me.tblData.Columns.Add(sTextColumn)

        Me.tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

        ' Comma is the default; checking the HL7 option forces "|" instead.
        coMappingCsvDelimiter.Items.Add(",")
        coMappingCsvDelimiter.Items.Add(";")
        coMappingCsvDelimiter.Items.Add("|")
        coMappingCsvDelimiter.SelectedIndex = 0

        If bExport Then
            cMappingDeleteFilesAfterImport.Visible = False

            Me.Text = oLanguage.CT("Dateiexport Feldzuordnung")
            lbMappingDataFolder.Text = oLanguage.CT("Exportverzeichnis")

            frmMappingFileOptions.Text = oLanguage.CT("Einstellungen Exportdateien")

            frMappingFields.Text = oLanguage.CT("Zuordnung Ausgabefelder")

            ' Help text for the file-name filter placeholders, shown only in export mode.
            dfMappingFileFilter.HelpString = oLanguage.CT("%F = Fallid; %K = Klinikeigene Fallnummer; %N = Patientenname; %V = Vorname; %D => Geburtsdatum; %S = Stamm-Nummer; %P = Interne Patienten-ID; %C = Untersuchungsdatum")
        End If
    End Sub
    ''' <summary>
    ''' Matches the displayed text against the same translated captions used when filling the combo,
    ''' then rebuilds the field menu for the matching table.
    ''' </summary>
    Private Sub coMappingTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles coMappingTable.SelectedIndexChanged
        Select Case coMappingTable.Text
            Case oLanguage.CT("Patientendaten")
                AddMenu("tblPatient")
            Case oLanguage.CT("Falldaten")
                AddMenu("tblCaseALDATRA")
        End Select
        ' The grid loses its context menu until a sample is loaded again, so stale assignments
        ' cannot be made against the new table's menu.
        tblData.ContextMenuStrip = Nothing
    End Sub

#Region " Forms "
    Private Sub pbMappingDataFolderSearch_Click(sender As Object, e As EventArgs) Handles pbMappingDataFolderSearch.Click
    End Sub

    ''' <summary>
    ''' Builds the grid rows from one sample record, either directly when the grid is empty or after
    ''' the user confirms overwriting; Cancel is the default button of that question.
    ''' </summary>
    Private Sub pbLoadFileSample_Click(sender As Object, e As EventArgs) Handles pbLoadFileSample.Click
        ofdLoad.Filter = oLanguage.CT("CSV-Dateien") & "|" & "*.csv;*.txt" & "|" & oLanguage.CT("Alle Dateien") & "|" & "*.*"
        ofdLoad.Multiselect = False
        ofdLoad.FileName = ""
        ofdLoad.Title = oLanguage.CT("Beispieldatei auswählen")
        If ofdLoad.ShowDialog = Windows.Forms.DialogResult.OK Then
            Using oTextSelection As New TextSelection(ofdLoad.FileName)
            If oTextSelection.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                tblData.Rows.Clear()
                dfSampleFieldSequence.Text = ""
                ' Line feeds are replaced with the delimiter, so the chosen lines join into one.
                ' CR is dropped and char 11 becomes a line feed first, so "a;b" CR LF "c" with ";"
                ' gives "a;b;c".
                dfSampleFieldSequence.Text = oTextSelection.SelectedText.Replace(ControlChars.Cr, "").Replace(ControlChars.VerticalTab, ControlChars.Lf).Replace(ControlChars.Lf, coMappingCsvDelimiter.Text.Trim)
                ' In HL7 mode the delimiter is already "|", so turning the component separator "^"
                ' into "|" makes every component its own row.
                If rbMappingHl7.Checked Then
                    dfSampleFieldSequence.Text = dfSampleFieldSequence.Text.Replace("^"c, "|"c)
                End If
            End If
            End Using
            ' If the selection dialog was cancelled, the previous sample text is kept and is
            ' parsed again below.
            If String.IsNullOrWhiteSpace(dfSampleFieldSequence.Text) Then
                MessageBox.Show(oLanguage.CT("Keine Zeile mit Spalten ausgewählt!"), oLanguage.CT("Keine Daten!"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            If tblData.Rows.Count < 1 Then
                Try
                    Dim oCsvFieldList As New Dictionary(Of String, String)
                    Dim sFields As String() = Nothing
                    ' The parser may still see several records if the text contains other line
                    ' breaks; only the last record that parses is kept. If none parses, sFields
                    ' stays Nothing and the loop below throws into the outer Catch.
                    Using oSampleStream As New IO.MemoryStream(Encoding.Default.GetBytes(dfSampleFieldSequence.Text))
                        Using csvReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(oSampleStream, Encoding.Default)
                            csvReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                            csvReader.SetDelimiters(coMappingCsvDelimiter.Text.Trim)
                            While Not csvReader.EndOfData
                                Try
                                    sFields = csvReader.ReadFields()
                                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                    MessageBox.Show(oLanguage.CT("Spalten konnten nicht aufgelöst werden!"), oLanguage.CT("Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            End While
                        End Using
                    End Using

                    ' Rows are numbered from 1. Example: with qualifier ' the value 'Smith'
                    ' becomes Smith, because one character is cut from each end; a lone ' gives an
                    ' empty string through the Math.Max guard.
                    Dim nTextFieldIndex As Integer = 1
                    Dim sTextField(2) As String
                    For Each sTextFieldValue As String In sFields
                        sTextField(0) = nTextFieldIndex.ToString
                        If Not String.IsNullOrWhiteSpace(dfMappingCsvTextQualifier.Text) AndAlso sTextFieldValue.StartsWith(dfMappingCsvTextQualifier.Text.Trim) AndAlso sTextFieldValue.EndsWith(dfMappingCsvTextQualifier.Text.Trim) Then
                            sTextFieldValue = sTextFieldValue.Substring(1, Math.Max(sTextFieldValue.Length - 2, 0))
                        End If
                        sTextField(1) = sTextFieldValue
                        If oCsvFieldList.ContainsKey(sTextField(0)) Then
                            sTextField(2) = oCsvFieldList(sTextField(0))
                        Else
                            sTextField(2) = ""
                        End If
                        tblData.Rows.Add(sTextField)
                        nTextFieldIndex += 1
                    Next
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, oLanguage.CT("Fehler bei Aufbereitung der Spalten"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            ElseIf MessageBox.Show(oLanguage.CT("Bestehende Zuordnung der Ausgabefelder überschreiben?"), oLanguage.CT("Zuordnung der Ausgabefelder"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                tblData.Rows.Clear()
                Try
                    Dim oCsvFieldList As New Dictionary(Of String, String)
                    Dim sFields As String() = Nothing
                    Using oSampleStream As New IO.MemoryStream(Encoding.Default.GetBytes(dfSampleFieldSequence.Text))
                        Using csvReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(oSampleStream, Encoding.Default)
                            csvReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                            csvReader.SetDelimiters(coMappingCsvDelimiter.Text.Trim)
                            While Not csvReader.EndOfData
                                Try
                                    sFields = csvReader.ReadFields()
                                Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                                    MessageBox.Show(oLanguage.CT("Spalten konnten nicht aufgelöst werden!"), oLanguage.CT("Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            End While
                        End Using
                    End Using

                    Dim nTextFieldIndex As Integer = 1
                    Dim sTextField(2) As String
                    For Each sTextFieldValue As String In sFields
                        sTextField(0) = nTextFieldIndex.ToString
                        If Not String.IsNullOrWhiteSpace(dfMappingCsvTextQualifier.Text) AndAlso sTextFieldValue.StartsWith(dfMappingCsvTextQualifier.Text.Trim) AndAlso sTextFieldValue.EndsWith(dfMappingCsvTextQualifier.Text.Trim) Then
                            sTextFieldValue = sTextFieldValue.Substring(1, Math.Max(sTextFieldValue.Length - 2, 0))
                        End If
                        sTextField(1) = sTextFieldValue
                        If oCsvFieldList.ContainsKey(sTextField(0)) Then
                            sTextField(2) = oCsvFieldList(sTextField(0))
                        Else
                            sTextField(2) = ""
                        End If
                        tblData.Rows.Add(sTextField)
                        nTextFieldIndex += 1
                    Next
                Catch ex As Exception
                    MessageBox.Show(ex.ToString, oLanguage.CT("Fehler bei Aufbereitung der Spaltennamen"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
        ' A sample with a single column leaves the grid without a context menu.
        If tblData.Rows.Count > 1 Then
            tblData.ContextMenuStrip = mnuFields
        End If
        ' Applies the empty-row filter to the freshly added rows.
        ChangeTabeleView()
    End Sub


    ''' <summary>
    ''' HL7 fixes the delimiter to "|" and locks the combo; unchecking only unlocks it, keeping "|"
    ''' until the user changes it.
    ''' </summary>
    Private Sub RbMappingHl7_CheckedChanged(sender As Object, e As EventArgs) Handles rbMappingHl7.CheckedChanged
        If rbMappingHl7.Checked Then
            coMappingCsvDelimiter.Text = "|"
            coMappingCsvDelimiter.Enabled = False
        Else
            coMappingCsvDelimiter.Enabled = True
        End If
    End Sub
    Private Sub ImportExportDataMapping_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Detaches the handlers of the dynamic menu items when the form closes.
        RemoveMenu()
    End Sub

    ''' <summary>
    ''' Returns the selected row's assigned column to the menu as a new item styled like the menu,
    ''' then clears the cell. It expects a selected row whose third cell holds a value; MenuClick
    ''' calls it first and swallows any exception.
    ''' </summary>
    Private Sub MnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        ' An unassigned row puts nothing back into the menu.
        If Not String.IsNullOrWhiteSpace(tblData.SelectedRows(0).Cells(2).Value.ToString) Then
            Dim oField As New ToolStripMenuItem
            oField.Name = tblData.SelectedRows(0).Cells(2).Value.ToString
            oField.Text = oField.Name
            oField.Font = mnuFields.Font
            oField.BackColor = mnuFields.BackColor
            oField.ForeColor = mnuFields.ForeColor

            mnuFields.Items.Add(oField)
            AddHandler oField.Click, AddressOf MenuClick
            oHandler.Add(oField)

            tblData.SelectedRows(0).Cells(2).Value = ""
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Rebuilds the field menu: old dynamic items are removed first, then one item is added per
    ''' column of sTable. If GetColumns returns False, the menu keeps only its designer items. Each
    ''' item's Name is the column name later written into the grid.
    ''' </summary>
    Private Sub AddMenu(ByVal sTable As String)
        RemoveMenu()

        Dim sFields() As String = Nothing
        Dim oDatabase As New Database(tConnection, sTable)
        If oDatabase.GetColumns(sFields) Then
            For Each sField As String In sFields
                Dim oField As New ToolStripMenuItem
                oField.Name = sField
                oField.Text = oField.Name
                oField.Font = mnuFields.Font
                oField.BackColor = mnuFields.BackColor
                oField.ForeColor = mnuFields.ForeColor

                mnuFields.Items.Add(oField)
                AddHandler oField.Click, AddressOf MenuClick
                oHandler.Add(oField)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Each step is wrapped separately so a failure while detaching items does not prevent oHandler
    ''' from being emptied for the next AddMenu.
    ''' </summary>
    Private Sub RemoveMenu()
        Try
            For Each oItem As ToolStripMenuItem In oHandler
                RemoveHandler oItem.Click, AddressOf MenuClick
                mnuFields.Items.Remove(oItem)
            Next
        Catch
        End Try
        Try
            oHandler.Clear()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Moves a column from the menu into the selected row, keeping each column assigned to at most
    ''' one row. Example: the row holds NAME and the user clicks VORNAME; NAME goes back into the
    ''' menu, the cell becomes VORNAME, and the VORNAME item leaves the menu and oHandler.
    ''' </summary>
    Private Sub MenuClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim oField As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

        Try
            ' A field already in the row goes back into the menu first.
            MnuDelete_Click(sender, e)
            tblData.SelectedRows(0).Cells(2).Value = oField.Name
            mnuFields.Items.Remove(oField)
            oHandler.Remove(oField)
        Catch
        End Try
    End Sub


#End Region

#Region "File Settings temporary options"
    Private Sub cbShowEmptyRows_CheckedChanged(sender As Object, e As EventArgs) Handles cbShowEmptyRows.CheckedChanged
        ChangeTabeleView()
    End Sub
    ''' <summary>
    ''' Only rows whose sample value is empty are shown or hidden by the checkbox; rows with a value
    ''' are never hidden here.
    ''' </summary>
    Private Sub ChangeTabeleView()
        For Each oRow As DataGridViewRow In tblData.Rows
            If String.IsNullOrEmpty(oRow.Cells(1).Value.ToString) Then
                If cbShowEmptyRows.Checked Then
                    oRow.Visible = True
                Else
                    oRow.Visible = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Export mode only: opens a non-modal help window listing the file-name placeholders.
    ''' </summary>
    Private Sub PbMappingFileFilter_Click(sender As Object, e As EventArgs) Handles pbMappingFileFilter.Click
        If bExport Then
            Dim sTempString As New StringBuilder
            sTempString.AppendLine("%F = " & oLanguage.CT("WinAlldat Fall-ID"))
            sTempString.AppendLine("%K = " & oLanguage.CT("KIS Fall-ID"))
            sTempString.AppendLine("%P = " & oLanguage.CT("WinAlldat Patienten-ID"))
            sTempString.AppendLine("%S = " & oLanguage.CT("KIS Patienten-ID (Stamm-Nr.)"))
            sTempString.AppendLine("%N = " & oLanguage.CT("Name"))
            sTempString.AppendLine("%V = " & oLanguage.CT("Vorname"))
            sTempString.AppendLine("%D = " & oLanguage.CT("Geburtsdatum"))
            sTempString.AppendLine("%C = " & oLanguage.CT("Untersuchungsdatum"))

            Dim oText As New WadFreeText(nStyle, sTempString.ToString, 0, oLanguage.CT("Formatierungshilfe"), True, False, False)
            oText.StartPosition = FormStartPosition.CenterParent
            oText.Show()
        End If
    End Sub
    ''' <summary>
    ''' The stored key drops the first two characters of the trimmed option name, so
    ''' "cbShowEmptyRows" is saved as "ShowEmptyRows". bGlobal replaces sClass with "_GLOBAL_". A
    ''' name shorter than two characters throws, and the exception is swallowed.
    ''' </summary>
    Private Sub SaveOption(ByVal sOption As String, ByVal sValue As String, Optional ByVal bGlobal As Boolean = False, Optional ByVal sClass As String = "")
        Try
            If bGlobal Then
                sClass = "_GLOBAL_"
            End If
            Functions2.SetOptions(tConnectionOptions, sOption.Trim.Substring(2, sOption.Trim.Length - 2), Functions2.OptionType.Option_Global, "", sValue.Trim, sClass)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same key derivation as SaveOption; on any exception sValue keeps the caller's
    ''' value.
    ''' </summary>
    Private Sub LoadOption(ByVal sOption As String, ByRef sValue As String, Optional ByVal bGlobal As Boolean = False, Optional ByVal sClass As String = "")
        Try
            If bGlobal Then
                sClass = "_GLOBAL_"
            End If
            sValue = Functions2.GetOption(tConnectionOptions, sOption.Trim.Substring(2, sOption.Trim.Length - 2), Functions2.OptionType.Option_Global, "", Nothing, sClass)
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Points the options connection at an SQLite 3 file in sOptionDatabasePath, with logging on
    ''' and the current Windows user name as user id, then makes sure the file exists. The Boolean
    ''' result of CreateDatabaseOptions is ignored.
    ''' </summary>
    Private Sub InitConnectionOptions()
        tConnectionOptions.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tConnectionOptions.sVersion = "3"
        tConnectionOptions.sDataSource = Path.Combine(sOptionDatabasePath, "WinAlldatOptions.db3")
        tConnectionOptions.sServer = ""
        tConnectionOptions.bTrustedConnection = False
        tConnectionOptions.bLog = True
        tConnectionOptions.sUserId = SystemInformation.UserName
        CreateDatabaseOptions()

    End Sub
    ''' <summary>
    ''' Creates the options file only when it is missing. The unique index on owner, class and name
    ''' allows one row per option key. The result is True when the file already existed, or when it
    ''' was created and compressed. It is False when the script reported an error or the drive is
    ''' not a fixed NTFS drive, even though the file may then exist.
    ''' </summary>
    Private Function CreateDatabaseOptions() As Boolean
        If Not Files.ExistFile(IO.Path.Combine(sOptionDatabasePath, "WinAlldatOptions.db3")) Then
            Dim sSqlScript(1) As String

            ' Journal mode is switched off only for creation when no other connection-string
            ' extension is set.
            If String.IsNullOrWhiteSpace(tConnectionOptions.sExpandConnectionString) Then
                tConnectionOptions.sExpandConnectionString = "Journal Mode=Off"
            End If
            Dim sError As String
            Using oDatabase As New Database(tConnectionOptions, "")
                sSqlScript(0) = "CREATE TABLE OPTIONS (OWNERS varchar (36) NULL Default '' ,OPTIONS_CLASS varchar (36) NULL DEFAULT '' ,OPTIONS_NAME varchar (36) NULL DEFAULT '' ,OPTIONS_VALUE text NULL ,USER_FLAG bool NULL DEFAULT 0 ,GLOBAL_FLAG bool NULL DEFAULT 0 ,RUN_ONCE_FLAG bool NULL DEFAULT 0 ,LOCKED bool NULL DEFAULT 0 ,DATE_ADDED datetime NULL ,DATE_UPDATED datetime NULL ,USER_ADDED char (12) NULL ,USER_UPDATED char (12) NULL ,ROW_ID INTEGER NOT NULL ,PRIMARY KEY(ROW_ID));"
                sSqlScript(1) = "CREATE UNIQUE INDEX ID__OPTIONS ON OPTIONS (OWNERS ASC,OPTIONS_CLASS ASC,OPTIONS_NAME ASC);"

                sError = oDatabase.ExecuteSqlScript(sSqlScript, False)
            End Using
            ' The extension is cleared after creation, so later option reads and writes use the
            ' plain connection string.
            tConnectionOptions.sExpandConnectionString = "" 'Vorübergehend
            If String.IsNullOrWhiteSpace(sError) AndAlso Directorys.GetDriveFormat(tConnectionOptions.sDataSource) = "NTFS" AndAlso Directorys.GetDriveType(tConnectionOptions.sDataSource) = DriveType.Fixed Then
                Files.CompressFile(tConnectionOptions.sDataSource, True)
                Return True
            End If
            Return False
        Else
            Return True
        End If
    End Function
#End Region

#Region "Form Button"
    Private Sub PbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click
        ' Closes without storing any mapping.
        Me.Close()
    End Sub
    Private Sub PbSave_Click(sender As Object, e As EventArgs) Handles pbSave.Click

    End Sub
#End Region

    Private Sub tblData_GotFocus(sender As Object, e As EventArgs) Handles tblData.GotFocus
        ' Cell tooltips are shown only while the grid has focus.
        tblData.ShowCellToolTips = True
    End Sub
    Private Sub tblData_LostFocus(sender As Object, e As EventArgs) Handles tblData.LostFocus
        tblData.ShowCellToolTips = False
    End Sub
End Class
