' Defines the record types for the database layer and builds DataGridView columns from
' comma-separated descriptions. SetTableStyle walks parallel comma lists of mapping names,
' headers, widths and styles by index. It adds one typed column per recognised style, and for
' combo columns it runs a SELECT through a second Database instance to fill the list items.
' DB_Connection and CSV_IMPORT are value records whose Equals, GetHashCode and =/<> operators
' compare field by field, with both operators going through Equals. Two enums of database kinds
' share the same ordinal order, and the copy nested in DB_Connection adds alias names that share
' those values. DataGridViewCalendarColumn makes a column whose template must be a
' DataGridViewCalendarCell and exposes that template's Format.
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.Common

Partial Public Class Database
    Implements IDisposable

#Region "Struct"
    ''' <summary>
    ''' Page statistics held as four strings, so any arithmetic on them needs parsing first; a
    ''' default instance has all four set to Nothing.
    ''' </summary>
    Public Structure DATABASE_STAT
        Public sPageSize As String
        Public sPageCount As String
        Public sFreePageCount As String
        Public sCachePageCount As String
    End Structure

    ''' <summary>
    ''' Database kinds numbered from 0 (DB_UNKOWN) up to 21 (DB_ADOMD) in declaration order.
    ''' DB_Connection.eDatabaseType lists the same names in the same order, so converting a value
    ''' between the two with CType keeps its meaning only while both orders stay in step; the blank
    ''' lines group entries and do not change numbering.
    ''' </summary>
    Public Enum eDatabaseType
        ''' <summary>
        ''' Value 0, so a field of this type that was never assigned reads as DB_UNKOWN.
        ''' </summary>
        DB_UNKOWN

        DB_ORACLE
        DB_ORACLE_OLEDB
        DB_ORACLE_NATIVE
        DB_POSTGRESQL
        DB_SQL_SERVER
        DB_SQL_SERVER_CE
        DB_DB2
        DB_MYSQL
        DB_FIREBIRD
        DB_SQLITE

        DB_ACCESS
        DB_ODBC
        DB_OLEDB
        DB_EXCEL
        DB_DBASE
        DB_TEXT
        DB_VISTA_DB

        DB_HTML

        DB_FOXPRO
        DB_MSOLAP
        DB_ADOMD
    End Enum
#End Region


#Region "Table-Grid"
    ''' <summary>
    ''' Adds one column per entry of sColomnStyles, taking the entry at the same index from
    ''' sMappingNames, sHeaderTexts and sWidths, so those lists need at least as many
    ''' comma-separated entries as the style list. Width entries take four forms: auto (header
    ''' length times 9), max (fill), tN (N times 8) or a plain pixel count, where exactly 0 hides
    ''' the column. New columns are appended after any the grid already has.
    ''' </summary>
    Public Sub SetTableStyle(ByRef tblDataTable As DataGridView, ByVal sMappingNames As String, ByVal sHeaderTexts As String, ByVal sWidths As String, _
                  ByVal sReadOnly As String, ByVal sColomnStyles As String, ByVal tnAlternatingColor As Color, Optional ByVal sComboBoxData As String = "")

        ' Form auf dem Grid
        Dim sMappingName(), sHeaderText(), sWidth(), sStyles(), sComboBoxDaten(), sCaption As String, i As Integer

        sCaption = ""

        ' A Nothing grid makes the whole call return without touching anything, not even the row
        ' colours.
        If tblDataTable IsNot Nothing Then
            ' Tabellenstruktur
            If sMappingNames Is Nothing Then : sMappingNames = "" : End If
            ' These replacements, like the one for sMappingNames, turn Nothing into an empty
            ' string so that Split below yields a one-element array holding an empty string
            ' instead of throwing.
            If sHeaderTexts Is Nothing Then : sHeaderTexts = "" : End If
            If sWidths Is Nothing Then : sWidths = "" : End If
            If sColomnStyles Is Nothing Then : sColomnStyles = "" : End If
            If sReadOnly Is Nothing Then : sReadOnly = "" : End If
            ' With the default empty combo list, Split gives a single empty entry, so the lookup
            ' of a combo column's pair fails inside its Try and the column gets no items.
            If sComboBoxData Is Nothing Then : sComboBoxData = "" : End If

            ' Gesamtbreite des Grids
            Dim nWidth As Integer = tblDataTable.Width

            ' Tabellenfelder
            sMappingName = sMappingNames.Split(","c)

            ' Tabelleninhalt
            sHeaderText = sHeaderTexts.Split(","c)

            ' Tabellenbreite
            sWidth = sWidths.Split(","c)

            ' Tabellenstyle
            sStyles = sColomnStyles.Split(","c)

            ' ReadOnly-Styles
            Dim sReadOnlyStyles() As String = sReadOnly.Split(","c)

            ' Daten in Combo Box
            sComboBoxDaten = sComboBoxData.Split(","c)

            ' Tabelliere die Sätze in unterschiedlichen Farben
            tblDataTable.AlternatingRowsDefaultCellStyle.BackColor = tnAlternatingColor

            ' Aufzählung von Feldern mit maximaler Größe
            Dim nMaxValueFields As Integer = 0

            ' Freie Grid breite
            For i = 0 To sStyles.Length - 1
                ' sCaption is the lower-cased, trimmed width entry, so T12 and t12 are read alike.
                ' An empty width entry makes the Substring call in Case Else throw, so every width
                ' entry must be nonblank.
                sCaption = sWidth(i).ToLower.Trim

                ' This pass totals the pixels claimed by sized columns into nWidth and counts fill
                ' columns into nMaxValueFields, and adds nothing to the grid. Example: a 600-pixel
                ' grid with widths auto,t10,120,max and first header Name gives 600 - 36 - 80 -
                ' 120 = 364, with one fill column counted.
                Select Case sWidth(i).ToLower.Trim
                    Case "auto" ' automatischer Breite
                        ' Uses the untrimmed header length, so spaces around a header in the list
                        ' add 9 pixels each to this estimate.
                        nWidth = nWidth - (sHeaderText(i).Length * 9)

                    ' Fill columns reserve no pixels here; they are only counted.
                    Case "max" ' Maximale Breite
                        nMaxValueFields = nMaxValueFields + 1

                    ' Anything other than auto and max is either tN or a plain pixel count. A
                    ' pixel entry that is not a whole number, such as 12px, makes Convert.ToInt32
                    ' throw out of the method, whereas a bad tN entry is swallowed below.
                    Case Else
                        ' Wenn Text, dann nicht abziehen
                        If sCaption.Substring(0, 1).ToLower = "t" Then
                            ' A t entry whose remainder does not parse, such as tx, subtracts
                            ' nothing because the conversion error is caught.
                            Try
                                nWidth = nWidth - (Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8)
                            Catch
                                'nop
                            End Try
                        Else
                            ' Feste Größe
                            nWidth = nWidth - Convert.ToInt32(sWidth(i).Trim)
                        End If
                End Select
            Next


            ' Formatiertabelle erstellen
            For i = 0 To sStyles.Length - 1
                ' Recomputed per column because the branches below use sCaption for the tN form
                ' but compare the keywords and the 0 case against sWidth(i) directly.
                sCaption = sWidth(i).ToLower.Trim

                ' Style names match case-insensitively after trimming. An unknown style adds no
                ' column, yet its index is still consumed, so the other lists stay aligned by list
                ' position rather than by added column.
                Select Case sStyles(i).ToLower.Trim
                    ' Check box column. The width rules in this branch are repeated unchanged in
                    ' every later branch.
                    Case "bool"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewCheckBoxColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            ' Name and DataPropertyName both take the trimmed mapping name, so the
                            ' column binds to the data source field of that name and can be found
                            ' in the grid's Columns under it.
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                ' Example: the header Customer has 8 characters and gives a
                                ' 72-pixel column.
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                ' Fill makes the column share whatever width the other columns
                                ' leave free, split among all fill columns of the grid.
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        ' Example: t15 gives 15 * 8 = 120 pixels; a remainder that
                                        ' does not parse leaves the column at its default width.
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch
                                        'nop
                                    End Try

                                Else

                                    ' Compares the untrimmed entry, so only the exact text 0 hides
                                    ' the column.
                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    ' A 0 entry skips this line, so the hidden column keeps its
                                    ' default width.
                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using

                    ' Plain text column bound to the field; it differs from the bool branch only
                    ' in its column type.
                    Case "text"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewTextBoxColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch

                                    End Try
                                Else

                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using

                    ' The button column shows each cell's bound value as the caption of its
                    ' button.
                    Case "button"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewButtonColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch

                                    End Try
                                Else

                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using

                    ' The image column renders bound Image or byte array values as pictures.
                    Case "image"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewImageColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch

                                    End Try
                                Else

                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using

                    ' Shows the bound value as link text; clicks on it reach the grid's
                    ' CellContentClick event.
                    Case "link"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewLinkColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch

                                    End Try
                                Else

                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using

                    ' Built the same way as the other branches, using the
                    ' DataGridViewNumericUpDownColumn type.
                    Case "numeric"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewNumericUpDownColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch

                                    End Try
                                Else

                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using

                    ' Uses the parameterless DataGridViewCalendarColumn constructor, so no format
                    ' or date bounds are set here; those come only from its other constructors or
                    ' its Format property.
                    Case "calendar"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewCalendarColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch

                                    End Try
                                Else
                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using

                    ' Besides the shared width rules, this branch fills the drop-down list from a
                    ' query described by sComboBoxData.
                    Case "combo"
                        ' Spaltenstyle
                        Using oTextBoxColumn = New DataGridViewComboBoxColumn
                            ' sMappingName
                            oTextBoxColumn.Name = sMappingName(i).Trim
                            oTextBoxColumn.DataPropertyName = sMappingName(i).Trim

                            ' HeaderText
                            oTextBoxColumn.HeaderText = sHeaderText(i).Trim

                            ' Breiten setzen
                            If sWidth(i).ToLower.Trim = "auto" Then ' automatische Spaltenbreite
                                oTextBoxColumn.Width = sHeaderText(i).Length * 9

                            ElseIf sWidth(i).ToLower.Trim = "max" Then ' maximale Spaltenbreite
                                oTextBoxColumn.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                            Else
                                ' Wenn text
                                If sCaption.Substring(0, 1).ToLower = "t" Then
                                    Try
                                        oTextBoxColumn.Width = Convert.ToInt32(sCaption.Substring(1, sCaption.Length - 1)) * 8
                                    Catch

                                    End Try
                                Else
                                    If sWidth(i) = "0" Then
                                        oTextBoxColumn.Visible = False
                                    End If

                                    If sWidth(i) <> "0" Then oTextBoxColumn.Width = Convert.ToInt32(sWidth(i).Trim)
                                End If
                            End If

                            ' Daten abfragen
                            Try
                                ' sComboBoxData is read in pairs indexed by the column's position
                                ' among all styles: entry 2i names the table and entry 2i+1 names
                                ' the field. Example: with styles text,text,combo the combo column
                                ' is i = 2 and reads entries 4 and 5, so the list needs four
                                ' placeholders first, as in x,x,x,x,Customers,Name. A missing pair
                                ' or a failed connection or query is swallowed by the Catch, and
                                ' the column is still added.
                                Using tdb As New Database(tConnection, sComboBoxDaten(i * 2 + 1).Trim())
                                    ' Builds SELECT field FROM table from the pair, for example
                                    ' SELECT Name FROM Customers.
                                    tdb.SqlDataSet("SELECT " & sComboBoxDaten(i * 2 + 1).Trim() & " FROM " & sComboBoxDaten(i * 2).Trim())

                                    ' Cleared first so the list holds only rows from this query.
                                    ' Bound cell values that are not among these items raise the
                                    ' grid's DataError event when displayed.
                                    oTextBoxColumn.Items.Clear()

                                    Dim nCount As Integer

                                    ' Spalte mit Daten füllen
                                    For nCount = 0 To tdb.DataRowCount - 1
                                        Dim sTmpCombo() As String = Nothing
                                        ' sTmpCombo starts as Nothing and is read at index 0 after
                                        ' the call, so GetDataRow fills it with the values of row
                                        ' nCount; only the first value becomes a list item.
                                        tdb.GetDataRow(sTmpCombo, nCount)

                                        ' Combowert aktualisieren
                                        oTextBoxColumn.Items.Add(sTmpCombo(0))

                                        ' Runs only on the first row, so an empty result leaves
                                        ' ValueMember as it was.
                                        If nCount = 0 Then
                                            oTextBoxColumn.ValueMember = String.Empty
                                        End If
                                    Next

                                End Using
                            Catch
                            End Try

                            ' CalendarCell to Grid
                            tblDataTable.Columns.Add(oTextBoxColumn)
                        End Using
                End Select
            Next
        End If
    End Sub
