#Region "Imports"

Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Text
Imports System.Windows.Forms

#End Region

Partial Public Class Database
    Implements System.IDisposable

#Region "Variables"


#End Region


#Region "CSV"

    ''' <summary>
    ''' Turns one delimited text line into a comma-separated SQL value list with one entry per
    ''' column of sColumnNames. sColumnTypes picks the form of each value: r writes the field as it
    ''' stands, t wraps it in single quotes with inner single quotes doubled, and d converts it to a
    ''' date or date-time literal for the connected database. sColumnNotEmptyOrNull holds one flag
    ''' per column that decides which blank cases get reported. Problems are appended to sError
    ''' while the line is still converted, and a header line returns an empty string.
    ''' </summary>
    Private Function ReplaceCsvLine(ByVal sCsvLine As String, ByVal sColumnNames As String, ByVal sColumnTypes As String, ByVal sColumnNotEmptyOrNull As String, ByVal sDelimiter As String, ByVal bNull As Boolean, ByRef sError As String) As String
        Dim asCsvLine() As String = sCsvLine.Split(sDelimiter)
        Dim asNames() As String = sColumnNames.Split(","c)
        Dim asTypes() As String = sColumnTypes.Split(","c)
        Dim asNE0N As String() = sColumnNotEmptyOrNull.Split(","c)
        Dim sValues As String = ""

        ' Sized to one flag per column name, so flags beyond the last name are dropped.
        ReDim Preserve asNE0N(asNames.Length - 1)

        ' Flags b, n, e and r are kept in lower case, and any other text becomes r. For r and t
        ' columns, b reports both NULL and empty values, n reports only NULL, e reports only
        ' empty, and r reports neither.
        For n As Integer = 0 To asNE0N.Length - 1
            Select Case asNE0N(n).Trim().ToLower()
                Case "b", "n", "e", "r"
                    asNE0N(n) = asNE0N(n).Trim().ToLower()
                Case Else
                    asNE0N(n) = "r"
            End Select
        Next

        ' A line whose start matches the first column name, ignoring case and outer spaces, is
        ' taken as the header row and produces no values.
        If sCsvLine.ToLower().Trim().StartsWith(asNames(0).ToLower().Trim()) Then
            Return ""
        End If

        ' More pieces than columns means a delimiter sat inside a quoted text field, so the pieces
        ' are regrouped. r and d columns take one piece each, while a t column keeps gathering
        ' pieces, joined again with the delimiter, until its double quotes balance. Example with
        ' delimiter ";" and types "r,t": 1;"x;y" splits into 1, "x and y". The t column gets "x
        ' (one quote, odd), then "x;y" (two quotes, even), so the line ends with two fields.
        If asCsvLine.Length > asNames.Length Then
            Dim asTmp() As String = asCsvLine
            ReDim asCsvLine(asNames.Length - 1)
            Dim nIndex As Integer = 0
            For n As Integer = 0 To asTmp.Length - 1
                ' Once every column is filled, leftover pieces are dropped and the overflow is
                ' reported.
                If nIndex > asCsvLine.Length - 1 Then
                    sError &= "MORE FIELDS THAN COLUMNS "
                    Exit For
                End If
                Select Case asTypes(nIndex).Trim().ToLower()
                    Case "r"
                        asCsvLine(nIndex) = asTmp(n)
                        nIndex += 1
                    Case "t"
                        If asCsvLine(nIndex) IsNot Nothing Then
                            asCsvLine(nIndex) &= sDelimiter & asTmp(n)
                        Else
                            asCsvLine(nIndex) = asTmp(n)
                        End If
                        ' The text field ends with the piece that makes its quotes an even count.
                        If (Functions.CountChars(asCsvLine(nIndex), """"c) Mod 2) = 0 Then
                            nIndex += 1
                        End If
                    Case "d"
                        asCsvLine(nIndex) = asTmp(n)
                        nIndex += 1
                    Case Else
                End Select
            Next
        Else
            Dim nValues As Integer = asCsvLine.Length
            Dim nNames As Integer = asNames.Length
        End If

        ' Each column's value is added after a separating comma. The Try is per column, so an
        ' exception in one column is written to sError and the next column is still processed.
        For n As Integer = 0 To asCsvLine.Length - 1
            If Not String.IsNullOrEmpty(sValues) Then
                sValues &= ","
            End If
            Try
                Select Case asTypes(n).Trim().ToLower()
                    Case "r"
                        ' With bNull set, a blank or whitespace-only raw field becomes NULL.
                        ' Without it, an empty field becomes '' and a whitespace-only field is
                        ' passed through unchanged.
                        If bNull AndAlso String.IsNullOrEmpty(asCsvLine(n).Trim()) Then
                            Select Case asNE0N(n)
                                Case "b", "n"
                                    sError &= "COLUMN " & asNames(n) & " Is NULL "
                                Case Else
                            End Select
                            sValues &= "NULL"
                        ElseIf String.IsNullOrEmpty(asCsvLine(n)) Then
                            Select Case asNE0N(n)
                                Case "b", "e"
                                    sError &= "COLUMN " & asNames(n) & " Is EMPTY "
                                Case Else
                            End Select
                            sValues &= "''"
                        Else
                            sValues &= asCsvLine(n)
                        End If
                    Case "t"
                        ' A quoted text field with content loses its outer double quotes and has
                        ' its single quotes doubled, so "it's" becomes 'it''s'.
                        If asCsvLine(n).Trim().StartsWith("""") AndAlso asCsvLine(n).Trim().EndsWith("""") AndAlso asCsvLine(n).Trim().Length > 2 Then
                            asCsvLine(n) = asCsvLine(n).Trim()
                            asCsvLine(n) = asCsvLine(n).Substring(1, asCsvLine(n).Length - 2)
                            sValues &= "'" & asCsvLine(n).Replace("'", "''") & "'"
                        ElseIf asCsvLine(n).Trim().StartsWith("""") AndAlso asCsvLine(n).Trim().EndsWith("""") AndAlso asCsvLine(n).Trim().Length = 2 Then
                            If bNull AndAlso String.IsNullOrEmpty(asCsvLine(n).Trim()) Then
                                Select Case asNE0N(n)
                                    Case "b", "n"
                                        sError &= "COLUMN " & asNames(n) & " IS NULL "
                                    Case Else
                                End Select
                                sValues &= "NULL"
                            Else
                                Select Case asNE0N(n)
                                    Case "b", "e"
                                        sError &= "COLUMN " & asNames(n) & " IS EMPTY "
                                    Case Else
                                End Select
                                sValues &= "''"
                            End If
                        ElseIf bNull AndAlso String.IsNullOrEmpty(asCsvLine(n).Replace("'", "''").Trim()) Then
                            Select Case asNE0N(n)
                                Case "b", "n"
                                    sError &= "COLUMN " & asNames(n) & " IS NULL "
                                Case Else
                            End Select
                            sValues &= "NULL"
                        ElseIf String.IsNullOrEmpty(asCsvLine(n)) Then
                            Select Case asNE0N(n)
                                Case "b", "e"
                                    sError &= "COLUMN " & asNames(n) & " IS EMPTY "
                                Case Else
                            End Select
                            sValues &= "'" & asCsvLine(n).Replace("'", "''") & "'"
                        Else
                            sValues &= "'" & asCsvLine(n).Replace("'", "''") & "'"
                        End If
                    Case "d"
                        ' For date columns the flags b, e and n all report a blank field, which is
                        ' written as NULL when bNull is set.
                        If bNull AndAlso String.IsNullOrEmpty(asCsvLine(n).Trim()) Then
                            Select Case asNE0N(n)
                                Case "b", "e", "n"
                                    sError &= "COLUMN " & asNames(n) & " IS NULL "
                                Case Else
                            End Select
                            sValues &= "NULL"
                        Else
                            ' The field is read twice, once for its date part and once for its
                            ' time part. A time other than the marker 99:99, together with a found
                            ' date, gives a date-time literal; a date alone gives a date literal.
                            Dim sIsoDate As String = DateAndTime.String2DateString(asCsvLine(n).Trim(), True)
                            Dim sTime As String = DateAndTime.String2TimeString(asCsvLine(n).Trim())
                            sIsoDate = DateAndTime.String2ISODate(sIsoDate)
                            If sTime <> "99:99" AndAlso Not String.IsNullOrEmpty(sIsoDate) Then
                                sValues &= SQLDateTimeString(sIsoDate, sTime)
                            ElseIf Not String.IsNullOrEmpty(sIsoDate) Then
                                sValues &= SQLDateString(sIsoDate)
                            Else
                                ' An unreadable date is always reported, but NULL is written only
                                ' when bNull is set.
                                If bNull Then
                                    sValues &= "NULL"
                                End If
                                sError &= "COLUMN " & asNames(n) & " NOT A DATE "
                            End If
                        End If
                    Case Else
                End Select
            Catch ex As Exception
                sError &= "COLUMN " & asNames(n) & " " & ex.Message & " "
            End Try
        Next
        Return sValues
    End Function

#End Region

#Region "Merge"

#Region "CSV"


    ''' <summary>
    ''' Appends the rows of one CSV text to another, rearranging their fields into the other's
    ''' column order by matching header names without regard to case or outer spaces. The result
    ''' starts with the full text of the CSV whose structure is kept (bUseCsv1Structure picks the
    ''' first, otherwise the second). It is followed by every non-blank data row of the other CSV,
    ''' written with the kept CSV's delimiter.
    ''' </summary>
    Public Function MergeCsv(ByVal sCsvString1 As String, ByVal sDelimiter1 As String, ByVal sCsvString2 As String, ByVal sDelimiter2 As String, ByVal bUseCsv1Structure As Boolean) As String
        Dim sbResult As New StringBuilder

        ' After this swap, sCsvString1 and sDelimiter1 describe the rows to be moved, and
        ' sCsvString2, sDelimiter2 and the start of sbResult describe the layout they are moved
        ' into, so the rest of the method serves both modes.
        If bUseCsv1Structure Then
            If sCsvString1 IsNot Nothing AndAlso sCsvString1.EndsWith(System.Environment.NewLine) Then
                sbResult.Append(sCsvString1)
            Else
                sbResult.AppendLine(sCsvString1)
            End If
            sCsvString1 = sCsvString2
            sCsvString2 = sbResult.ToString()
            Dim sTmp As String = sDelimiter1
            sDelimiter1 = sDelimiter2
            sDelimiter2 = sTmp
        Else
            If sCsvString2 IsNot Nothing AndAlso sCsvString2.EndsWith(System.Environment.NewLine) Then
                sbResult.Append(sCsvString2)
            Else
                sbResult.AppendLine(sCsvString2)
            End If
        End If
        ' A Nothing second CSV returns an empty string in either mode, while a Nothing first CSV
        ' is treated as empty text.
        If sCsvString1 Is Nothing Then
            sCsvString1 = ""
            If bUseCsv1Structure Then
                Return ""
            End If
        End If
        If sCsvString2 Is Nothing Then
            sCsvString2 = ""
            If Not bUseCsv1Structure Then
                Return ""
            End If
        End If

        ' A missing or blank delimiter falls back to a comma; because it is trimmed first, a tab
        ' delimiter also turns into a comma.
        If sDelimiter1 Is Nothing Then
            sDelimiter1 = ","
        Else
            sDelimiter1 = sDelimiter1.Trim()
            If String.IsNullOrWhiteSpace(sDelimiter1) Then
                sDelimiter1 = ","
            End If
        End If
        If sDelimiter2 Is Nothing Then
            sDelimiter2 = ","
        Else
            sDelimiter2 = sDelimiter2.Trim()
            If String.IsNullOrWhiteSpace(sDelimiter2) Then
                sDelimiter2 = ","
            End If
        End If

        ' Line endings are brought to a single LF so that CRLF, CR and LF texts split into the
        ' same rows.
        sCsvString1 = sCsvString1.Replace(ControlChars.CrLf, ControlChars.Lf)
        sCsvString1 = sCsvString1.Replace(ControlChars.Cr, ControlChars.Lf)

        Dim asRows1() As String = sCsvString1.Split(ControlChars.Lf)
        Dim sCol1() As String = {""}
        If asRows1.Length > 0 Then
            ' Only the header is lowercased and trimmed, for name matching; data fields keep their
            ' case and spaces.
            sCol1 = asRows1(0).ToLower().Split(sDelimiter1)
            For ix As Integer = 0 To sCol1.Length - 1
                sCol1(ix) = sCol1(ix).Trim()
            Next
        End If

        sCsvString2 = sCsvString2.Replace(ControlChars.CrLf, ControlChars.Lf)
        sCsvString2 = sCsvString2.Replace(ControlChars.Cr, ControlChars.Lf)

        Dim asRows2() As String = sCsvString2.Split(ControlChars.Lf)
        Dim sCol2() As String = {""}
        ' Maps each target column name to its position. A name that repeats in the target header
        ' makes Add throw, and the exception leaves the method.
        Dim dicColumnIndex As New Dictionary(Of String, Integer)
        If asRows2.Length > 0 Then
            sCol2 = asRows2(0).ToLower().Split(sDelimiter2)
            For ix As Integer = 0 To sCol2.Length - 1
                sCol2(ix) = sCol2(ix).Trim()
            Next
            For ix As Integer = 0 To sCol2.Length - 1
                dicColumnIndex.Add(sCol2(ix), ix)
            Next
        End If


        ' Row 0 is the header and is skipped, as are blank rows. Each source field goes to the
        ' position of the same-named target column. Source columns unknown to the target are
        ' dropped, and target columns with no source field stay Nothing and are written empty.
        ' Example: source header id;name with row 7;Ann into target header name,id,age gives
        ' Ann,7, with an empty last field.
        For nRow1 As Integer = 1 To asRows1.Length - 1
            If asRows1(nRow1).Trim().Length > 0 Then
                Dim sTmpRow1() As String = asRows1(nRow1).Split(sDelimiter1)
                Dim sTmpRow2(sCol2.Length - 1) As String

                For n As Integer = 0 To sCol1.Length - 1
                    ' Rows shorter than the source header leave their missing columns empty
                    ' instead of failing.
                    If dicColumnIndex.ContainsKey(sCol1(n)) AndAlso sTmpRow1.Length > n Then
                        sTmpRow2(dicColumnIndex(sCol1(n))) = sTmpRow1(n)
                    End If
                Next

                For n As Integer = 0 To sTmpRow2.Length - 1
                    If n > 0 Then
                        sbResult.Append(sDelimiter2)
                    End If
                    sbResult.Append(sTmpRow2(n))
                Next
                sbResult.AppendLine()
            End If
        Next

        Return sbResult.ToString()

    End Function

#End Region

#End Region

#Region "Date/Time"
    ''' <summary>
    ''' Wraps a date text in the literal form of the database type held in tConnection. SQL Server
    ''' gets a midnight time appended, Access and ODBC use # delimiters, and other unlisted types
    ''' get plain single quotes. Oracle and DB2 get a conversion function with a YYYY-MM-DD pattern,
    ''' so the text must already be in that year-month-day form.
    ''' </summary>
    Public Function SQLDateString(ByVal sIsoDate As String) As String
        Select Case tConnection.nDatabaseTypeIndex
            Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                sIsoDate = "'" & sIsoDate & "'"
            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                sIsoDate = "'" & sIsoDate & "T00:00:00'"
            Case DB_Connection.eDatabaseType.DB_MYSQL
                sIsoDate = "'" & sIsoDate & "'"
            Case DB_Connection.eDatabaseType.DB_SQLITE
                sIsoDate = "'" & sIsoDate & "'"
            Case DB_Connection.eDatabaseType.DB_ACCESS
                sIsoDate = "#" & sIsoDate & "#"
            Case DB_Connection.eDatabaseType.DB_ODBC
                sIsoDate = "#" & sIsoDate & "#"
            Case DB_Connection.eDatabaseType.DB_ORACLE, DB_Connection.eDatabaseType.DB_ORACLE_OLEDB, DB_Connection.eDatabaseType.DB_ORACLE_NATIVE
                sIsoDate = "TO_DATE('" & sIsoDate & "', 'YYYY-MM-DD')"
            Case DB_Connection.eDatabaseType.DB_DB2
                sIsoDate = "TIMESTAMP_FORMAT('" & sIsoDate & "', 'YYYY-MM-DD')"
            Case Else
                sIsoDate = "'" & sIsoDate & "'"
        End Select
        Return sIsoDate
    End Function

    ''' <summary>
    ''' Chooses the same literal form per database type as the date-only version, with the time
    ''' joined by a space, or by T for SQL Server. The Oracle and DB2 patterns expect hours, minutes
    ''' and seconds.
    ''' </summary>
    Public Function SQLDateTimeString(ByVal sIsoDate As String, ByVal sTime As String) As String
        Select Case tConnection.nDatabaseTypeIndex
            Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                sIsoDate = "'" & sIsoDate & "T" & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_MYSQL
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_SQLITE
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_ACCESS, DB_Connection.eDatabaseType.DB_ODBC
                sIsoDate = "#" & sIsoDate & " " & sTime & "#"
            Case DB_Connection.eDatabaseType.DB_ORACLE, DB_Connection.eDatabaseType.DB_ORACLE_OLEDB, DB_Connection.eDatabaseType.DB_ORACLE_NATIVE
                sIsoDate = "TO_DATE('" & sIsoDate & " " & sTime & "', 'YYYY-MM-DD HH24:MI:SS')"
            Case DB_Connection.eDatabaseType.DB_DB2
                sIsoDate = "TIMESTAMP_FORMAT('" & sIsoDate & " " & sTime & "', 'YYYY-MM-DD HH24:MI:SS')"
            Case Else
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
        End Select
        Return sIsoDate
    End Function

    ''' <summary>
    ''' Overload for DateTime values: it converts to ISO date text first, then uses the same
    ''' per-database forms as the string overload, so a change to one needs the same change in the
    ''' other.
    ''' </summary>
    Public Function SQLDateString(ByVal dtIsoDate As DateTime) As String
        Dim sIsoDate As String = DateAndTime.Date2ISODate(dtIsoDate)

        Select Case tConnection.nDatabaseTypeIndex
            Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                sIsoDate = "'" & sIsoDate & "'"
            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                sIsoDate = "'" & sIsoDate & "T00:00:00'"
            Case DB_Connection.eDatabaseType.DB_MYSQL
                sIsoDate = "'" & sIsoDate & "'"
            Case DB_Connection.eDatabaseType.DB_SQLITE
                sIsoDate = "'" & sIsoDate & "'"
            Case DB_Connection.eDatabaseType.DB_ACCESS
                sIsoDate = "#" & sIsoDate & "#"
            Case DB_Connection.eDatabaseType.DB_ODBC
                sIsoDate = "#" & sIsoDate & "#"
            Case DB_Connection.eDatabaseType.DB_ORACLE, DB_Connection.eDatabaseType.DB_ORACLE_OLEDB, DB_Connection.eDatabaseType.DB_ORACLE_NATIVE
                sIsoDate = "TO_DATE('" & sIsoDate & "', 'YYYY-MM-DD')"
            Case DB_Connection.eDatabaseType.DB_DB2
                sIsoDate = "TIMESTAMP_FORMAT('" & sIsoDate & "', 'YYYY-MM-DD')"
            Case Else
                sIsoDate = "'" & sIsoDate & "'"
        End Select
        Return sIsoDate
    End Function

    ''' <summary>
    ''' Overload for DateTime values that takes both date and time text from the value and produces
    ''' the same forms as the string date-time overload.
    ''' </summary>
    Public Function SQLDateTimeString(ByVal dtIsoDate As DateTime) As String
        Dim sIsoDate As String = DateAndTime.Date2ISODate(dtIsoDate)
        Dim sTime As String = DateAndTime.LongTime2String(dtIsoDate)
        Select Case tConnection.nDatabaseTypeIndex
            Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                sIsoDate = "'" & sIsoDate & "T" & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_MYSQL
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_SQLITE
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
            Case DB_Connection.eDatabaseType.DB_ACCESS, DB_Connection.eDatabaseType.DB_ODBC
                sIsoDate = "#" & sIsoDate & " " & sTime & "#"
            Case DB_Connection.eDatabaseType.DB_ORACLE, DB_Connection.eDatabaseType.DB_ORACLE_OLEDB, DB_Connection.eDatabaseType.DB_ORACLE_NATIVE
                sIsoDate = "TO_DATE('" & sIsoDate & " " & sTime & "', 'YYYY-MM-DD HH24:MI:SS')"
            Case DB_Connection.eDatabaseType.DB_DB2
                sIsoDate = "TIMESTAMP_FORMAT('" & sIsoDate & " " & sTime & "', 'YYYY-MM-DD HH24:MI:SS')"
            Case Else
                sIsoDate = "'" & sIsoDate & " " & sTime & "'"
        End Select
        Return sIsoDate
    End Function

#End Region

#Region "Data Cleaning"

    ''' <summary>
    ''' Hashes every field of the given row of the current data table.
    ''' </summary>
    Public Function GetDataRowHashHex(ByVal nRowNumber As Integer) As String
        Return GetDataRowHashHex(nRowNumber, "")
    End Function

    ''' <summary>
    ''' Builds a SHA-1 hex digest over the text of one row of the table named sDataTableName, with
    ''' fields concatenated in column order and no separator. sMisingRows lists 1-based field
    ''' positions to leave out, so "1,3" skips columns 0 and 2. A position listed twice makes Add
    ''' throw before the Try. Any failure to reach the table or row returns an empty string.
    ''' </summary>
    Public Function GetDataRowHashHex(ByVal nRowNumber As Integer, ByVal sMisingRows As String) As String
        Dim dicMissingRows As New Dictionary(Of Integer, Integer)
        If Not String.IsNullOrEmpty(sMisingRows) Then
            Dim asMissingRows() As String = sMisingRows.Split(","c)
            For n As Integer = 0 To asMissingRows.Length - 1
                Dim nMissingRow As Integer
                If Integer.TryParse(asMissingRows(n), nMissingRow) Then
                    dicMissingRows.Add(nMissingRow - 1, nMissingRow - 1)
                End If
            Next
        End If

        Try
            Using dt As DataTable = dbDataSet.Tables(sDataTableName)
                Dim sValues As New System.Text.StringBuilder
                Dim dr As DataRow = dt.Rows(nRowNumber)
                For n As Integer = 0 To dr.ItemArray.Length - 1
                    If Not dicMissingRows.ContainsKey(n) Then
                        Try
                            ' DateTime fields lose a midnight time part, so a date-only value
                            ' hashes the same as its date text. A field whose read fails is left
                            ' out rather than failing the hash.
                            If dt.Columns(dt.Columns(n).ColumnName).DataType.ToString() = "System.DateTime" Then
                                sValues.Append(dr(n).ToString().Replace(" 00:00:00", String.Empty))
                            Else
                                sValues.Append(dr(n).ToString())
                            End If
                        Catch

                        End Try
                    End If
                Next
                Return Crypt.GetSHA1HashHex(sValues.ToString())
            End Using
        Catch

        End Try
        Return ""

    End Function

    ''' <summary>
    ''' Hashes the whole of the class's value array with no positions left out.
    ''' </summary>
    Public Function GetValueStringHashHex() As String
        Return GetValueStringHashHex("")
    End Function

    ''' <summary>
    ''' Builds a SHA-1 hex digest over the class's asValuesString entries from index 1 on,
    ''' concatenated without separators. Listed positions are made 0-based and compared with the
    ''' array index, so a listed 3 leaves out asValuesString(2) and a listed 1 matches nothing.
    ''' </summary>
    Public Function GetValueStringHashHex(ByVal sMisingRows As String) As String
        Dim dicMissingRows As New Dictionary(Of Integer, Integer)
        If Not String.IsNullOrEmpty(sMisingRows) Then
            Dim asMissingRows() As String = sMisingRows.Split(","c)
            For n As Integer = 0 To asMissingRows.Length - 1
                Dim nMissingRow As Integer
                If Integer.TryParse(asMissingRows(n), nMissingRow) Then
                    dicMissingRows.Add(nMissingRow - 1, nMissingRow - 1)
                End If
            Next
        End If


        Dim sValues As New System.Text.StringBuilder

        For n As Integer = 1 To asValuesString.Length - 1
            If Not dicMissingRows.ContainsKey(n) Then
                ' SQL quoting is undone before hashing, so 'it''s' is hashed as it's and the
                ' digest covers the plain value text.
                If asValuesString(n).StartsWith("'") AndAlso asValuesString(n).EndsWith("'") Then
                    sValues.Append(asValuesString(n).Substring(1, asValuesString(n).Length - 2).Replace("''", "'"))
                Else
                    sValues.Append(asValuesString(n).Replace("''", "'"))
                End If
            End If
        Next
        Return Crypt.GetSHA1HashHex(sValues.ToString())
    End Function

#End Region

#Region "FindDatabases"

    ''' <summary>
    ''' Asks the SqlDataSourceEnumerator for the SQL Server instances it can find on the network.
    ''' Returns one four-string array per instance, holding the first four columns of its result
    ''' table (server name, instance name, clustered flag and version).
    ''' </summary>
    Public Shared Function FindSQLServer() As List(Of Object)
        Dim dataTable As DataTable = System.Data.Sql.SqlDataSourceEnumerator.Instance.GetDataSources()
        Dim dbList As New List(Of Object)
        For Each row As DataRow In dataTable.Rows
            Dim sServer(3) As String
            sServer(0) = row.Item(0).ToString()
            sServer(1) = row.Item(1).ToString()
            sServer(2) = row.Item(2).ToString()
            sServer(3) = row.Item(3).ToString()
            dbList.Add(sServer)
        Next
        Return dbList
    End Function

    ''' <summary>
    ''' Lists files whose first bytes equal the 16-byte signature table below. With bAllDrives,
    ''' every drive from Directorys.GetDrives is searched and sFolder is ignored.
    ''' bStandardExtentionOnly limits the search to the extensions below, and bSubfolder is passed
    ''' only to the search without that limit.
    ''' </summary>
    Public Shared Function FindSQLiteDatabases(ByVal sFolder As String, ByVal bSubfolder As Boolean, ByVal bAllDrives As Boolean, ByVal bStandardExtentionOnly As Boolean) As List(Of String)
        Dim asFiles() As String
        Dim baTemp() As Byte
        Dim asDataBases As New List(Of String)
        Dim bAdd As Boolean
        Dim baFileSignatur() As Byte

        baFileSignatur = {83, 81, 76, 105, 116, 101, 32, 102, 111, 114, 109, 97, 116, 32, 51, 0}

        Dim sSQLiteExtendions() As String = {".db3", ".db", ".sqlite", ".sqlite3", ".s3db", ".sl3"}

        If bAllDrives Then
            Dim asDrives() As String = Directorys.GetDrives()
            For Each sDrive As String In asDrives
                If bStandardExtentionOnly Then
                    asFiles = Directorys.GetFilesInDirectory(sDrive, sSQLiteExtendions, True, True, Directorys.eFileSort.None)
                Else
                    asFiles = Directorys.GetFilesInDirectory(sDrive, bSubfolder, True, "", Directorys.eFileSort.None)
                End If
                For Each sFile As String In asFiles
                    bAdd = True
                    ' Files shorter than the signature, or whose first bytes differ anywhere, are
                    ' not added.
                    Using rdRead As New ReadWrite(sFile)
                        baTemp = rdRead.ReadFileToByte(baFileSignatur.Length)
                        If baTemp IsNot Nothing AndAlso baTemp.Length = 16 Then
                            For n As Integer = 0 To baTemp.Length - 1
                                If baFileSignatur(n) <> baTemp(n) Then
                                    bAdd = False
                                    Exit For
                                End If
                            Next
                            If bAdd Then
                                asDataBases.Add(sFile)
                            End If
                        Else
                            bAdd = False
                        End If
                    End Using
                Next
            Next
        Else
            If bStandardExtentionOnly Then
                asFiles = Directorys.GetFilesInDirectory(sFolder, sSQLiteExtendions, True, True, Directorys.eFileSort.None)
            Else
                asFiles = Directorys.GetFilesInDirectory(sFolder, bSubfolder, True, "", Directorys.eFileSort.None)
            End If
            For Each sFile As String In asFiles
                bAdd = True
                Using rdRead As New ReadWrite(sFile)
                    baTemp = rdRead.ReadFileToByte(baFileSignatur.Length)
                    If baTemp IsNot Nothing AndAlso baTemp.Length = 16 Then
                        For n As Integer = 0 To baTemp.Length - 1
                            If baFileSignatur(n) <> baTemp(n) Then
                                bAdd = False
                                Exit For
                            End If
                        Next
                        If bAdd Then
                            asDataBases.Add(sFile)
                        End If
                    Else
                        bAdd = False
                    End If
                End Using
            Next
        End If
        Return asDataBases
    End Function

    ''' <summary>
    ''' Calls CompressFile or DecompressFile on the database file tConnection.sDataSource through
    ''' late binding on a System.Data.SQLite connection object, so the provider assembly at the path
    ''' in sSQLite needs no compile-time reference. Returns True when the call succeeds and False
    ''' when it throws. Errors while loading the assembly or creating the connection are not caught
    ''' here.
    ''' </summary>
    Public Function CompressDatabase(ByVal bCompress As Boolean) As Boolean

        Dim assemblySQLite As Reflection.Assembly = Nothing
        For Each anAssembly As System.Reflection.Assembly In AppDomain.CurrentDomain.GetAssemblies()
            ' Dynamic assemblies are skipped because reading their Location throws, and reusing an
            ' already loaded copy avoids loading the same file a second time.
            If Not anAssembly.IsDynamic AndAlso anAssembly.Location.ToLower() = Me.sSQLite.ToLower() Then
                assemblySQLite = anAssembly
                Exit For
            End If
        Next

        If assemblySQLite Is Nothing Then
            assemblySQLite = Reflection.Assembly.LoadFrom(Me.sSQLite)
        End If
        ' The connection type is looked up by name in that assembly and built with this object's
        ' connection string.
        Dim oComSQLite As Object = Activator.CreateInstance(assemblySQLite.[GetType]("System.Data.SQLite.SQLiteConnection"), New Object() {Me.ConnectionString()})

        If bCompress Then
            Try
                oComSQLite.[GetType]().InvokeMember("CompressFile", Reflection.BindingFlags.InvokeMethod, Type.DefaultBinder, oComSQLite, New Object() {tConnection.sDataSource})
                ' ReleaseComObject throws ArgumentException for an object that is not a COM
                ' object. That case and a null reference are caught here, so they do not turn a
                ' successful call into False.
                Try
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(oComSQLite)
                Catch vException As System.ArgumentException
                Catch vException As System.NullReferenceException
                End Try
                Return True
            Catch
                Try
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(oComSQLite)
                Catch vException As System.ArgumentException
                Catch vException As System.NullReferenceException
                End Try
                Return False
            End Try
        Else
            Try
                oComSQLite.[GetType]().InvokeMember("DecompressFile", Reflection.BindingFlags.InvokeMethod, Type.DefaultBinder, oComSQLite, New Object() {tConnection.sDataSource})
                Try
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(oComSQLite)
                Catch vException As System.ArgumentException
                Catch vException As System.NullReferenceException
                End Try
                Return True
            Catch
                Try
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(oComSQLite)
                Catch vException As System.ArgumentException
                Catch vException As System.NullReferenceException
                End Try
                Return False
            End Try
        End If
    End Function

#End Region

End Class
