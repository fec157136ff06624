''' <summary>
''' Shows the radio button group members of a report in a grid and exports that list. The report
''' passed to the constructor supplies a two-dimensional string array with the group in column 0.
''' Three radio buttons choose what the other columns hold: display names, field names, or both.
''' Load builds the two base columns and fills the grid through InitTable, which every radio button
''' handler calls again to add or remove the third column, set the headers, refill the rows and
''' update both count labels. The export button writes whatever the grid currently shows, as text
''' through CalculateText or as a spreadsheet through OfficeOutput.
''' </summary>
Public Class GroupMembers

    Private oReport As Report
    Dim oLanguage As Language = New Language

    Public Sub New(ByVal oReport As Report, ByVal oStyle As Language.ControlStyle)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        tblData.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")

        Me.oReport = oReport

        ' Both labels stay blank until InitTable writes the counts.
        lbStatus.Text = ""
        lbCount.Text = ""

    End Sub

    Private Sub GroupMembers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'Spalten hinzufügen
        Dim col As New DataGridViewTextBoxColumn
        col.Name = "GROUP"
        col.HeaderText = oLanguage.CT("Gruppe")
        tblData.Columns.Add(col)

        col = New DataGridViewTextBoxColumn
        col.Name = "MEMBER"
        col.HeaderText = oLanguage.CT("Anzeigename")
        tblData.Columns.Add(col)

        ' The group column sizes to its contents and the member column takes the remaining width;
        ' InitTable resets these modes whenever it adds or removes the third column.
        tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        tblData.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' The columns must exist before this call, since InitTable indexes Columns(0) and
        ' Columns(1). The first fill shows display names in two columns.
        InitTable(True, False)

    End Sub

    ''' <summary>
    ''' None of the three handlers reads the Checked state, so a change of selection rebuilds the
    ''' table for the button being cleared as well as for the one being set.
    ''' </summary>
    Private Sub rbText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbText.CheckedChanged

        InitTable(True, False)

    End Sub

    Private Sub rbName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbName.CheckedChanged

        InitTable(False, False)

    End Sub

    Private Sub rbBoth_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBoth.CheckedChanged

        InitTable(True, True)

    End Sub

    Private Sub pbOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbOk.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid in one of three modes. bAll shows group, field name and display name;
    ''' otherwise True for bText picks display names and False picks field names. bText is ignored
    ''' when bAll is set.
    ''' </summary>
    Private Sub InitTable(ByVal bText As Boolean, ByVal bAll As Boolean)

        ' Used only as a set of distinct group values from column 0 of the array; its count
        ' becomes the group total.
        Dim oGroups As New Dictionary(Of String, String)

        'Tabelle leer machen
        tblData.Rows.Clear()

        If bAll = False Then

            'Spalte eventuel entfernen
            If tblData.ColumnCount > 2 Then
                ' Back to two columns: the third column is removed by name, and the remaining
                ' member column fills the width again.
                tblData.Columns.Remove("MEMBER2")
                tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblData.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End If

        Else

            'Wenn Spalte fehlt, dann einfügen
            If tblData.ColumnCount < 3 Then

                ' Added only once, because a repeated call in this mode finds three columns and
                ' keeps them. Its header is overwritten below.
                Dim col As New DataGridViewTextBoxColumn
                col.Name = "MEMBER2"
                col.HeaderText = oLanguage.CT("Feldname")
                tblData.Columns.Add(col)
                tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblData.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblData.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            End If

        End If

        Try

            If bAll Then

                ' In this mode column 1, named MEMBER, holds field names and column 2, named
                ' MEMBER2, holds display names. Headers are therefore reset on every call rather
                ' than tied to the column names.
                tblData.Columns(1).HeaderText = oLanguage.CT("Feldname")
                tblData.Columns(2).HeaderText = oLanguage.CT("Anzeigename")

            ElseIf bText Then

                tblData.Columns(1).HeaderText = oLanguage.CT("Anzeigename")

            Else

                tblData.Columns(1).HeaderText = oLanguage.CT("Feldname")

            End If

            'Namen abfragen
            Dim sMember(,) As String
            If bAll Then

                'Alle Eigenschaften
                sMember = oReport.GetRadioButtonGroupMembersAll

            ElseIf bText Then

                'Anzeigename
                sMember = oReport.GetRadioButtonGroupMembersText

            Else

                'Feldname
                sMember = oReport.GetRadioButtonGroupMembers

            End If

            ' If filling fails partway, for example on a null array, the rows added so far stay
            ' and the labels below still report them.
            Try

                'Einfügen
                Dim oRow As DataGridViewRow
                ' GetLength(0) is the row count of the 2D array, whatever the number of columns:
                ' 5 rows give 5, and z runs from 0 to 4.
                For z As Integer = 0 To sMember.GetLength(0) - 1
                    oRow = New DataGridViewRow
                    oRow.CreateCells(tblData)
                    ' Example: rows (A, x), (A, y) and (B, z) add the keys A and B, giving two
                    ' groups and three entries.
                    If oGroups.ContainsKey(sMember(z, 0)) = False Then oGroups.Add(sMember(z, 0), "")
                    oRow.Cells(0).Value = sMember(z, 0)
                    oRow.Cells(1).Value = sMember(z, 1)
                    ' Only the three-column mode reads index 2 of the array.
                    If bAll Then oRow.Cells(2).Value = sMember(z, 2)
                    tblData.Rows.Add(oRow)
                Next

            Catch

            End Try

            tblData.Refresh()

            tblData.ClearSelection()

            lbStatus.Text = oLanguage.CT("Anzahl Gruppen:") + " " & oGroups.Count
            lbCount.Text = oLanguage.CT("Anzahl Einträge:") + " " + tblData.Rows.Count.ToString

        Catch

        End Try

    End Sub

    Private Sub tblData_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.Resize

        Try
            ' Resize can fire before Load has added any column, when Columns(0) does not exist
            ' yet; the Try swallows that case.
            tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Catch

        End Try

    End Sub

    Private Sub pbExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbExport.Click

        ofdSave.Title = oLanguage.CT("Liste speichern")
        ' The filter entries are text, xls, xlsx and ods. The file type is decided later from the
        ' file name's extension, not from the filter index.
        ofdSave.Filter = oLanguage.CT("Textdatei") + " .txt|*.txt|" + oLanguage.CT("Excel") + " .xls|*.xls|" + oLanguage.CT("Excel") + " .xlsx|*.xlsx|" + oLanguage.CT("ODF") + " .ods|*.ods"
        ofdSave.FileName = oLanguage.CT("Gruppen") + " " + oReport.Report

        Dim l_oDialog As DialogResult = ofdSave.ShowDialog

        If l_oDialog = Windows.Forms.DialogResult.OK Then

            'Dateinamen ermitteln
            Dim oExtension As String = Files.GetFileExtension(ofdSave.FileName.ToLower)
            If oExtension = ".txt" Then

                'Datei speichern
                Using oFile As New ReadWrite(ofdSave.FileName)
                    oFile.CodePage = System.Text.Encoding.UTF8
                    oFile.WriteStringToFile(CalculateText())
                End Using


                'Excel Datei
            ElseIf oExtension = ".xls" OrElse oExtension = ".xlsx" Then

                ' Both spreadsheet branches configure OfficeOutput the same way and differ only in
                ' ExportDestination; .xls and .xlsx share the Excel target.
                Using oExcel As New OfficeOutput
                    oExcel.ExportDestination = OfficeOutput.ExportType.Excel
                    oExcel.Header = True
                    oExcel.HiddenColumns = True
                    oExcel.ShowProgress = True
                    oExcel.FileName = ofdSave.FileName
                    oExcel.Visible = False

                    oExcel.CalcTextToNumber = True
                    oExcel.ShowInternFinishMessage = True
                    oExcel.InternFinishMessageText = oLanguage.CT("Datei erstellt")
                    oExcel.InternFinishMessagHeaderText = Files.GetFileNameWithExtension(ofdSave.FileName)
                    oExcel.InternFinishErrorText = oLanguage.CT("Beim Erstellen der Datei ist ein Fehler aufgetreten!")

                    Dim oTableName As String = oLanguage.CT("Gruppen") + " " + oReport.Report
                    ' The name is cut to its first 30 characters, so a 38-character name keeps
                    ' characters 0 to 29.
                    If oTableName.Length > 30 Then oTableName = oTableName.Substring(0, 30)
                    oExcel.TableName = oTableName

                    ' The grid itself is the source, so the file holds the columns and rows of the
                    ' current mode.
                    oExcel.ExportSource = tblData

                    'Start Export
                    If oExcel.StartExport = False Then oExcel.StopExport()

                End Using

            ElseIf oExtension = ".ods" Then

                Using oCalc As New OfficeOutput
                    oCalc.ExportDestination = OfficeOutput.ExportType.Calc
                    oCalc.Header = True
                    oCalc.HiddenColumns = True
                    oCalc.ShowProgress = True
                    oCalc.FileName = ofdSave.FileName
                    oCalc.Visible = False

                    oCalc.CalcTextToNumber = True
                    oCalc.ShowInternFinishMessage = True
                    oCalc.InternFinishMessageText = oLanguage.CT("Datei erstellt")
                    oCalc.InternFinishMessagHeaderText = Files.GetFileNameWithExtension(ofdSave.FileName)
                    oCalc.InternFinishErrorText = oLanguage.CT("Beim Erstellen der Datei ist ein Fehler aufgetreten!")

                    Dim oTableName As String = oLanguage.CT("Gruppen") + " " + oReport.Report
                    If oTableName.Length > 30 Then oTableName = oTableName.Substring(0, 30)
                    oCalc.TableName = oTableName

                    oCalc.ExportSource = tblData

                    'Start Export
                    If oCalc.StartExport = False Then oCalc.StopExport()

                End Using

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds a header line and one line per grid row, with fields joined by " - ". Example with
    ''' two columns headed G and N and a row A, x: "G - N", then "A - x". With three columns, a row
    ''' A, f, t gives "A - f - t".
    ''' </summary>
    Private Function CalculateText() As String

        Dim sBuffer As New System.Text.StringBuilder

        sBuffer.Append(tblData.Columns(0).HeaderText)
        sBuffer.Append(" - ")
        ' The column count, not the radio button, picks the layout, so the text follows the grid
        ' exactly.
        If tblData.ColumnCount > 2 Then
            sBuffer.Append(tblData.Columns(1).HeaderText)
            sBuffer.Append(" - ")
            sBuffer.AppendLine(tblData.Columns(2).HeaderText)
        Else
            sBuffer.AppendLine(tblData.Columns(1).HeaderText)
        End If

        For z As Integer = 0 To tblData.Rows.Count - 1

            sBuffer.Append(tblData.Rows(z).Cells(0).Value.ToString)
            sBuffer.Append(" - ")

            If tblData.ColumnCount > 2 Then
                sBuffer.Append(tblData.Rows(z).Cells(1).Value.ToString)
                sBuffer.Append(" - ")
                sBuffer.AppendLine(tblData.Rows(z).Cells(2).Value.ToString)
            Else
                sBuffer.AppendLine(tblData.Rows(z).Cells(1).Value.ToString)
            End If

        Next

        Return sBuffer.ToString

    End Function

End Class