#End Region

End Class

#Region "Struct"
''' <summary>
''' Connection settings held by value, so assigning a DB_Connection copies all its fields, and
''' string fields default to Nothing. Equality and hashing are defined below field by field.
''' </summary>
Public Structure DB_Connection
    Public sConnectionString As String
    Public sProvider As String
    Public sServer As String
    Public sDSN As String
    Public sDatabase As String
    Public sVersion As String
    Public sUserId As String
    Public sGlobalUserId As String
    Public sPassword As String
    Public bGlobalPassword As Boolean
    Public sDataSource As String
    Public sTimeOut As String
    Public sExpandConnectionString As String

    ''' <summary>
    ''' Inside this structure, eDatabaseType names the enum nested below, so these two fields also
    ''' accept alias names such as MsSql or MySql5.
    ''' </summary>
    Public nDatabaseTypeIndex As eDatabaseType
    Public nODBCDatabaseTypeIndex As eDatabaseType

    Public bLog As Boolean
    Public bTimestampLogOnly As Boolean
    Public bErrorLog As Boolean
    Public sErrorLogPath As String
    Public bConnection As Boolean
    Public bTrustedConnection As Boolean
    Public bEncrypt As Boolean
    Public bTrustServerCertificate As Boolean
    Public bTransaction As Boolean
    Public bInMemory As Boolean
    Public bCreateDatabaseFile As Boolean
    Public sExternDllPath As String

    Public sSID As String

    Public sReserve1 As String
    Public sReserve2 As String
    Public sReserve3 As String
    Public sReserve4 As String
    Public sReserve5 As String

