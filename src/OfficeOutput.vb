Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>
''' Exports a grid to a spreadsheet file: .xlsx, .xls, .ods or .csv, chosen by the extension of
''' FileName (ExportDestination decides where the name has none). Each StartExport writes the grid
''' as the sheet TableName; further exports of the same object into the same file add sheets.
''' Finish is raised when an export has ended, OfficeError then holds the error text or "".
''' </summary>
Public Class OfficeOutput
    Implements IDisposable

    ''' <summary>
    ''' Used only when FileName has no extension, to pick .xlsx or .ods, and in GridTable to choose
    ''' the culture for reading numbers.
    ''' </summary>
    Public Enum ExportType
        Excel
        Calc
    End Enum

    Public Event Finish(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Backs both FileName and FileNameDestination, so they are one value. StartExport may append
    ''' an extension to it.
    ''' </summary>
    Private sFileName As String = ""
    ''' <summary>
    ''' The file the last export wrote. When the next export goes to the same name, its table is
    ''' added as a further sheet of the same file.
    ''' </summary>
    Private sWrittenFile As String = ""
    ''' <summary>
    ''' The tables meant for the current file. Each .xlsx, .xls or .ods export writes all of them
    ''' again, while .csv writes only the newest.
    ''' </summary>
    Private lstSheets As New List(Of DataTable)
    Private bStop As Boolean = False
    Private bDisposed As Boolean = False

    Public Property ExportDestination As ExportType = ExportType.Excel
    Public Property ExportSource As DataGridView
    ''' <summary>the column headers of the grid form the first row</summary>
    Public Property Header As Boolean = True
    ''' <summary>columns hidden in the grid stay out of the file</summary>
    Public Property HiddenColumns As Boolean = False
    Public Property ShowProgress As Boolean = False
    ''' <summary>the written file is opened with its program afterwards</summary>
    Public Property Visible As Boolean = False
    Public Property TableName As String = ""
    ''' <summary>texts that read as numbers are written as numbers</summary>
    Public Property CalcTextToNumber As Boolean = False
    Public Property ShowInternFinishMessage As Boolean = False
    Public Property InternFinishMessageText As String = ""
    Public Property InternFinishMessagHeaderText As String = ""
    Public Property InternFinishErrorText As String = ""
    Public ReadOnly Property OfficeError As String = ""

    Public Property FileName As String
        Get
            Return sFileName
        End Get
        Set(value As String)
            sFileName = value
        End Set
    End Property

    Public Property FileNameDestination As String
        Get
            Return sFileName
        End Get
        Set(value As String)
            sFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Writes the grid. Returns False when the export could not be done; OfficeError tells why.
    ''' </summary>
    Public Function StartExport() As Boolean
        ' Cleared so that OfficeError reflects only this call.
        _OfficeError = ""
        bStop = False
        Dim oCursor As Cursor = Cursor.Current
        Try
            If ShowProgress Then Cursor.Current = Cursors.WaitCursor
            If ExportSource Is Nothing Then Throw New ArgumentNullException("ExportSource")
            ' These throws are caught below, so a missing grid or name shows up as OfficeError and
            ' a False result.
            If String.IsNullOrWhiteSpace(sFileName) Then Throw New ArgumentException("FileName")

            Dim sExtension As String = Path.GetExtension(sFileName).ToLower
            ' Example: "Report" with ExportDestination Calc becomes "Report.ods", and FileName
            ' then returns the extended name.
            If sExtension = "" Then
                sExtension = If(ExportDestination = ExportType.Excel, ".xlsx", ".ods")
                sFileName &= sExtension
            End If

            ' A new file starts a new workbook; the same file again gets one more sheet.
            If Not String.Equals(sWrittenFile, sFileName, StringComparison.OrdinalIgnoreCase) Then
                lstSheets.Clear()
            End If
            Dim oTable As DataTable = GridTable(sExtension)
            ' A stop during GridTable returns at once, so neither the message box nor Finish
            ' follows.
            If bStop Then Return False
            lstSheets.Add(oTable)

            ' The full list is passed each time, so the sheets from earlier calls are written
            ' again along with the new one.
            Select Case sExtension
                Case ".xlsx", ".xlsm"
                    Call New ODF().WriteXlsx(sFileName, Header, lstSheets.ToArray)
                Case ".xls"
                    WriteXls(sFileName)
                Case ".csv", ".txt"
                    WriteCsv(sFileName, oTable)
                Case Else
                    Call New ODF().WriteOds(sFileName, Header, lstSheets.ToArray)
            End Select
            ' The name is recorded only after the writer returned without throwing.
            sWrittenFile = sFileName

            ' The shell opens the written file with the program registered for its extension.
            If Visible Then
                Using oProcess As New Process
                    oProcess.StartInfo.UseShellExecute = True
                    oProcess.StartInfo.FileName = sFileName
                    oProcess.Start()
                End Using
            End If
        Catch ex As Exception
            _OfficeError = ex.Message
        Finally
            Cursor.Current = oCursor
        End Try

        If ShowInternFinishMessage Then
            If String.IsNullOrEmpty(_OfficeError) Then
                MessageBox.Show(InternFinishMessageText, InternFinishMessagHeaderText, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show(InternFinishErrorText & Environment.NewLine & _OfficeError, InternFinishMessagHeaderText, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        ' Unlike a stop, an error still shows the optional message and raises Finish, with
        ' OfficeError holding its text.
        Dim bResult As Boolean = String.IsNullOrEmpty(_OfficeError)
        RaiseEvent Finish(Me, EventArgs.Empty)
        Return bResult
    End Function

    ''' <summary>
    ''' Ends an export that is still running; the sheets written so far are forgotten.
    ''' </summary>
    Public Sub StopExport()
        ' Forgetting the sheets and the written file means the next export starts a new workbook,
        ' even for the same name.
        bStop = True
        lstSheets.Clear()
        sWrittenFile = ""
    End Sub

    ''' <summary>
    ''' The grid's cells as a table named TableName, columns named after the headers.
    ''' </summary>
    Private Function GridTable(ByVal sExtension As String) As DataTable
        ' Columns follow the grid's display order. They are named "C" plus the grid index so that
        ' repeated header texts cannot collide, and the header text goes into Caption, which the
        ' writers use for the header row.
        Dim oTable As New DataTable(TableName)
        Dim lstColumns As New List(Of Integer)
        For Each oColumn As DataGridViewColumn In ExportSource.Columns.Cast(Of DataGridViewColumn).OrderBy(Function(o) o.DisplayIndex)
            If HiddenColumns AndAlso Not oColumn.Visible Then Continue For
            lstColumns.Add(oColumn.Index)
            Dim oDataColumn As New DataColumn("C" & oColumn.Index.ToString, GetType(Object))
            oDataColumn.Caption = If(oColumn.HeaderText, "")
            oTable.Columns.Add(oDataColumn)
        Next
        ' Excel's files take numbers with a point; Calc's are read in the user's own format.
        Dim oCulture As CultureInfo = If(ExportDestination = ExportType.Excel AndAlso sExtension.StartsWith(".x"), CultureInfo.InvariantCulture, CultureInfo.CurrentCulture)
        For Each oRow As DataGridViewRow In ExportSource.Rows
            ' The grid's empty row for new entries is not data.
            If oRow.IsNewRow Then Continue For
            If bStop Then Exit For
            Dim aoValues(lstColumns.Count - 1) As Object
            For nColumn As Integer = 0 To lstColumns.Count - 1
                Dim oValue As Object = oRow.Cells(lstColumns(nColumn)).Value
                ' DBNull becomes Nothing so that the writers deal with a single kind of empty
                ' value.
                If oValue Is DBNull.Value Then oValue = Nothing
                If CalcTextToNumber AndAlso TypeOf oValue Is String Then
                    Dim nNumber As Double
                    ' NumberStyles.Float accepts a sign, a decimal point and an exponent but no
                    ' thousands separator, so "1,234" under the invariant culture stays text.
                    If Double.TryParse(CStr(oValue).Trim, NumberStyles.Float, oCulture, nNumber) Then oValue = nNumber
                End If
                aoValues(nColumn) = oValue
            Next
            oTable.Rows.Add(aoValues)
        Next
        Return oTable
    End Function

    ''' <summary>
    ''' Sheet names go through ODF.SheetName with the names used so far and 31, the sheet-name
    ''' length limit of the .xls format.
    ''' </summary>
    Private Sub WriteXls(ByVal sFile As String)
        Dim oWorkbook As New NPOI.HSSF.UserModel.HSSFWorkbook()
        Dim lstNames As New List(Of String)
        For Each oTable As DataTable In lstSheets
            Dim sName As String = ODF.SheetName(oTable.TableName, lstNames, 31)
            lstNames.Add(sName)
            Dim oSheet As NPOI.SS.UserModel.ISheet = oWorkbook.CreateSheet(sName)
            Dim nRow As Integer = 0
            If Header Then
                Dim oHeaderRow As NPOI.SS.UserModel.IRow = oSheet.CreateRow(nRow)
                For nColumn As Integer = 0 To oTable.Columns.Count - 1
                    oHeaderRow.CreateCell(nColumn).SetCellValue(oTable.Columns(nColumn).Caption)
                Next
                nRow += 1
            End If
            For Each oDataRow As DataRow In oTable.Rows
                Dim oRow As NPOI.SS.UserModel.IRow = oSheet.CreateRow(nRow)
                For nColumn As Integer = 0 To oTable.Columns.Count - 1
                    Dim oValue As Object = oDataRow(nColumn)
                    ' Empty values create no cell at all, so the sheet has gaps there.
                    If oValue Is Nothing OrElse oValue Is DBNull.Value Then Continue For
                    ' Only these numeric types become numeric cells; all other values, dates
                    ' included, are written as their ToString text.
                    If TypeOf oValue Is Double OrElse TypeOf oValue Is Integer OrElse TypeOf oValue Is Decimal OrElse TypeOf oValue Is Long OrElse TypeOf oValue Is Single Then
                        oRow.CreateCell(nColumn).SetCellValue(Convert.ToDouble(oValue))
                    Else
                        oRow.CreateCell(nColumn).SetCellValue(oValue.ToString)
                    End If
                Next
                nRow += 1
            Next
        Next
        ' FileMode.Create replaces any existing file, so every earlier sheet must already be in
        ' the workbook.
        Using oStream As New FileStream(sFile, FileMode.Create, FileAccess.Write)
            oWorkbook.Write(oStream)
        End Using
    End Sub

    Private Sub WriteCsv(ByVal sFile As String, ByVal oTable As DataTable)
        Dim sbCsv As New StringBuilder
        ' The separator follows the current culture, for example "," for en-US and ";" for many
        ' European cultures.
        Dim sSeparator As String = CultureInfo.CurrentCulture.TextInfo.ListSeparator
        If Header Then
            sbCsv.AppendLine(String.Join(sSeparator, oTable.Columns.Cast(Of DataColumn).Select(Function(o) CsvValue(o.Caption, sSeparator))))
        End If
        For Each oRow As DataRow In oTable.Rows
            ' Values are formatted with the current culture, and null or DBNull becomes an empty
            ' field.
            sbCsv.AppendLine(String.Join(sSeparator, oRow.ItemArray.Select(Function(o) CsvValue(If(o Is Nothing OrElse o Is DBNull.Value, "", Convert.ToString(o, CultureInfo.CurrentCulture)), sSeparator))))
        Next
        File.WriteAllText(sFile, sbCsv.ToString, Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' A value containing the separator, a quote or a line break is quoted, with inner quotes
    ''' doubled. Example: He said "hi" becomes "He said ""hi""".
    ''' </summary>
    Private Shared Function CsvValue(ByVal sValue As String, ByVal sSeparator As String) As String
        If sValue.Contains(sSeparator) OrElse sValue.Contains("""") OrElse sValue.Contains(vbLf) OrElse sValue.Contains(vbCr) Then
            Return """" & sValue.Replace("""", """""") & """"
        End If
        Return sValue
    End Function

    ''' <summary>
    ''' Only the collected sheets are released, and bDisposed makes further calls do nothing.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not bDisposed AndAlso bDisposing Then
            lstSheets.Clear()
        End If
        bDisposed = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
