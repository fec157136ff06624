Imports Controls1
Imports System.Linq
Imports System.Web.HttpUtility
Imports System.Management
Imports System.Security.Cryptography
Imports System.Resources
Imports SevenZip

Partial Public Class Report
    Implements IDisposable

    ' ***
    ' ***
    ' ***
    ' ***
    ' ***

    Public Function CreateReportTransferDataSQLiteDatabase(ByVal sFileName As String, ByRef bOverwritePermission As Boolean) As String
        ' Prepares a SQLite transfer file. If the file already holds REPORT rows, the user picks
        ' OK or Cancel, and bOverwritePermission hands that choice back to the caller. The
        ' DB_SQLite_Data script runs only when the file does not exist or the REPORT query gives a
        ' negative row count. Example: the file exists with rows and the user clicks OK, so both
        ' tables are emptied, bOverwritePermission becomes True and the method returns "" because
        ' no script runs. If InitConnection fails, the result is "" and bOverwritePermission keeps
        ' the caller's value.
        Dim sBase64Text As String
        Dim sDB_SQLiteScript As String
        ' ***
        If InitConnection(sFileName, True, "") Then
            ' The existence check runs after InitConnection. Only a file already on disk is probed
            ' for old report data; a missing file goes straight to the creation script.
            If Files.ExistFile(sFileName) Then
                ' The Using block disposes oDb on every exit, including the Return statements
                ' inside it.
                Using oDb As Database = New Database(Me.tConnection, "")
                    ' *** Schnelltest nachricht existierende Daten ***
                    oDb.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT ")
                    ' A row count of exactly zero matches neither branch. The method then falls
                    ' through to the final empty return, with bOverwritePermission left at
                    ' whatever the caller passed in.
                    If oDb.DataRowCount() > 0 Then
                        ' Both texts go through oLanguage.CT, so the German strings serve as
                        ' lookup texts for the shown prompt and title. Only OK counts as consent.
                        If MessageBox.Show(oLanguage.CT("Wollen Sie die bestehenden Daten überschreiben?"), oLanguage.CT("Datei existiert bereits!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.OK Then
                            ' REPORT is emptied before REPORT_INDEX. The tables themselves stay,
                            ' so this path runs no script and the method returns "" after the
                            ' Using block.
                            oDb.ExecuteSql("DELETE FROM REPORT")
                            oDb.ExecuteSql("DELETE FROM REPORT_INDEX")
                            bOverwritePermission = True
                        Else
                            ' Cancel leaves the file untouched and tells the caller, through the
                            ' ByRef flag, that nothing may be written.
                            bOverwritePermission = False
                            Return ""
                        End If
                    ElseIf oDb.DataRowCount() < 0 Then
                        ' A negative count is handled like a new file: the DB_SQLite_Data script
                        ' is applied to the existing file and its result is returned.
                        Dim oResources As ResourceManager
                        ' The resource base name is the product name with every space removed,
                        ' followed by ".Text". For a product name "A B" it becomes "AB.Text",
                        ' looked up in the assembly that defines this class.
                        oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                        ' *** Update der Datenbank ***
                        sBase64Text = oResources.GetObject("DB_SQLite_Data")
                        ' The GetObject result is decoded with Base64DecodeBinary and the bytes
                        ' are handed to DecompressString. False is passed as the second argument
                        ' in every call of this kind in the file.
                        sDB_SQLiteScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                        bOverwritePermission = True
                        ' *** Datendank Update ***
                        Return dbData.UpdateDatabaseScript(sDB_SQLiteScript, False)
                    End If
                End Using
            Else
                ' A file that is not on disk gets the same DB_SQLite_Data script as the
                ' negative-count case. Permission is set to True because there is no earlier
                ' content to protect.
                Dim oResources As ResourceManager
                oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                ' *** Update der Datenbank ***
                sBase64Text = oResources.GetObject("DB_SQLite_Data")
                sDB_SQLiteScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                bOverwritePermission = True
                ' *** Datendank Update ***
                Return dbData.UpdateDatabaseScript(sDB_SQLiteScript, False)
            End If
        End If
        ' *** Ausgabe ***
        Return ""
    End Function

    ''' <summary>
    ''' Overload with no prompt and no existence check. Once InitConnection succeeds, it always runs
    ''' the DB_SQLite_Data script and returns its result. If the connection fails, it returns an
    ''' empty string and no script is run.
    ''' </summary>
    Public Function CreateReportTransferDataSQLiteDatabase(ByVal sFileName As String) As String
        Dim sBase64Text As String
        Dim sDB_SQLiteScript As String
        ' ***
        If InitConnection(sFileName, True, "") Then
            ' *** Sqlite Script ***
            Dim oResources As ResourceManager
            oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
            ' *** Update der Datenbank ***
            sBase64Text = oResources.GetObject("DB_SQLite_Data")
            sDB_SQLiteScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
            ' *** Datendank Update ***
            Return dbData.UpdateDatabaseScript(sDB_SQLiteScript, False)
        End If
        ' *** Ausgabe ***
        Return ""
    End Function

    ''' <summary>
    ''' Asks for a target file through ofdSave and creates a password-protected report database
    ''' there. The lower-cased extension picks the path. For Access, CreateAccessDatabase first
    ''' creates the file at tConnection.sDataSource and then the DB_Access script runs. For SQLite,
    ''' the DB_SQLite script runs without a separate create step. Cancel, a failed InitConnection or
    ''' any other extension typed by the user returns an empty string.
    ''' </summary>
    Public Function CreateReportPwd(ByVal sPassword As String) As String
        Dim sBase64Text As String
        Dim sDb_AccessScript As String
        ' *** Open File Dialog ***
        Me.ofdSave.Filter = "Access (*.mdb)|*.mdb|Access " & oLanguage.CT("neues Format") & " (*.accdb)|*.accdb" & "|SQLite (*.db3)|*.db3"
        ' The filter set just before this holds three description|pattern pairs, and only "neues
        ' Format" in the middle entry is translated. The dialog result decides whether anything is
        ' created at all.
        If ofdSave.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' InitConnection runs before the Access file exists. The Access branch then takes the
            ' file path from tConnection.sDataSource rather than straight from the dialog.
            If Me.InitConnection(ofdSave.FileName, sPassword) Then
                ' *** Welche Datenbank soll hinzugefügt werden? ***
                Select Case Files.GetFileExtension(ofdSave.FileName).ToLower
                    ' .mdb and .accdb share one branch and the same DB_Access script. The password
                    ' is passed to the file creation here and to InitConnection above.
                    Case ".mdb", ".accdb"
                        ' *** Access Datenbank ***
                        Database.CreateAccessDatabase(Me.tConnection.sDataSource, False, sPassword)
                        ' *** Access Script ***
                        Dim oResources As ResourceManager
                        oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                        ' *** Update der Datenbank ***
                        sBase64Text = oResources.GetObject("DB_Access")
                        sDb_AccessScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                        ' *** Datendank Update ***
                        Return dbData.UpdateDatabaseScript(sDb_AccessScript, False)
                    ' The SQLite branch uses the DB_SQLite resource, not DB_SQLite_Data as in the
                    ' transfer methods above.
                    Case ".db3"
                        ' *** SQLite Script ***
                        Dim oResources As ResourceManager
                        oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                        ' *** Update der Datenbank ***
                        sBase64Text = oResources.GetObject("DB_SQLite")
                        Dim sDB_SQLiteScript As String
                        sDB_SQLiteScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                        ' *** Datendank Update ***
                        Return dbData.UpdateDatabaseScript(sDB_SQLiteScript, False)
                End Select
            End If
        End If
        ' *** Ausgabe ***
        Return ""
    End Function

    ''' <summary>
    ''' Creates a report database at a given path with no dialog and no password. A blank or
    ''' whitespace path, or an extension other than the three cases, returns an empty string. For
    ''' Access the order is: create the file, pump UI messages, decode the script, InitConnection on
    ''' the new path, run the script. Example: "new.ACCDB" lower-cases to ".accdb", which calls
    ''' CreateAccessDatabase(path, True, "").
    ''' </summary>
    Public Function CreateReport(ByVal sDatabase As String) As String
        ' *** Wenn Datei übergeben wurde ***
        If Not String.IsNullOrWhiteSpace(sDatabase) Then
            ' *** Welche Datenbank soll hinzugefügt werden? ***
            Select Case Files.GetFileExtension(sDatabase).ToLower
                ' The .mdb branch passes False as the second argument of CreateAccessDatabase; the
                ' .accdb branch below is identical except that it passes True.
                Case ".mdb"
                    ' *** Access Datenbank ***
                    ' *** Dispose der Datenbankverbindung *** 
                    Using oDb As Database = New Database(Me.tConnection, "")
                        ' oDb is built on the current tConnection and disposed at End Using, right
                        ' after the file has been created. Nothing inside the block uses oDb
                        ' itself.
                        Database.CreateAccessDatabase(sDatabase, False, "")
                    End Using
                    ' *** Warten ***
                    For nLoopWait As Integer = 0 To 10000
                        ' The loop runs 10001 times (0 To 10000 inclusive), processing pending
                        ' window messages between creating the file and opening it. How long it
                        ' takes depends on the message queue, not on a fixed time span.
                        Application.DoEvents()
                    Next
                    ' *** Access Script ***
                    Dim oResources As ResourceManager
                    oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                    ' *** Update der Datenbank ***
                    Dim sBase64Text As String
                    Dim sDb_AccessScript As String
                    sBase64Text = oResources.GetObject("DB_Access")
                    ' The script text is ready before InitConnection opens the new file with an
                    ' empty password. UpdateDatabaseScript is then called directly after it.
                    sDb_AccessScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                    ' *** Berichtsdatenbank öffnen ***
                    InitConnection(sDatabase, "")
                    ' *** Datendank Update ***
                    Return dbData.UpdateDatabaseScript(sDb_AccessScript, False)
                ' Same steps as the .mdb branch; only the True flag passed to CreateAccessDatabase
                ' differs.
                Case ".accdb"
                    ' *** Access Datenbank ***
                    ' *** Dispose der Datenbankverbindung *** 
                    Using oDb As Database = New Database(Me.tConnection, "")
                        Database.CreateAccessDatabase(sDatabase, True, "")
                    End Using
                    ' *** Warten ***
                    For nLoopWait As Integer = 0 To 10000
                        Application.DoEvents()
                    Next
                    ' *** Access Script ***
                    Dim oResources As ResourceManager
                    oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                    ' *** Update der Datenbank ***
                    Dim sBase64Text As String
                    Dim sDb_AccessScript As String
                    sBase64Text = oResources.GetObject("DB_Access")
                    sDb_AccessScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                    ' *** Berichtsdatenbank öffnen ***
                    InitConnection(sDatabase, "")
                    ' *** Datendank Update ***
                    Return dbData.UpdateDatabaseScript(sDb_AccessScript, False)
                ' SQLite has no create step or wait: opening the path with InitConnection and
                ' running the DB_SQLite script is all this branch does.
                Case ".db3"
                    ' *** SQLite Script ***
                    Dim oResources As ResourceManager
                    oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                    ' *** Update der Datenbank ***
                    Dim sBase64Text As String
                    Dim sDB_SQLiteScript As String
                    sBase64Text = oResources.GetObject("DB_SQLite")
                    sDB_SQLiteScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                    ' *** Berichtsdatenbank öffnen ***
                    InitConnection(sDatabase, "")
                    ' *** Datendank Update ***
                    Return dbData.UpdateDatabaseScript(sDB_SQLiteScript, False)
            End Select
        End If
        ' *** Ausgabe ***
        Return ""
    End Function

    ''' <summary>
    ''' Same flow as CreateReport(sDatabase), but sPassword reaches both CreateAccessDatabase and
    ''' InitConnection for Access files. For .db3 it is passed only to InitConnection.
    ''' </summary>
    Public Function CreateReportPwd(ByVal sDatabase As String, ByVal sPassword As String) As String
        ' *** Wenn Datei übergeben wurde ***
        If Not String.IsNullOrWhiteSpace(sDatabase) Then
            ' *** Welche Datenbank soll hinzugefügt werden? ***
            Select Case Files.GetFileExtension(sDatabase).ToLower
                Case ".mdb"
                    ' *** Access Datenbank ***
                    ' *** Dispose der Datenbankverbindung *** 
                    Using oDb As Database = New Database(Me.tConnection, "")
                        Database.CreateAccessDatabase(sDatabase, False, sPassword)
                    End Using
                    ' *** Warten ***
                    For nLoopWait As Integer = 0 To 10000
                        Application.DoEvents()
                    Next
                    ' *** Access Script ***
                    Dim oResources As ResourceManager
                    oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                    ' *** Update der Datenbank ***
                    Dim sBase64Text As String
                    Dim sDb_AccessScript As String
                    sBase64Text = oResources.GetObject("DB_Access")
                    sDb_AccessScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                    ' *** Berichtsdatenbank öffnen ***
                    InitConnection(sDatabase, sPassword)
                    ' *** Datendank Update ***
                    Return dbData.UpdateDatabaseScript(sDb_AccessScript, False)
                Case ".accdb"
                    ' *** Access Datenbank ***
                    ' *** Dispose der Datenbankverbindung *** 
                    Using oDb As Database = New Database(Me.tConnection, "")
                        Database.CreateAccessDatabase(sDatabase, True, sPassword)
                    End Using
                    ' *** Warten ***
                    For nLoopWait As Integer = 0 To 10000
                        Application.DoEvents()
                    Next
                    ' *** Access Script ***
                    Dim oResources As ResourceManager
                    oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                    ' *** Update der Datenbank ***
                    Dim sBase64Text As String
                    Dim sDb_AccessScript As String
                    sBase64Text = oResources.GetObject("DB_Access")
                    sDb_AccessScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                    ' *** Berichtsdatenbank öffnen ***
                    InitConnection(sDatabase, sPassword)
                    ' *** Datendank Update ***
                    Return dbData.UpdateDatabaseScript(sDb_AccessScript, False)
                Case ".db3"
                    ' *** SQLite Script ***
                    Dim oResources As ResourceManager
                    oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                    ' *** Update der Datenbank ***
                    Dim sBase64Text As String
                    Dim sDB_SQLiteScript As String
                    sBase64Text = oResources.GetObject("DB_SQLite")
                    sDB_SQLiteScript = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                    ' *** Berichtsdatenbank öffnen ***
                    InitConnection(sDatabase, sPassword)
                    ' *** Datendank Update ***
                    Return dbData.UpdateDatabaseScript(sDB_SQLiteScript, False)
            End Select
        End If
        ' *** Ausgabe ***
        Return ""
    End Function

    ''' <summary>
    ''' Creates the report database on a server when it is not there yet. bConnected becomes True
    ''' only in a server branch whose GetTables call fills a table array. If the database list can't
    ''' be read, the method returns GetLastError. It returns "" when the name already exists, when
    ''' InitConnection fails, or for any other type index. Otherwise it returns the CREATE DATABASE
    ''' result followed by the script result.
    ''' </summary>
    Public Function CreateReport(ByVal sDatabaseType As String, ByVal sServer As String, ByVal sUser As String, ByVal sPassword As String, ByVal bTrustedConnection As Boolean, ByRef bConnected As Boolean) As String
        ' bConnected is reset first, so every early return reports no connection. The encryption
        ' and certificate flags for InitConnection come from the bSqlServerEncrypt and
        ' bSqlServerTrustServerCertificate fields, not from parameters.
        bConnected = False
        ' *** Wenn Datei übergeben wurde ***
        If Not String.IsNullOrWhiteSpace(sDatabaseType) Then
            ' *** Verbindung initialisieren ***
            If Me.InitConnection(sDatabaseType, sServer, sUser, sPassword, bTrustedConnection, Me.bSqlServerEncrypt, Me.bSqlServerTrustServerCertificate) Then
                ' *** Datenkank überprüfen, ob bereits vorhanden ***
                Dim sDatabaseNames As String() = Nothing
                ' *** Alle Datenbanken ermitteln ***
                If Not dbData.GetDatabases(sDatabaseNames) Then
                    ' *** 
                    Return dbData.GetLastError
                End If
                ' *** Wenn die Datei bereits existiert ***
                For Each sDatabase As String In sDatabaseNames
                    ' Each listed name is compared with ReportDatabase. A match ends the method
                    ' with "" and bConnected still False, and the existing database is left as it
                    ' is.
                    If sDatabase = Me.ReportDatabase Then
                        Return "" ' *** Datenbank existiert bereits ***
                    End If
                Next
                ' *** Datenbank anlegen ***
                '   SQLServer -> Datenbank erstellen
                Select Case Me.tConnection.nDatabaseTypeIndex
                    ' Three server branches follow with the same order of steps: switch
                    ' tConnection.sDatabase to "Master", build a Database with bTransaction False,
                    ' run CREATE DATABASE, store the name in ReportDatabase, build a new Database,
                    ' then run the table script.
                    Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                        ' *** SQL Server ***
                        ' *** neue Database hinzufügen ***
                        Dim sDbName As String = tConnection.sDatabase
                        ' The target name is copied to sDbName before sDatabase is overwritten, so
                        ' it is still available for the CREATE statement and for ReportDatabase.
                        tConnection.sDatabase = "Master"
                        tConnection.bTransaction = False
                        dbData = New Database(tConnection, "")
                        Dim sCreate As String
                        ' Brackets quote the name and each ] inside it is doubled. For example,
                        ' My]Db gives CREATE DATABASE [My]]Db] ;. The returned text is kept in
                        ' sCreate and later placed in front of the script output.
                        sCreate = dbData.ExecuteSql("CREATE DATABASE [" & sDbName.Replace("]", "]]") & "] ;")
                        '   *** Database merken ***
                        Me.ReportDatabase = sDbName
                        ' *** Verbindung wiederherstellen ***
                        tConnection.bTransaction = False
                        ' A fresh Database is built from tConnection after ReportDatabase holds
                        ' sDbName, and the table script below runs on this instance.
                        dbData = New Database(tConnection, "")
                        Dim sBase64Text As String
                        Dim sDB_SqlServer As String
                        ' *** SQL Server Script ***
                        Dim oResources As ResourceManager
                        oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                        ' *** Update der Datenbank ***
                        sBase64Text = oResources.GetObject("DB_SQL_SERVER")
                        sDB_SqlServer = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                        ' *** Standardschema ersetzen ***
                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                            ' Every "CREATE TABLE " in the script gets the schema prefix. With
                            ' schema rpt, CREATE TABLE REPORT becomes CREATE TABLE rpt.REPORT.
                            sDB_SqlServer = sDB_SqlServer.Replace("CREATE TABLE ", "CREATE TABLE " & Me.ReportDatabaseSchema & ".")
                            sDB_SqlServer = sDB_SqlServer.Replace("ON REPORT_INDEX", "ON " & Me.ReportDatabaseSchema & ".REPORT_INDEX")
                            ' After the previous line, ON REPORT_INDEX already reads ON
                            ' rpt.REPORT_INDEX. This replacement therefore no longer matches it
                            ' and only prefixes the remaining ON REPORT texts.
                            sDB_SqlServer = sDB_SqlServer.Replace("ON REPORT", "ON " & Me.ReportDatabaseSchema & ".REPORT")
                        End If
                        ' *** Tabellen erstellen ***
                        Dim sOut As String = sCreate & dbData.UpdateDatabaseScript(sDB_SqlServer, False)
                        ' *** Verbindung überprüfen ***
                        Dim sTables As String() = Nothing
                        ' sOut already holds the CREATE and script results. bConnected depends
                        ' only on whether GetTables leaves sTables non-Nothing, and sOut is
                        ' returned either way.
                        dbData.GetTables(sTables, False)
                        If sTables IsNot Nothing Then
                            bConnected = True
                        End If
                        ' *** Fehler ***
                        Return sOut
                    ' The PostgreSQL branch differs from SQL Server only in how the name is quoted
                    ' and in using the DB_POSTGRESQL script.
                    Case DB_Connection.eDatabaseType.DB_POSTGRESQL
                        ' ** Datenbank anlegen ***
                        Dim sDbName As String = tConnection.sDatabase
                        tConnection.sDatabase = "Master"
                        tConnection.bTransaction = False
                        dbData = New Database(tConnection, "")
                        '   *** Statement ausführen ***
                        Dim sCreate As String
                        ' The name is lower-cased, wrapped in double quotes, and any embedded
                        ' quote is doubled. For example, Sales"X becomes "sales""x".
                        ' ReportDatabase still receives the original spelling from sDbName.
                        sCreate = dbData.ExecuteSql("CREATE DATABASE """ & sDbName.ToLowerInvariant().Replace("""", """""") & """ ;")
                        '   *** Database merken ***
                        Me.ReportDatabase = sDbName
                        ' *** Verbindung wiederherstellen ***
                        tConnection.bTransaction = False
                        dbData = New Database(tConnection, "")
                        Dim sBase64Text As String
                        Dim sDB_PostgreSQL As String
                        ' *** PostgreSQL Script ***
                        Dim oResources As ResourceManager
                        oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                        ' *** Update der Datenbank ***
                        sBase64Text = oResources.GetObject("DB_POSTGRESQL")
                        sDB_PostgreSQL = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                        ' *** Standardschema ersetzen ***
                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                            sDB_PostgreSQL = sDB_PostgreSQL.Replace("CREATE TABLE ", "CREATE TABLE " & Me.ReportDatabaseSchema & ".")
                            sDB_PostgreSQL = sDB_PostgreSQL.Replace("ON REPORT_INDEX", "ON " & Me.ReportDatabaseSchema & ".REPORT_INDEX")
                            sDB_PostgreSQL = sDB_PostgreSQL.Replace("ON REPORT", "ON " & Me.ReportDatabaseSchema & ".REPORT")
                        End If
                        ' *** Tabellen erstellen ***
                        Dim sOut As String = sCreate & dbData.UpdateDatabaseScript(sDB_PostgreSQL, False)
                        ' *** Verbindung überprüfen ***
                        Dim sTables As String() = Nothing
                        dbData.GetTables(sTables, False)
                        If sTables IsNot Nothing Then
                            bConnected = True
                        End If
                        ' *** Fehler ***
                        Return sOut
                    ' The MySQL branch follows the same steps as the two above with the DB_MYSQL
                    ' script.
                    Case DB_Connection.eDatabaseType.DB_MYSQL
                        ' ** Datenbank anlegen ***
                        Dim sDbName As String = tConnection.sDatabase
                        tConnection.sDatabase = "Master"
                        tConnection.bTransaction = False
                        dbData = New Database(tConnection, "")
                        '   *** Statement ausführen ***
                        Dim sCreate As String
                        ' Backticks quote the name and any embedded backtick is doubled, so a`b
                        ' gives CREATE DATABASE `a``b` ;.
                        sCreate = dbData.ExecuteSql("CREATE DATABASE `" & sDbName.Replace("`", "``") & "` ;")
                        '   *** Database merken ***
                        Me.ReportDatabase = sDbName
                        ' *** Verbindung wiederherstellen ***
                        tConnection.bTransaction = False
                        dbData = New Database(tConnection, "")
                        Dim sBase64Text As String
                        Dim sDB_MySQL As String
                        ' *** MySQL Server Script ***
                        Dim oResources As ResourceManager
                        oResources = New ResourceManager(Application.ProductName.Replace(" ", "") & ".Text", Me.GetType.Assembly)
                        ' *** Update der Datenbank ***
                        sBase64Text = oResources.GetObject("DB_MYSQL")
                        sDB_MySQL = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64Text), False)
                        ' *** Standardschema ersetzen ***
                        If Not String.IsNullOrWhiteSpace(Me.ReportDatabaseSchema) Then
                            sDB_MySQL = sDB_MySQL.Replace("CREATE TABLE ", "CREATE TABLE " & Me.ReportDatabaseSchema & ".")
                            sDB_MySQL = sDB_MySQL.Replace("ON REPORT_INDEX", "ON " & Me.ReportDatabaseSchema & ".REPORT_INDEX")
                            sDB_MySQL = sDB_MySQL.Replace("ON REPORT", "ON " & Me.ReportDatabaseSchema & ".REPORT")
                        End If
                        ' *** Tabellen erstellen ***
                        Dim sOut As String = sCreate & dbData.UpdateDatabaseScript(sDB_MySQL, False)
                        ' *** Verbindung überprüfen ***
                        Dim sTables As String() = Nothing
                        dbData.GetTables(sTables, False)
                        If sTables IsNot Nothing Then
                            bConnected = True
                        End If
                        ' *** Fehler ***
                        Return sOut
                End Select
            End If
        End If
        ' *** Ausgabe ***
        Return ""
    End Function

    ''' <summary>
    ''' Interactive open: shows ofdLoad, connects to the chosen file and displays the first report
    ''' in it. The three extension branches run the same steps. Success returns the file name.
    ''' Cancel or a failed InitConnection still raises ActualReport with the previous Report and
    ''' returns sInternError. A connected file whose extension is outside the three cases returns
    ''' sInternError without raising the event.
    ''' </summary>
    Public Function LoadReport() As String
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        dicForeignKeyIds.Clear()
        ' *** Decodierten Text löschen ***
        dicDecodedText.Clear()
        ' *** Öffnen der Datei ***
        ofdLoad.Filter = oLanguage.CT("Report Datenbanken") & " (*.mdb;*.accdb;*.db3)|*.mdb;*.accdb;*.db3|Access (*.mdb)|*.mdb" & "|Access " & oLanguage.CT("neues Format") & " (*.accdb)|*.accdb" & "|SQLite (*.db3)|*.db3"
        ' AndAlso keeps InitConnection from running when the dialog is cancelled. The password
        ' passed to it is always empty.
        If ofdLoad.ShowDialog = DialogResult.OK AndAlso InitConnection(ofdLoad.FileName, "") Then
            ' *** Welche Datenbank soll hinzugefügt werden? ***
            Select Case Files.GetFileExtension(ofdLoad.FileName).ToLower
                ' The first entry of ReportsInDatabase becomes the current report, and Editable is
                ' set False before the controls are built.
                Case ".mdb"
                    ' *** Verbindung wurde erstellt ***
                    bConnected = True
                    ' *** Steuerelemente eleminieren ***
                    Editable = False
                    ' *** ReportsInDatabase Auswertung ***
                    Me.Report = ReportsInDatabase.Item(0)
                    ' *** Berichtsatributte eintragen ***
                    LoadGlobalReportOptions()
                    ' Report options and the password check run before LoadControls builds the
                    ' controls under Root. ChangeEditable then applies bEditable to that tree.
                    LoadReportOption()
                    ' In non-editable mode the branch then loads rows in this order:
                    ' LoadReportData, LoadData(0), then LoadPrimaryKeys.
                    PasswordVerification()
                    ' *** Steuerelemente erzeugen ***
                    LoadControls(Root)
                    ' *** Editierbar ***
                    ChangeEditable(bEditable, Root)
                    ' *** Berichtsdaten laden ***
                    If Not bEditable Then
                        ' *** Berichtsdaten laden ***
                        LoadReportData()
                        ' *** Daten laden ***
                        LoadData(0)
                        ' *** Primärschlüsselstruktur laden ***
                        LoadPrimaryKeys()
                    End If
                    ' *** Berichtsdaten fertig geladen ***
                    Dim oActualReportEventArgs As New TextEventArgs
                    oActualReportEventArgs.sText = Me.Report
                    ' ActualReport carries the current report name. It is raised after loading and
                    ' before the optional Prefetch.
                    RaiseEvent ActualReport(Me, oActualReportEventArgs)
                    ' *** Soll fertig dekoiert werden? ***
                    If Me.PrefetchDecode Then
                        ' *** zuerst decodieren ***
                        Prefetch()
                    End If
                    ' The path is returned here instead of sInternError, so a caller gets the file
                    ' name even if an error text was set while loading.
                    Return ofdLoad.FileName
                ' Same steps as the .mdb branch.
                Case ".accdb"
                    ' *** Verbindung wurde erstellt ***
                    bConnected = True
                    ' *** Steuerelemente eleminieren ***
                    Editable = False
                    ' *** ReportsInDatabase Auswertung ***
                    Me.Report = ReportsInDatabase.Item(0)
                    ' *** Berichtsatributte eintragen ***
                    LoadGlobalReportOptions()
                    LoadReportOption()
                    PasswordVerification()
                    ' *** Steuerelemente erzeugen ***
                    LoadControls(Root)
                    ' *** Editierbar ***
                    ChangeEditable(bEditable, Root)
                    ' *** Berichtsdaten laden ***
                    If Not bEditable Then
                        ' *** Berichtsdaten laden ***
                        LoadReportData()
                        ' *** Daten laden ***
                        LoadData(0)
                        ' *** Primärschlüsselstruktur laden ***
                        LoadPrimaryKeys()
                    End If
                    ' *** Berichtsdaten fertig geladen ***
                    Dim oActualReportEventArgs As New TextEventArgs
                    oActualReportEventArgs.sText = Me.Report
                    RaiseEvent ActualReport(Me, oActualReportEventArgs)
                    ' *** Soll fertig dekoiert werden? ***
                    If Me.PrefetchDecode Then
                        ' *** zuerst decodieren ***
                        Prefetch()
                    End If
                    Return ofdLoad.FileName
                ' Same steps as the .mdb branch.
                Case ".db3"
                    ' *** Verbindung wurde erstellt ***
                    bConnected = True
                    ' *** Steuerelemente eleminieren ***
                    Editable = False
                    ' *** ReportsInDatabase Auswertung ***
                    Me.Report = ReportsInDatabase.Item(0)
                    ' *** Berichtsatributte eintragen ***
                    LoadGlobalReportOptions()
                    LoadReportOption()
                    PasswordVerification()
                    ' *** Steuerelemente erzeugen ***
                    LoadControls(Root)
                    ' *** Editierbar ***
                    ChangeEditable(bEditable, Root)
                    ' *** Berichtsdaten laden ***
                    If Not bEditable Then
                        ' *** Berichtsdaten laden ***
                        LoadReportData()
                        ' *** Daten laden ***
                        LoadData(0)
                        ' *** Primärschlüsselstruktur laden ***
                        LoadPrimaryKeys()
                    End If
                    ' *** Berichtsdaten fertig geladen ***
                    Dim oActualReportEventArgs As New TextEventArgs
                    oActualReportEventArgs.sText = Me.Report
                    RaiseEvent ActualReport(Me, oActualReportEventArgs)
                    ' *** Soll fertig dekoiert werden? ***
                    If Me.PrefetchDecode Then
                        ' *** zuerst decodieren ***
                        Prefetch()
                    End If
                    Return ofdLoad.FileName
            End Select
        Else
            ' *** Event Start ***
            Dim oE As New TextEventArgs
            oE.sText = Me.Report
            ' The event fires even when nothing was opened, carrying the Report name from before.
            RaiseEvent ActualReport(Me, oE)
        End If
        ' *** Fehler ***
        Return sInternError
    End Function

    ''' <summary>
    ''' Opens a report through a connection supplied by the caller. The connection is stored in
    ''' Me.tConnection and dbData is built from it directly, without InitConnection. If
    ''' ReportsInDatabase is empty, Report becomes an empty string, and that empty name still goes
    ''' through option and control loading. Returns sInternError.
    ''' </summary>
    Public Function LoadReport(ByVal tConnection As DB_Connection) As String
        ' *** Verbindung setzen ***
        Me.tConnection = tConnection
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        dicForeignKeyIds.Clear()
        ' *** Decodierten Text löschen ***
        dicDecodedText.Clear()
        ' *** Verbindung wurde erstellt ***
        bConnected = True
        ' *** Steuerelemente eleminieren ***
        Editable = False
        ' *** Verbindung erstellen ***
        dbData = New Database(tConnection, "")

        ' *** ReportsInDatabase auswerten ***
        If ReportsInDatabase.Count > 0 Then
            ' The Count check keeps Item(0) from being read on an empty list.
            Me.Report = ReportsInDatabase.Item(0)
        Else
            Me.Report = ""
        End If

        ' *** Berichtsatributte eintragen ***
        LoadGlobalReportOptions()
        LoadReportOption()
        PasswordVerification()
        ' *** Steuerelemente erzeugen ***
        LoadControls(Root)
        ' *** Editierbar ***
        ChangeEditable(bEditable, Root)
        ' *** Berichtsdaten laden ***
        If Not bEditable Then
            ' *** Berichtsdaten laden ***
            LoadReportData()
            ' *** Daten laden ***
            LoadData(0)
            ' *** Primärschlüsselstruktur laden ***
            LoadPrimaryKeys()
        End If
        ' *** Berichtsdaten fertig geladen ***
        Dim oActualReportEventArgs As New TextEventArgs
        oActualReportEventArgs.sText = Me.Report
        RaiseEvent ActualReport(Me, oActualReportEventArgs)
        ' *** Soll fertig dekoiert werden? ***
        If Me.PrefetchDecode Then
            ' *** zuerst decodieren ***
            Prefetch()
        End If
        ' *** Fehler ***
        Return sInternError
    End Function


    ''' <summary>
    ''' Like the previous overload, with a bData switch. bData False skips LoadReportData and
    ''' LoadData, while LoadPrimaryKeys runs in every mode, including editable mode.
    ''' </summary>
    Public Function LoadReport(ByVal tConnection As DB_Connection, ByVal bData As Boolean) As String
        ' *** Verbindung setzen ***
        Me.tConnection = tConnection
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        dicForeignKeyIds.Clear()
        ' *** Decodierten Text löschen ***
        dicDecodedText.Clear()
        ' *** Verbindung wurde erstellt ***
        bConnected = True
        ' *** Steuerelemente eleminieren ***
        Editable = False
        ' *** Verbindung erstellen ***
        dbData = New Database(tConnection, "")

        ' *** ReportsInDatabase auswerten ***
        If ReportsInDatabase.Count > 0 Then
            Me.Report = ReportsInDatabase.Item(0)
        Else
            Me.Report = ""
        End If

        ' *** Berichtsatributte eintragen ***
        LoadGlobalReportOptions()
        LoadReportOption()
        PasswordVerification()
        ' *** Steuerelemente erzeugen ***
        LoadControls(Root)
        ' *** Editierbar ***
        ChangeEditable(bEditable, Root)
        ' *** Berichtsdaten laden ***
        If Not bEditable Then
            ' *** Berichtsdaten laden ***
            If bData Then
                ' Rows are read only when bData is True and the report is not editable.
                LoadReportData()
                ' *** Daten laden ***
                LoadData(0)
            End If
        End If
        ' *** Primärschlüsselstruktur laden ***
        LoadPrimaryKeys()

        ' *** Berichtsdaten fertig geladen ***
        Dim oActualReportEventArgs As New TextEventArgs
        oActualReportEventArgs.sText = Me.Report
        RaiseEvent ActualReport(Me, oActualReportEventArgs)
        ' *** Soll fertig dekoiert werden? ***
        If Me.PrefetchDecode Then
            ' *** zuerst decodieren ***
            Prefetch()
        End If
        ' *** Fehler ***
        Return sInternError
    End Function

    ''' <summary>
    ''' Server variant. Connects with type, server, credentials and the encryption fields, then
    ''' loads the first report if there is one. Success returns sServer. Failure raises ActualReport
    ''' with the previous Report and returns sInternError.
    ''' </summary>
    Public Function LoadReport(ByVal sDatabaseType As String, ByVal sServer As String, ByVal sUser As String, ByVal sPassword As String, ByVal bTrustedConnection As Boolean) As String
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        dicForeignKeyIds.Clear()
        ' *** Decodierten Text löschen ***
        dicDecodedText.Clear()
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Wenn Datei übergeben wurde ***
        If InitConnection(sDatabaseType, sServer, sUser, sPassword, bTrustedConnection, Me.bSqlServerEncrypt, Me.bSqlServerTrustServerCertificate) Then
            ' *** Verbindung wurde erstellt ***
            bConnected = True
            ' *** Steuerelemente eleminieren ***
            Editable = False
            ' *** ReportsInDatabase auswerten ***
            If ReportsInDatabase.Count > 0 Then
                ' The first listed report is shown; an empty list leaves Report as "".
                Me.Report = ReportsInDatabase.Item(0)
            Else
                Me.Report = ""
            End If
            ' *** Berichtsatributte eintragen ***
            LoadGlobalReportOptions()
            LoadReportOption()
            PasswordVerification()
            ' *** Steuerelemente erzeugen ***
            LoadControls(Root)
            ' *** Editierbar ***
            ChangeEditable(bEditable, Root)
            ' *** Berichtsdaten laden ***
            If Not bEditable Then
                ' *** Berichtsdaten laden ***
                LoadReportData()
                ' *** Daten laden ***
                LoadData(0)
                ' *** Primärschlüsselstruktur laden ***
                LoadPrimaryKeys()
            End If
            ' *** Berichtsdaten fertig geladen ***
            Dim oActualReportEventArgs As New TextEventArgs
            oActualReportEventArgs.sText = Me.Report
            RaiseEvent ActualReport(Me, oActualReportEventArgs)
            ' *** Soll fertig dekoiert werden? ***
            If Me.PrefetchDecode Then
                ' *** zuerst decodieren ***
                Prefetch()
            End If
            ' *** Ausgabe ***
            Return sServer
        Else
            ' *** Event Start ***
            Dim oE As New TextEventArgs
            oE.sText = Me.Report
            RaiseEvent ActualReport(Me, oE)
            ' *** Ausgabe des Fehlers ***
            Return sInternError
        End If
    End Function

    ''' <summary>
    ''' Server variant with a bData switch. Unlike the five-argument overload it leaves
    ''' dicForeignKeyIds as it is, and LoadPrimaryKeys runs whether or not the report is editable.
    ''' The return values match the five-argument overload.
    ''' </summary>
    Public Function LoadReport(ByVal sDatabaseType As String, ByVal sServer As String, ByVal sUser As String, ByVal sPassword As String, ByVal bTrustedConnection As Boolean, ByVal bData As Boolean) As String
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Decodierten Text löschen ***
        dicDecodedText.Clear()
        ' *** Wenn Datei übergeben wurde ***
        If InitConnection(sDatabaseType, sServer, sUser, sPassword, bTrustedConnection, Me.bSqlServerEncrypt, Me.bSqlServerTrustServerCertificate) Then
            ' *** Verbindung wurde erstellt ***
            bConnected = True
            ' *** Steuerelemente eleminieren ***
            Editable = False
            ' *** ReportsInDatabase auswerten ***
            If ReportsInDatabase.Count > 0 Then
                Me.Report = ReportsInDatabase.Item(0)
            Else
                Me.Report = ""
            End If
            ' *** Berichtsatributte eintragen ***
            LoadGlobalReportOptions()
            LoadReportOption()
            PasswordVerification()
            ' *** Steuerelemente erzeugen ***
            LoadControls(Root)
            ' *** Editierbar ***
            ChangeEditable(bEditable, Root)
            ' *** Berichtsdaten laden ***
            If Not bEditable Then
                ' *** Berichtsdaten laden ***
                If bData Then
                    ' LoadReportData and LoadData(0) both require bData True and non-editable
                    ' mode.
                    LoadReportData()
                    LoadData(0)
                End If
            End If
            ' *** Primärschlüsselstruktur laden ***
            LoadPrimaryKeys()
            ' *** Berichtsdaten fertig geladen ***
            Dim oActualReportEventArgs As New TextEventArgs
            oActualReportEventArgs.sText = Me.Report
            RaiseEvent ActualReport(Me, oActualReportEventArgs)
            ' *** Soll fertig dekoiert werden? ***
            If Me.PrefetchDecode Then
                ' *** zuerst decodieren ***
                Prefetch()
            End If
            ' *** Ausgabe ***
            Return sServer
        Else
            ' *** Event Start ***
            Dim oE As New TextEventArgs
            oE.sText = Me.Report
            RaiseEvent ActualReport(Me, oE)
            ' *** Ausgabe des Fehlers ***
            Return sInternError
        End If
    End Function

    ''' <summary>
    ''' Opens a report database file by path with an optional password. LoadReportData runs in every
    ''' mode; only LoadData(0) depends on bData and non-editable mode. Returns sReportDatabase on
    ''' success and sInternError on failure. dicForeignKeyIds is not cleared here.
    ''' </summary>
    Public Function LoadReport(ByVal sReportDatabase As String, ByVal bData As Boolean, Optional ByVal sPassword As String = "") As String
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Decodierten Text löschen ***
        dicDecodedText.Clear()
        ' *** Wenn Datei übergeben wurde ***
        If InitConnection(sReportDatabase, sPassword) Then
            ' *** Verbindung wurde erstellt ***
            bConnected = True
            ' *** Steuerelemente eleminieren ***
            Editable = False
            ' *** ReportsInDatabase auswerten ***
            If ReportsInDatabase.Count > 0 Then
                Me.Report = ReportsInDatabase.Item(0)
            Else
                Me.Report = ""
            End If
            ' *** Berichtsatributte eintragen ***
            LoadGlobalReportOptions()
            LoadReportOption()
            PasswordVerification()
            ' *** Steuerelemente erzeugen ***
            LoadControls(Root)
            ' *** Editierbar ***
            ChangeEditable(bEditable, Root)
            ' *** Berichtsdaten laden ***
            LoadReportData()
            ' LoadReportData has already run above, so only LoadData is held back by the two
            ' conditions.
            If Not bEditable Then
                ' *** Berichtsdaten laden ***
                If bData Then
                    LoadData(0)
                End If
            End If
            ' *** Primärschlüsselstruktur laden ***
            LoadPrimaryKeys()

            ' *** Berichtsdaten fertig geladen ***
            Dim oActualReportEventArgs As New TextEventArgs
            oActualReportEventArgs.sText = Me.Report
            RaiseEvent ActualReport(Me, oActualReportEventArgs)
            ' *** Soll fertig dekoiert werden? ***
            If Me.PrefetchDecode Then
                ' *** zuerst decodieren ***
                Prefetch()
            End If
            ' *** Ausgabe ***
            Return sReportDatabase
        Else
            ' *** Event Start ***
            Dim oE As New TextEventArgs
            oE.sText = Me.Report
            RaiseEvent ActualReport(Me, oE)
            ' *** Ausgabe des Fehlers ***
            Return sInternError
        End If
    End Function

    ''' <summary>
    ''' Switches to another report by name on the existing tConnection. A new dbData is built, but
    ''' no connection is initialised and ReportsInDatabase is not consulted. Editable is set False
    ''' only after LoadControls in this overload. In non-editable mode only LoadPrimaryKeys runs; no
    ''' LoadReportData or LoadData call reads rows.
    ''' </summary>
    Public Function LoadReport(ByVal sReportName As String) As String
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Aktuelle Guid von SubReport löschen ***
        dicForeignKeyIds.Clear()
        ' *** Decodierten Text löschen ***
        dicDecodedText.Clear()
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Name festlegen ***
        Me.Report = sReportName
        ' *** Verbindung erstellen ***
        dbData = New Database(tConnection, "")
        ' *** Verbindung wurde erstellt ***
        bConnected = True
        ' *** Berichtsatributte eintragen ***
        LoadGlobalReportOptions()
        LoadReportOption()
        PasswordVerification()
        ' *** Steuerelemente erzeugen ***
        LoadControls(Root)
        ' *** Steuerelemente eleminieren ***
        Editable = False
        ' *** Editierbar ***
        ChangeEditable(bEditable, Root)
        ' *** Primärschlüsselstruktur laden ***
        If Not bEditable Then
            ' Only the key structure is loaded; this overload reads no report rows.
            LoadPrimaryKeys()
        End If
        ' *** Berichtsdaten fertig geladen ***
        Dim oActualReportEventArgs As New TextEventArgs
        oActualReportEventArgs.sText = Me.Report
        RaiseEvent ActualReport(Me, oActualReportEventArgs)
        ' *** Soll fertig dekoiert werden? ***
        If Me.PrefetchDecode Then
            ' *** zuerst decodieren ***
            Prefetch()
        End If
        ' *** Fehler ***
        Return sInternError
    End Function

    ''' <summary>
    ''' Opens a sub-report from the current report. Before Report changes, the parent's name is
    ''' stored in dicForeignKeyIds with ActualGuid, and ActualGuid also becomes sActualForeignKeyId.
    ''' Example: Main showing a record with Guid G1 opens Sub, so dicForeignKeyIds holds Main→G1 and
    ''' sActualForeignKeyId is G1. LoadGlobalReportOptions is not called, so global options stay as
    ''' loaded for the parent.
    ''' </summary>
    Public Function LoadSubReport(ByVal sSubReportName As String) As String
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Liste überprüfen ***
        If dicForeignKeyIds.ContainsKey(Me.Report) Then
            ' Dropping an older entry first keeps a single entry per parent name, holding the
            ' newest Guid.
            dicForeignKeyIds.Remove(Me.Report)
        End If
        ' *** Merken der Id des Parent SubReports ***
        dicForeignKeyIds.Add(Me.Report, Me.ActualGuid)
        ' *** Aktuelle Datenmenge ***
        sActualForeignKeyId = Me.ActualGuid
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Name festlegen ***
        Me.Report = sSubReportName
        ' *** Verbindung erstellen ***
        dbData = New Database(tConnection, "")
        ' *** Verbindung wurde erstellt ***
        bConnected = True
        ' *** Berichtsatributte eintragen ***
        LoadReportOption()
        ' As in LoadReport(sReportName), Editable is reset only after LoadControls has built the
        ' controls.
        PasswordVerification()
        ' *** Steuerelemente erzeugen ***
        LoadControls(Root)
        ' *** Steuerelemente eleminieren ***
        Editable = False
        ' *** Editierbar ***
        ChangeEditable(bEditable, Root)
        ' *** Berichtsdaten laden ***
        If Not bEditable Then
            ' *** Berichtsdaten laden ***
            Me.LoadReportData()
            ' *** Daten laden ***
            LoadData(0)
            ' *** Primärschlüsselstruktur laden ***
            LoadPrimaryKeys()
        End If
        ' *** Berichtsdaten fertig geladen ***
        Dim oActualReportEventArgs As New TextEventArgs
        oActualReportEventArgs.sText = Me.Report
        ' The event fires before the optional Prefetch, as in the load methods.
        RaiseEvent ActualReport(Me, oActualReportEventArgs)
        ' *** Soll fertig dekoiert werden? ***
        If Me.PrefetchDecode Then
            ' *** zuerst decodieren ***
            Prefetch()
        End If
        ' *** Fehler ***
        Return sInternError
    End Function

    ''' <summary>
    ''' Returns from a sub-report to sMainReportName. The current report's entry is removed and the
    ''' parent Guid held in sActualForeignKeyId is saved in sForeignKeyId. In non-editable mode that
    ''' Guid is passed to LoadData instead of 0, and sActualForeignKeyId is then read back from the
    ''' entry for sMainReportName. Example: after Main(G1) opened Sub, closing calls LoadData(G1) on
    ''' Main and sets sActualForeignKeyId to G1 again. In editable mode it stays "". No Prefetch
    ''' follows.
    ''' </summary>
    Public Function CloseSubReport(ByVal sMainReportName As String) As String
        ' *** Bericht aus der FreignKeyliste entfernen ***
        dicForeignKeyIds.Remove(Me.Report)
        ' *** Aktuelle Datenmenge ***
        Dim sForeignKeyId As String = sActualForeignKeyId
        ' *** Aktuelle Guid von SubReport löschen ***
        sActualForeignKeyId = ""
        ' *** Interner Fehler löschen ***
        sInternError = ""
        ' *** Aktuelle Auswahl löschen ***
        nSelectedPrimaryKeyIndex = 0
        ' *** Name festlegen ***
        Me.Report = sMainReportName
        ' *** Verbindung erstellen ***
        dbData = New Database(tConnection, "")
        ' *** Verbindung wurde erstellt ***
        bConnected = True
        ' *** Berichtsatributte eintragen ***
        LoadReportOption()
        ' Only LoadReportOption and PasswordVerification run again; global report options are not
        ' reloaded on the way back.
        PasswordVerification()
        ' *** Steuerelemente erzeugen ***
        LoadControls(Root)
        ' *** Steuerelemente eleminieren ***
        Editable = False
        ' *** Editierbar ***
        ChangeEditable(bEditable, Root)
        ' *** Berichtsdaten laden ***
        If Not bEditable Then
            ' *** Berichtsdaten laden ***
            LoadReportData()
            ' *** Daten laden ***
            LoadData(sForeignKeyId)
            ' *** Primärschlüsselstruktur laden ***
            LoadPrimaryKeys()
            ' *** ForeignKeyId ***
            sActualForeignKeyId = dicForeignKeyIds.Item(sMainReportName)
        End If
        ' *** Berichtsdaten fertig geladen ***
        Dim oActualReportEventArgs As New TextEventArgs
        ' The event fires after the parent report and, in non-editable mode, its rows have been
        ' restored.
        oActualReportEventArgs.sText = Me.Report
        RaiseEvent ActualReport(Me, oActualReportEventArgs)

        ' *** Fehler ***
        Return sInternError
    End Function


End Class
