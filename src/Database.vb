Imports System.IO
Imports System.Security.Cryptography
Imports cynedex.Crypt
Imports cynedex.Strings

Partial Public Class Database
    Implements IDisposable

#Region "+++ Variablen"
    Private sMySql As String
    Private sPostgreSQL As String
    Private sSQLite As String
    Private sSQLServerCE20 As String
    Private sSQLServerCE30 As String
    Private sSQLServerCE35 As String
    Private sFirebird As String
    Private sDB2 As String
    Private sVistaDB As String
    Private sOracle As String
    Private sADOMD As String

    Private bDisposed As Boolean
    ''' <summary>
    ''' Connection settings. Both Backup overloads read sDatabase and sDataSource to name the temp
    ''' folder and the archive. The filtered Restore switches bLog off while it writes rows.
    ''' </summary>
    Private tConnection As DB_Connection   'Serverparameter
    Private nDatabaseType As Database.eDatabaseType 'Datenbanktyp
    Private nODBCDatabaseType As Database.eDatabaseType 'Datenbanktyp
    Private sDataTableName As String
    Private dbDataSet As DataSet
    ''' <summary>
    ''' The filtered Restore fills this with SqlDataSetSchema for each table and then clears its
    ''' rows, so only the column structure stays.
    ''' </summary>
    Private dbDataSetSchema As DataSet
    Private nCommandTimeout As Integer
    Private sLastError As String
    Private bHoldConnection As Boolean 'Verbindung nicht von einem zum anderen Mal wieder Schließen

    Private oConnection As Object
    Private bTransaction As Boolean

    'Für Insert Array
    Private asValuesColumnNames As String()
    Private asValuesString As String()

    Private nLastRows As Integer 'Zeilen eines SqlSelect bei bReadDirect (Connection bleibt offen)

    Dim _LogFile As String
#End Region