#Region " Struct Overrides "
    ' Define the is-equal-to operator.
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' An object of another type, and Nothing, return False.
        If Not TypeOf obj Is DB_Connection Then Return False
        Dim structObj As DB_Connection 'If my structure is big, and I unbox a lot of times, I pay some perfomance hit. you should be considerate here
        'I have modified this from the original post in order to handle possible null obj
        structObj = CType(obj, DB_Connection)
        If obj IsNot Nothing Then
            ' Chains the field comparisons with AndAlso, so evaluation stops at the first field
            ' that differs.
            Equals = (Me.sConnectionString = structObj.sConnectionString) AndAlso _
                 (Me.sProvider = structObj.sProvider) AndAlso _
                 (Me.sServer = structObj.sServer) AndAlso _
                 (Me.sDSN = structObj.sDSN) AndAlso _
                 (Me.sDatabase = structObj.sDatabase) AndAlso _
                 (Me.sVersion = structObj.sVersion) AndAlso _
                 (Me.sUserId = structObj.sUserId) AndAlso _
                 (Me.sGlobalUserId = structObj.sGlobalUserId) AndAlso _
                 (Me.sPassword = structObj.sPassword) AndAlso _
                 (Me.bGlobalPassword = structObj.bGlobalPassword) AndAlso _
                 (Me.sDataSource = structObj.sDataSource) AndAlso _
                 (Me.sTimeOut = structObj.sTimeOut) AndAlso _
                 (Me.sExpandConnectionString = structObj.sExpandConnectionString) AndAlso _
                 (Me.nDatabaseTypeIndex = structObj.nDatabaseTypeIndex) AndAlso _
                 (Me.nODBCDatabaseTypeIndex = structObj.nODBCDatabaseTypeIndex) AndAlso _
                 (Me.bLog = structObj.bLog) AndAlso _
                 (Me.bTimestampLogOnly = structObj.bTimestampLogOnly) AndAlso _
                 (Me.bErrorLog = structObj.bErrorLog) AndAlso _
                 (Me.sErrorLogPath = structObj.sErrorLogPath) AndAlso _
                 (Me.sErrorLogPath = structObj.sErrorLogPath) AndAlso _
                 (Me.bConnection = structObj.bConnection) AndAlso _
                 (Me.bTrustedConnection = structObj.bTrustedConnection) AndAlso _
                 (Me.bTransaction = structObj.bTransaction) AndAlso _
                 (Me.bInMemory = structObj.bInMemory) AndAlso _
                 (Me.bInMemory = structObj.bInMemory) AndAlso _
                 (Me.bCreateDatabaseFile = structObj.bCreateDatabaseFile) AndAlso _
                 (Me.sExternDllPath = structObj.sExternDllPath) AndAlso _
                 (Me.sSID = structObj.sSID) AndAlso _
                 (Me.sReserve1 = structObj.sReserve1) AndAlso _
                 (Me.sReserve2 = structObj.sReserve2) AndAlso _
                 (Me.sReserve3 = structObj.sReserve3) AndAlso _
                 (Me.sReserve4 = structObj.sReserve4) AndAlso _
                 (Me.sReserve5 = structObj.sReserve5)
        Else
            Equals = False
        End If
    End Function

    ''' <summary>
    ''' XOR does not depend on order, so swapping the values of two string fields, for example
    ''' sServer and sDatabase, yields the same hash even though Equals reports a difference.
    ''' </summary>
    Overrides Function GetHashCode() As Integer
        ' A string field that is Nothing hashes like "", as Equals treats them alike. A
        ' default-constructed DB_Connection has all its strings set to Nothing. Boolean fields
        ' hash to 1 or 0, so two fields that are both True cancel out in the XOR. For example,
        ' bLog and bErrorLog both True add nothing.
        Return If(Me.sConnectionString, "").GetHashCode() Xor _
                If(Me.sProvider, "").GetHashCode() Xor _
                If(Me.sServer, "").GetHashCode() Xor _
                If(Me.sDSN, "").GetHashCode() Xor _
                If(Me.sDatabase, "").GetHashCode() Xor _
                If(Me.sVersion, "").GetHashCode() Xor _
                If(Me.sUserId, "").GetHashCode() Xor _
                If(Me.sGlobalUserId, "").GetHashCode() Xor _
                If(Me.sPassword, "").GetHashCode() Xor _
                Me.bGlobalPassword.GetHashCode() Xor _
                If(Me.sDataSource, "").GetHashCode() Xor _
                If(Me.sTimeOut, "").GetHashCode() Xor _
                If(Me.sExpandConnectionString, "").GetHashCode() Xor _
                Me.nDatabaseTypeIndex.GetHashCode() Xor _
                Me.nODBCDatabaseTypeIndex.GetHashCode() Xor _
                Me.bLog.GetHashCode() Xor _
                Me.bTimestampLogOnly.GetHashCode() Xor _
                Me.bErrorLog.GetHashCode() Xor _
                If(Me.sErrorLogPath, "").GetHashCode() Xor _
                Me.bConnection.GetHashCode() Xor _
                Me.bTrustedConnection.GetHashCode() Xor _
                Me.bTransaction.GetHashCode() Xor _
                Me.bInMemory.GetHashCode() Xor _
                Me.bCreateDatabaseFile.GetHashCode() Xor _
                If(Me.sExternDllPath, "").GetHashCode() Xor _
                If(Me.sSID, "").GetHashCode() Xor _
                If(Me.sReserve1, "").GetHashCode() Xor _
                If(Me.sReserve2, "").GetHashCode() Xor _
                If(Me.sReserve3, "").GetHashCode() Xor _
                If(Me.sReserve4, "").GetHashCode() Xor _
                If(Me.sReserve5, "").GetHashCode()
    End Function

    ''' <summary>
    ''' Boxes right and passes it to Equals, so every = comparison pays one boxing.
    ''' </summary>
    Public Shared Operator =(ByVal left As DB_Connection, ByVal right As DB_Connection) As Boolean
        Return left.Equals(right)
    End Operator

    Public Shared Operator <>(ByVal left As DB_Connection, ByVal right As DB_Connection) As Boolean
        ' Defined as the negation of =, so the two operators cannot disagree.
        Return Not (left = right)
    End Operator
#End Region

    ''' <summary>
    ''' Same names and numbering as Database.eDatabaseType, followed by alias names.
    ''' </summary>
    Public Enum eDatabaseType
        DB_UNKOWN

        DB_ORACLE
        DB_ORACLE_OLEDB
        DB_ORACLE_NATIVE
        DB_POSTGRESQL
        DB_SQL_SERVER
        DB_SQL_SERVER_CE
        DB_DB2
        DB_MYSQL
        DB_FIREBIRD
        DB_SQLITE

        DB_ACCESS
        DB_ODBC
        DB_OLEDB
        DB_EXCEL
        DB_DBASE
        DB_TEXT
        DB_VISTA_DB

        DB_HTML

        DB_FOXPRO
        DB_MSOLAP
        DB_ADOMD

        ' Other names that callers use for the same kinds of database.
        DB_NOT_IDENTIFIED = DB_UNKOWN
        ''' <summary>
        ''' Each alias takes the value of the name it points to, so Select Case DB_ACCESS also
        ''' matches DB_ACCESS2000 and the other Access names. Turning such a value back into text
        ''' may give any of the names that share it.
        ''' </summary>
        DB_ACCESS2000 = DB_ACCESS
        DB_ACCESS_2000 = DB_ACCESS
        DB_ACCESS2007 = DB_ACCESS
        DB_ACCESS_2007 = DB_ACCESS
        DB_ACCESS_UNICODE = DB_ACCESS
        DB_MS_ACCESS_95 = DB_ACCESS
        DB_MS_ACCESS_97 = DB_ACCESS
        MsAccess = DB_ACCESS
        MsSql = DB_SQL_SERVER
        MySql4 = DB_MYSQL
        MySql5 = DB_MYSQL
    End Enum

End Structure
#End Region

#Region "Csv-Import-Main"
''' <summary>
''' Result record of a CSV import, holding a header flag, rows read and written, a column-count
''' figure and collected error texts. oCsvErrors is Nothing in a default instance, so it has to be
''' created before any error is added.
''' </summary>
Public Structure CSV_IMPORT
    Public bHasHeader As Boolean
    Public nRowsRead As Integer
    Public nRowsWrite As Integer

    Public bHasColumnErrors As Boolean
    Public nColumnDiff As Integer

    Public bHasErrors As Boolean
    Public oCsvErrors As List(Of String)