#Region "+++ Backup"

    '==================================================================================================================
    ' Datenbank wird von Restore/Backup auf dieselben Tabellen übertragen
    '==================================================================================================================
    Public Function Backup(ByVal asTables() As String, ByVal asWhere() As String, ByVal sPath As String,
                           Optional bCompress As Boolean = False, Optional bCrypt As Boolean = False,
                           Optional sPassword As String = "", Optional bShowStat As Boolean = False) As Boolean

        ' Starts True on each run. A table whose file cannot be written turns it False, and the
        ' loop goes on. Exceptions from SqlDataSet, from an asWhere shorter than asTables, or from
        ' CompressFiles are not caught, because the outer Try has only an empty Finally. They
        ' reach the caller after the status window is disposed.
        Dim bReturn As Boolean
        Dim sTablename_old As String

        ' Hyphens are removed and the time is appended with its colons removed, forming the
        ' date-time stamp at the end of the archive name.
        Dim sDate As String = DateAndTime.Date2ISODate(Date.Now)
        Dim sTime As String
        Dim sTempPath As String
        Dim n As Integer = 0
        ' Index into asWhere, advanced once per table, so asWhere(i) belongs to asTables(i).
        ' asWhere needs at least as many entries as asTables.
        Dim nWhere As Integer = 0

        ' Both arrays are required. A missing one returns False before any folder or file is
        ' created.
        If asTables Is Nothing Then
            Return False
        End If
        If asWhere Is Nothing Then
            Return False
        End If

        Using _ShowStat As New cynedex.ShowStat
            Try
                bReturn = True

                'Temppfad vorbereiten
                If Not String.IsNullOrWhiteSpace(tConnection.sDatabase) Then
                    sTempPath = Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True) & tConnection.sDatabase
                ElseIf Not String.IsNullOrWhiteSpace(tConnection.sDataSource) Then
                    sTempPath = Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True) & Files.GetFileName(tConnection.sDataSource)
                Else
                    sTempPath = Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True) & "Backup"
                End If
                Directorys.CreateFolder(sTempPath)

                'Speichern der Tabelle für TableIsEmpty
                sTablename_old = DataTableName

                If bShowStat Then _ShowStat.Show()

                For Each sTable As String In asTables
                    ' Brackets, "$]", double quotes, apostrophes and backticks are stripped in
                    ' that order, so "[Sheet1$]" becomes "Sheet1". The stripped name is used both
                    ' in the query and as the file name.
                    Dim sCheckTable As String = sTable.Trim.Replace("[", "").Replace("$]", "").Replace("]", "").Replace("""", "").Replace("'", "").Replace("`", "")

                    DataTableName = sCheckTable

                    ' The entry is appended after a single space and no keyword is added. It must
                    ' therefore carry its own WHERE text, or be empty to select the whole table.
                    SqlDataSet("SELECT * FROM " & sCheckTable & " " & asWhere(nWhere))
                    nWhere += 1

                    Try
                        ' There are four output forms: BZip2 only, AES only, BZip2 then AES, or
                        ' plain XML. Restore must be called with the same two flags to read the
                        ' files back.
                        If bCompress And (Not bCrypt) Then
                            Using fs As New FileStream(Path.Combine(sTempPath, sCheckTable & ".dat"), FileMode.Create)
                                Using zs As New ICSharpCode.SharpZipLib.BZip2.BZip2OutputStream(fs)
                                    GetDataSet.WriteXml(zs)
                                End Using
                            End Using
                        ElseIf (Not bCompress) And bCrypt Then
                            Using fs As New FileStream(Path.Combine(sTempPath, sCheckTable & ".dat"), FileMode.Create)
                                'Parameter richtig setzen
                                Using oAes As Aes = Aes.Create
                                    Using oSha256 As SHA256 = SHA256.Create
                                        Using oMd5 As MD5 = MD5.Create
                                            ' The key and IV come from the password alone. SHA-256
                                            ' of its ASCII bytes gives 32 bytes, an AES-256 key.
                                            ' MD5 gives 16 bytes, one AES block, used as the IV.
                                            ' Restore derives them the same way, so the same
                                            ' password reproduces them.
                                            Dim xencrypt As ICryptoTransform = oAes.CreateEncryptor _
                                                (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                                 oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                            ' Disposing the CryptoStream writes the final padded
                                            ' block before the file stream closes.
                                            Using encStream As New CryptoStream(fs, xencrypt, CryptoStreamMode.Write)
                                                GetDataSet.WriteXml(encStream)
                                            End Using
                                        End Using
                                    End Using
                                End Using
                            End Using
                        ElseIf bCompress And bCrypt Then
                            Using fs As New FileStream(Path.Combine(sTempPath, sCheckTable & ".dat"), FileMode.Create)
                                Using oAes As Aes = Aes.Create
                                    Using oSha256 As SHA256 = SHA256.Create
                                        Using oMd5 As MD5 = MD5.Create
                                            Dim xencrypt As ICryptoTransform = oAes.CreateEncryptor _
                                                (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                                 oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                            ' The data flows as XML, then BZip2, then AES, then
                                            ' the file. encStream has no Using of its own. It is
                                            ' closed through the BZip2 stream, which by default
                                            ' closes the stream it wraps, and that flushes the
                                            ' last cipher block.
                                            Dim encStream As New CryptoStream(fs, xencrypt, CryptoStreamMode.Write)

                                            Using cs As New ICSharpCode.SharpZipLib.BZip2.BZip2OutputStream(encStream)
                                                GetDataSet.WriteXml(cs)
                                            End Using
                                        End Using
                                    End Using
                                End Using
                            End Using
                        Else
                            GetDataSet().WriteXml(Path.Combine(sTempPath, sCheckTable & ".dat"))
                        End If

                        ' Drops the rows of the DataSet, keeping its schema, once this table's
                        ' file is written and before the next table's query.
                        GetDataSet.Clear()

                        If bShowStat Then
                            n += 1
                            Try
                                ' Each finished table adds 100 / (table count - 2) to the progress
                                ' value; with 12 tables that is 10 per table. The empty Catch
                                ' keeps a failing SetStatValue from affecting the result.
                                _ShowStat.SetStatValue((100 / (asTables.Length - 2)) * n)
                            Catch
                            End Try
                        End If

                    Catch
                        ' Only failures while writing or clearing this table land here, and the
                        ' loop continues with the next table.
                        bReturn = False
                    End Try

                Next

                'Rückstellen der Tabelle
                DataTableName = sTablename_old

                ' The archive name is built from the target folder, "Export_", the database or
                ' data-source file name, the date and time stamp, and ".dat". For example,
                ' "C:\Bak" and database "Sales" give "C:\Bak\Export_Sales" followed by the stamp
                ' and ".dat". With neither name set, only "Export_" and the stamp remain.
                sPath = Path.Combine(sPath, "Export_")
                If Not String.IsNullOrWhiteSpace(tConnection.sDatabase) Then
                    sPath = sPath & tConnection.sDatabase
                ElseIf Not String.IsNullOrWhiteSpace(tConnection.sDataSource) Then
                    sPath = sPath & Files.GetFileName(tConnection.sDataSource)
                Else
                    sPath = sPath
                End If
                sTime = DateAndTime.Time2String(Date.Now)
                ' The per-table files in the temp folder are packed into that one archive. Restore
                ' unpacks it with DecompressFiles and expects the same <table>.dat names.
                CompressFiles(sTempPath, sPath & sDate.Replace("-", "") & sTime.Replace(":", "") & ".dat", True, True, True, "")
            Finally
            End Try
        End Using

        Return bReturn
    End Function

    '==================================================================================================================
    ' Alle Tabellen der Datenbank sichern
    '==================================================================================================================
    Public Function Backup(ByVal sPath As String, Optional bCompress As Boolean = False, Optional bCrypt As Boolean = False,
                           Optional sPassword As String = "", Optional bShowStat As Boolean = False) As Boolean

        ' Same flow as the filtered overload, except that the table list comes from GetTables and
        ' every table is read in full.
        Dim bReturn As Boolean
        Dim asTables() As String = Nothing
        Dim sTempPath As String, sTablename_old As String

        Dim sDate As String = DateAndTime.Date2ISODate(Date.Now)
        Dim sTime As String
        Dim n As Integer = 0

        Using _ShowStat As New cynedex.ShowStat
            Try
                bReturn = True

                'Temppfad vorbereiten
                If Not String.IsNullOrWhiteSpace(tConnection.sDatabase) Then
                    sTempPath = Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True) & tConnection.sDatabase
                ElseIf Not String.IsNullOrWhiteSpace(tConnection.sDataSource) Then
                    sTempPath = Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True) & Files.GetFileName(tConnection.sDataSource)
                Else
                    sTempPath = Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True) & "Backup"
                End If
                Directorys.CreateFolder(sTempPath)

                'Speichern der Tabelle für TableIsEmpty
                sTablename_old = DataTableName

                ' Fills asTables with the database's table names. If it stays Nothing, the loop
                ' below throws, and with no Catch around it the exception reaches the caller.
                GetTables(asTables, False)

                If bShowStat Then _ShowStat.Show()

                For Each sTable As String In asTables
                    Dim sCheckTable As String = sTable.Trim.Replace("[", "").Replace("$]", "").Replace("]", "").Replace("""", "").Replace("'", "").Replace("`", "")

                    DataTableName = sCheckTable

                    SqlDataSet("SELECT * FROM " & sCheckTable)

                    Try
                        If bCompress And (Not bCrypt) Then
                            Using fs As New FileStream(Path.Combine(sTempPath, sCheckTable & ".dat"), FileMode.Create)
                                Using zs As New ICSharpCode.SharpZipLib.BZip2.BZip2OutputStream(fs)
                                    GetDataSet.WriteXml(zs)
                                End Using
                            End Using
                        ElseIf (Not bCompress) And bCrypt Then
                            Using fs As New FileStream(Path.Combine(sTempPath, sCheckTable & ".dat"), FileMode.Create)
                                'Parameter richtig setzen
                                Using oAes As Aes = Aes.Create
                                    Using oSha256 As SHA256 = SHA256.Create
                                        Using oMd5 As MD5 = MD5.Create
                                            Dim xencrypt As ICryptoTransform = oAes.CreateEncryptor _
                                                (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                                 oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                            Using encStream As New CryptoStream(fs, xencrypt, CryptoStreamMode.Write)
                                                GetDataSet.WriteXml(encStream)
                                            End Using
                                        End Using
                                    End Using
                                End Using
                            End Using
                        ElseIf bCompress And bCrypt Then
                            Using fs As New FileStream(Path.Combine(sTempPath, sCheckTable & ".dat"), FileMode.Create)
                                Using oAes As Aes = Aes.Create
                                    Using oSha256 As SHA256 = SHA256.Create
                                        Using oMd5 As MD5 = MD5.Create
                                            Dim xencrypt As ICryptoTransform = oAes.CreateEncryptor _
                                                (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                                 oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                            Dim encStream As New CryptoStream(fs, xencrypt, CryptoStreamMode.Write)

                                            Using cs As New ICSharpCode.SharpZipLib.BZip2.BZip2OutputStream(encStream)
                                                GetDataSet.WriteXml(cs)
                                            End Using
                                        End Using
                                    End Using
                                End Using
                            End Using
                        Else
                            GetDataSet().WriteXml(Path.Combine(sTempPath, sCheckTable & ".dat"))
                        End If

                        GetDataSet.Clear()

                        If bShowStat Then
                            n += 1
                            ' Unlike the filtered overload, this call has no Try of its own. A
                            ' throw here goes to the table's Catch and turns the result False,
                            ' although the file was already written.
                            _ShowStat.SetStatValue((100 / (asTables.Length - 2)) * n)
                        End If

                    Catch
                        bReturn = False
                    End Try

                Next

                'Rückstellen der Tabelle
                DataTableName = sTablename_old

                ' Here the name is the folder, a separator, and the database or data-source file
                ' name, or "Backup", with no "Export_" prefix. For example, "C:\Bak" and "Sales"
                ' give "C:\Bak\Sales" followed by the stamp and ".dat".
                sPath = sPath & IO.Path.DirectorySeparatorChar
                If Not String.IsNullOrWhiteSpace(tConnection.sDatabase) Then
                    sPath = sPath & tConnection.sDatabase
                ElseIf Not String.IsNullOrWhiteSpace(tConnection.sDataSource) Then
                    sPath = sPath & Files.GetFileName(tConnection.sDataSource)
                Else
                    sPath = sPath & "Backup"
                End If
                sTime = DateAndTime.Time2String(Date.Now)
                CompressFiles(sTempPath, sPath & sDate.Replace("-", "") & sTime.Replace(":", "") & ".dat", True, True, True, "")
            Finally
            End Try
        End Using

        Return bReturn
    End Function

#End Region

#Region "+++ Restore"

    '==============================================================================================================================================================================================================================================
    ' Datenbank wird von Backup/Restore auf dieselben Tabellen eingelesen 
    '==============================================================================================================================================================================================================================================
    Public Function Restore(ByVal asTables() As String, ByVal asWhere() As String, ByVal asIdentity() As String,
                            ByVal sPath As String, Optional ByVal bCompress As Boolean = False,
                            Optional ByVal bCrypt As Boolean = False, Optional ByVal sPassword As String = "",
                            Optional bShowStat As Boolean = False, Optional bOverwrite As Boolean = False) As Boolean
        Dim bReturn As Boolean
        'Temppfad vorbereiten
        Dim sTempPath As String = Path.Combine(Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True), "Restore")
        Dim nTable As Integer = 0
        ' nIdentity and nTable both advance once per table, so asIdentity(nIdentity) at the schema
        ' query and asIdentity(nTable) later name the same entry. asWhere and asIdentity each need
        ' an entry per table.
        Dim nIdentity As Integer = 0
        Dim tTable As DataTable
        Dim sValue As String = ""

        ' All three arrays are required. A missing one returns False before anything is unpacked.
        If asTables Is Nothing Then
            Return False
        End If
        If asWhere Is Nothing Then
            Return False
        End If
        If asIdentity Is Nothing Then
            Return False
        End If

        Using _ShowStat As New cynedex.ShowStat
            Try

                ' The archive at sPath is unpacked into the temp folder, and sPath then points
                ' there, so each table is read from the Restore folder as <table>.dat.
                bReturn = True

                'Komprimierte Datei(en) entpacken
                DecompressFiles(sPath, sTempPath, False, "")

                'Neuen Pfad wegen entpakten der Inhalt Wählen
                sPath = sTempPath

                If bShowStat Then _ShowStat.Show()

                'Auch die erste Tabelle in ein leeres DataSet lesen, sonst überliest ReadXml die Zeilen
                ClearDataSet()

                For Each sTable As String In asTables
                    Dim sCheckTable As String = sTable.Trim.Replace("[", "").Replace("$]", "").Replace("]", "").Replace("""", "").Replace("'", "").Replace("`", "")

                    DataTableName = sCheckTable

                    ' With an identity column named, the query with identity = 0 loads the table's
                    ' columns plus only rows whose identity is 0. Without one, the whole table is
                    ' loaded. Either way the rows are cleared next.
                    If asIdentity(nIdentity).Trim.Length > 0 Then
                        SqlDataSetSchema("SELECT * FROM " & sCheckTable & " WHERE " & asIdentity(nIdentity) & " = 0")
                    Else
                        SqlDataSetSchema("SELECT * FROM " & sCheckTable)
                    End If
                    nIdentity += 1

                    dbDataSetSchema.Clear()

                    Try
                        ' A table without a .dat file is skipped without error and leaves the
                        ' result unchanged.
                        If File.Exists(sPath & "\" & sCheckTable & ".dat") Then
                            If bCompress And (Not bCrypt) Then
                                Using fs As New FileStream(Path.Combine(sPath, sCheckTable & ".dat"), FileMode.Open)
                                    Dim zs As New ICSharpCode.SharpZipLib.BZip2.BZip2InputStream(fs)
                                    GetDataSet().ReadXml(zs)
                                End Using
                            ElseIf (Not bCompress) And bCrypt Then
                                ' These streams have no Using. Closing decStream at the end also
                                ' closes the file stream beneath it.
                                Dim fs As New FileStream(Path.Combine(sPath, sCheckTable & ".dat"), FileMode.Open)

                                'Parameter stimmen müssen
                                Dim oAes As Aes = Aes.Create
                                Dim oSha256 As SHA256 = SHA256.Create
                                Dim oMd5 As MD5 = MD5.Create

                                ' Same key derivation as Backup. A different password gives a
                                ' different key, and decryption then usually fails, which the
                                ' outer Catch turns into False.
                                Dim xdecrypt As ICryptoTransform = oAes.CreateDecryptor _
                                    (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                     oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                Dim decStream As New CryptoStream(fs, xdecrypt, CryptoStreamMode.Read)

                                GetDataSet().ReadXml(decStream)
                                decStream.Close()
                            ElseIf bCompress And bCrypt Then
                                Dim fs As New FileStream(Path.Combine(sPath, sCheckTable & ".dat"), FileMode.Open)

                                'Parameter stimmen müssen
                                Dim oAes As Aes = Aes.Create
                                Dim oSha256 As SHA256 = SHA256.Create
                                Dim oMd5 As MD5 = MD5.Create

                                Dim xdecrypt As ICryptoTransform = oAes.CreateDecryptor _
                                    (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                     oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                Dim decStream As New CryptoStream(fs, xdecrypt, CryptoStreamMode.Read)

                                ' This reverses Backup's order: file, then AES, then BZip2, then
                                ' XML. Closing zs closes the chain down to the file.
                                Dim zs As New ICSharpCode.SharpZipLib.BZip2.BZip2InputStream(decStream)
                                GetDataSet().ReadXml(zs)
                                zs.Close()
                            Else
                                ' A False from ReadXMLData marks the result, but the table is
                                ' still processed with whatever was read.
                                If Not ReadXMLData(Path.Combine(sPath, sCheckTable & ".dat")) Then bReturn = False
                            End If

                            ' The table is looked up under the DataSet's own name, not under
                            ' sCheckTable.
                            tTable = GetDataSet.Tables(GetDataSet.DataSetName)
                            'Eine leer gesicherte Tabelle ergibt keine Tabelle: nichts einzufügen
                            If tTable Is Nothing Then tTable = New DataTable

                            ' Comma list of column names without the identity column, which is
                            ' compared case-insensitively. The first name keeps its case and the
                            ' others are upper-cased. For example, columns Id, Name, City with
                            ' identity "id" give "Name, CITY".
                            Dim sColumns As String = ""
                            ' Holds the 1-based positions in sColumns of the key columns named in
                            ' asWhere(nTable), which here is a comma list of column names, not an
                            ' SQL clause. The match is exact and case-sensitive, and entries are
                            ' not trimmed. In the example above with asWhere "City", sColumns
                            ' splits into 2 parts when City is reached, so pos is 1 and
                            ' sColumnsPos is "2".
                            Dim sColumnsPos As String = ""
                            Dim asWherePos() As String = asWhere(nTable).Split(","c)
                            Dim bLog As Boolean = tConnection.bLog

                            Try
                                Dim pos As Integer = 0
                                For Each column As DataColumn In tTable.Columns
                                    If Not (asIdentity(nTable).ToUpper = column.ColumnName.ToUpper) Then
                                        If String.IsNullOrWhiteSpace(sColumns) Then
                                            sColumns = column.ColumnName
                                        Else
                                            sColumns = sColumns & ", " & column.ColumnName.ToUpper
                                        End If

                                        For i = 0 To asWherePos.Length - 1
                                            pos = sColumns.Split(","c).Length - 1 'Stelle der Spalte in sColumns
                                            If column.ColumnName = asWherePos(i) Then
                                                If String.IsNullOrWhiteSpace(sColumnsPos) Then
                                                    sColumnsPos = (pos + 1).ToString
                                                Else
                                                    sColumnsPos = sColumnsPos & "," & (pos + 1).ToString
                                                End If
                                            End If
                                        Next
                                    End If
                                Next

                                ' Holds one value string per row. With no rows the upper bound is
                                ' -1, which gives an empty array.
                                Dim asValues(tTable.Rows.Count - 1) As String
                                pos = 0
                                For Each row As DataRow In tTable.Rows
                                    ' Builds the value string of the row at index pos, leaving out
                                    ' the identity column; pos counts in step with the For Each.
                                    GetDataRowBackup(sValue, pos, asIdentity(nTable), "")
                                    asValues(pos) = sValue
                                    pos += 1
                                Next


                                ' Logging is off during the bulk write. It is restored from bLog
                                ' on both the success path and the failure path.
                                tConnection.bLog = False

                                Dim sError As String
                                ' With bOverwrite, InsertUpdate receives the key positions in
                                ' sColumnsPos; otherwise rows are only inserted.
                                If bOverwrite Then
                                    sError = InsertUpdate(sColumns, asValues, sColumnsPos, False, "", False)
                                Else
                                    sError = Insert(sColumns, asValues, False, False)
                                End If


                                If Not String.IsNullOrWhiteSpace(sError) Then
                                    ' The error text is shown in a modal dialog, which holds the
                                    ' restore until it is closed, and the result becomes False.
                                    System.Windows.Forms.MessageBox.Show(sError, "Importfehler!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    bReturn = False
                                End If

                                tConnection.bLog = bLog
                                ' Empties the DataSet so the next table's ReadXml starts from an
                                ' empty DataSet, as the comment before the loop requires.
                                ClearDataSet()

                            Catch
                                tConnection.bLog = bLog
                                ClearDataSet()
                                bReturn = False
                            End Try

                        End If


                    Catch
                        ' Failures while reading the file land here. The DataSet is emptied so the
                        ' next table still starts clean.
                        ClearDataSet()
                        bReturn = False
                    End Try

                    ' Advanced for every table, including skipped ones, so the parallel arrays
                    ' stay aligned. The status update is outside any Try, so a throw from it
                    ' leaves the method.
                    nTable += 1
                    If bShowStat Then
                        _ShowStat.SetStatValue((100 / (asTables.Length - 2)) * nTable)
                    End If
                Next

                'Entpacken der Dateien wieder löschen
                For Each DeleteFile As String In Directory.GetFiles(sPath)
                    Files.DeleteFile(DeleteFile)
                Next
                ' Directory.Delete is not recursive, so the folder stays if anything remains in
                ' it, and that error is ignored.
                Try
                    Directory.Delete(sPath)
                Catch
                End Try

            Finally
            End Try
        End Using

        Return bReturn
    End Function

    '==============================================================================================================================================================================================================================================
    ' Datenbank wird von Backup/Restore auf dieselben Tabellen eingelesen 
    '==============================================================================================================================================================================================================================================
    Public Function Restore(ByVal sPath As String, Optional ByVal bCompress As Boolean = False,
                            Optional ByVal bCrypt As Boolean = False, Optional ByVal sPassword As String = "",
                            Optional bShowStat As Boolean = False, Optional bOverwrite As Boolean = False) As Boolean
        ' No Try surrounds this body, so exceptions from DecompressFiles or GetTables reach the
        ' caller. Only per-table failures are caught.
        Dim bReturn As Boolean
        Dim asTables() As String = Nothing
        'Temppfad vorbereiten
        Dim sTempPath As String = Path.Combine(Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True), "Restore")
        Dim nTable As Integer = 0


        Using _ShowStat As New cynedex.ShowStat
            bReturn = True

            'Komprimierte Datei(en) entpacken
            DecompressFiles(sPath, sTempPath, False, "")

            'Neuen Pfad wegen entpakten der Inhalt Wählen
            sPath = sTempPath

            ' Table names come from the database, not from the archive. A table without a .dat
            ' file fails to open and makes the result False.
            GetTables(asTables, False)

            If bShowStat Then _ShowStat.Show()

            For Each sTable As String In asTables
                ' Only apostrophes are removed here. A table's file is found only when this yields
                ' the same name as the fuller stripping Backup applied.
                Dim sCheckTable As String = sTable.Replace("'", "").Trim
                DataTableName = sCheckTable

                'Daten einlesen und aktualisieren
                SqlDataSet("SELECT * FROM " & sCheckTable)
                ' SqlDataSet loads the current rows first. The file's rows are then read into that
                ' same DataSet before SQLDataSetUpdate writes it back.
                Try
                    If bCompress And (Not bCrypt) Then
                        Using fs As New FileStream(Path.Combine(sPath, sCheckTable & ".dat"), FileMode.Open)
                            Dim zs As New ICSharpCode.SharpZipLib.BZip2.BZip2InputStream(fs)
                            GetDataSet().ReadXml(zs)
                        End Using
                    ElseIf (Not bCompress) And bCrypt Then
                        Using fs As New FileStream(Path.Combine(sPath, sCheckTable & ".dat"), FileMode.Open)
                            'Parameter stimmen müssen
                            Using oAes As Aes = Aes.Create
                                Using oSha256 As SHA256 = SHA256.Create
                                    Using oMd5 As MD5 = MD5.Create
                                        Dim xdecrypt As ICryptoTransform = oAes.CreateDecryptor _
                                            (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                             oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                        ' decStream has no Using. The Using on fs closes the file
                                        ' when the block ends.
                                        Dim decStream As New CryptoStream(fs, xdecrypt, CryptoStreamMode.Read)

                                        GetDataSet().ReadXml(decStream)
                                    End Using
                                End Using
                            End Using
                        End Using
                    ElseIf bCompress And bCrypt Then
                        Using fs As New FileStream(Path.Combine(sPath, sCheckTable & ".dat"), FileMode.Open)
                            Using oAes As Aes = Aes.Create
                                Using oSha256 As SHA256 = SHA256.Create
                                    Using oMd5 As MD5 = MD5.Create
                                        Dim xdecrypt As ICryptoTransform = oAes.CreateDecryptor _
                                            (oSha256.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)),
                                             oMd5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(sPassword)))

                                        Dim decStream As New CryptoStream(fs, xdecrypt, CryptoStreamMode.Read)

                                        ' The read order is file, then AES, then BZip2, the
                                        ' reverse of Backup's write order.
                                        Dim zs As New ICSharpCode.SharpZipLib.BZip2.BZip2InputStream(decStream)
                                        GetDataSet().ReadXml(zs)
                                    End Using
                                End Using
                            End Using
                        End Using
                    Else
                        GetDataSet().ReadXml(Path.Combine(sPath, sCheckTable & ".dat"))
                    End If

                    ' The DELETE runs after the file has been read into the DataSet and before the
                    ' update writes it.
                    If bOverwrite Then
                        'Delete Table content
                        ExecuteSql("DELETE FROM " & sCheckTable)
                    End If

                    ' A non-empty return from SQLDataSetUpdate is an error text and marks the
                    ' result False.
                    If SQLDataSetUpdate("SELECT * FROM " & sCheckTable) <> "" Then bReturn = False

                    GetDataSet.Clear()

                    If bShowStat Then
                        nTable += 1
                        ' Uses the same progress formula as Backup. It sits inside the table's
                        ' Try, so a throw here turns the result False.
                        _ShowStat.SetStatValue((100 / (asTables.Length - 2)) * nTable)
                    End If

                Catch
                    bReturn = False
                End Try
            Next

            'Entpacken der Dateien wieder löschen
            For Each DeleteFile As String In Directory.GetFiles(sPath)
                Files.DeleteFile(DeleteFile)
            Next
            Try
                Directory.Delete(sPath)
            Catch
            End Try
        End Using

        Return bReturn

    End Function

#End Region

End Class