#Region " Struct Overrides "

    ' Define the is-equal-to operator.
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' As in DB_Connection.Equals, another type and Nothing return False.
        If Not TypeOf obj Is CSV_IMPORT Then Return False
        Dim structObj As CSV_IMPORT 'If my structure is big, and I unbox a lot of times, I pay some perfomance hit. you should be considerate here
        'I have modified this from the original post in order to handle possible null obj
        structObj = CType(obj, CSV_IMPORT)
        If obj IsNot Nothing Then
            Dim bErrorListsEqual As Boolean = True
            ' The lists match only when they hold the same strings in the same order; checking the
            ' counts first keeps the loop from indexing past the shorter list.
            If structObj.oCsvErrors.Count <> oCsvErrors.Count Then
                bErrorListsEqual = False
            Else
                For i = 0 To oCsvErrors.Count - 1
                    If oCsvErrors(i) <> structObj.oCsvErrors(i) Then
                        bErrorListsEqual = False
                        ' Leaves the loop at the first differing entry, since one mismatch decides
                        ' the result.
                        Exit For
                    End If
                Next
            End If

            ' Example: two results with equal counters and error lists {a, b} and {b, a} compare
            ' unequal because order matters.
            Equals = (Me.bHasHeader = structObj.bHasHeader) AndAlso _
                 (Me.nRowsRead = structObj.nRowsRead) AndAlso _
                 (Me.nRowsWrite = structObj.nRowsWrite) AndAlso _
                 (Me.bHasColumnErrors = structObj.bHasColumnErrors) AndAlso _
                 (Me.nColumnDiff = structObj.nColumnDiff) AndAlso _
                 (Me.bHasErrors = structObj.bHasErrors) AndAlso _
                 (bErrorListsEqual = True)
        Else
            Equals = False
        End If
    End Function

    Overrides Function GetHashCode() As Integer
        ' Hashes only the number of errors, not their texts, which still keeps equal results
        ' hashing alike; {a} and {b} hash the same but differ under Equals. A Nothing list hashes
        ' the same as an empty one, since both give 0.
        Return Me.bHasHeader.GetHashCode() Xor _
                Me.nRowsRead.GetHashCode() Xor _
                Me.nRowsWrite.GetHashCode() Xor _
                Me.bHasColumnErrors.GetHashCode() Xor _
                Me.nColumnDiff.GetHashCode() Xor _
                Me.bHasErrors.GetHashCode() Xor _
                If(Me.oCsvErrors Is Nothing, 0, Me.oCsvErrors.Count).GetHashCode()
    End Function

    ''' <summary>
    ''' Same delegation as in DB_Connection: right is boxed and handed to Equals.
    ''' </summary>
    Public Shared Operator =(ByVal left As CSV_IMPORT, ByVal right As CSV_IMPORT) As Boolean
        Return left.Equals(right)
    End Operator

    Public Shared Operator <>(ByVal left As CSV_IMPORT, ByVal right As CSV_IMPORT) As Boolean
        Return Not (left = right)
    End Operator
#End Region
End Structure
#End Region

#Region "Table-Grid-Calendar"
''' <summary>
''' Grid column whose cells are DataGridViewCalendarCell instances. The column keeps one template
''' cell, and the grid clones it for new rows, so settings made on the template reach only rows
''' created after the change.
''' </summary>
Public Class DataGridViewCalendarColumn
    Inherits DataGridViewColumn
    Public Sub New()
        ' The base constructor receives the template cell. The overloads below differ only in what
        ' they pass on to the cell: a format, then a minimum date, then also a maximum date.
        MyBase.New(New DataGridViewCalendarCell())
    End Sub

    Public Sub New(ByVal sFormat As String)
        MyBase.New(New DataGridViewCalendarCell(sFormat))
    End Sub

    Public Sub New(ByVal sFormat As String, ByVal dtMinDate As DateTime)
        MyBase.New(New DataGridViewCalendarCell(sFormat, dtMinDate))
    End Sub

    Public Sub New(ByVal sFormat As String, ByVal dtMinDate As DateTime, ByVal dtMaxDate As DateTime)
        MyBase.New(New DataGridViewCalendarCell(sFormat, dtMinDate, dtMaxDate))
    End Sub

    ''' <summary>
    ''' Hidden keeps the Windows Forms designer from writing this property into generated form code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property CellTemplate() As DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As DataGridViewCell)

            ' Ensure that the cell used for the template is a CalendarCell.
            If value IsNot Nothing AndAlso _
                Not GetType(DataGridViewCalendarCell).IsAssignableFrom( _
                    value.GetType()) Then
                ' Nothing passes this check, as do subclasses of DataGridViewCalendarCell; any
                ' other cell type is rejected before the base class stores it.
                Throw New InvalidCastException("Must be a CalendarCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

    Public ReadOnly Property DataGridViewCalendarCellTemplate() As DataGridViewCalendarCell
        Get
            ' Returns Nothing when no template is set; other cell types cannot reach this cast
            ' because the CellTemplate setter rejects them.
            Return CType(Me.CellTemplate, DataGridViewCalendarCell)
        End Get
    End Property

    ''' <summary>
    ''' Also hidden from designer serialization, so the format is set only in code or through the
    ''' constructors.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Format() As String
        Get
            ' Reads and writes the template cell's Format, so a change applies to cells the grid
            ' creates afterwards, not to cells it already holds.
            Return Me.DataGridViewCalendarCellTemplate.Format
        End Get
        Set(ByVal value As String)
            Me.DataGridViewCalendarCellTemplate.Format = value
        End Set
    End Property

End Class
#End Region
