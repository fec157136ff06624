Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Globalization
Imports System.Reflection

''' <summary>
''' Texts, per-control layout, colour style and zoom of the forms. Everything is kept in the
''' language database Language.db3 beside the program (the file the language editor opens). Without
''' that file every text stays as written in the code and no layout is changed.
''' </summary>
Public Class Language
    Implements IDisposable

    Public Enum ControlStyle
        Standard = 0
        Dark = 1
        Pink = 2
    End Enum

    ''' <summary>
    ''' Settings of one language, written by WriteLanguageSettings.
    ''' </summary>
    Public Class Languages
        ''' <summary>
        ''' WriteLanguageSettings reads this name and the font direction, name, size and style
        ''' fields below. The name is trimmed, and a blank name makes it do nothing. The other
        ''' fields are not part of its SQL.
        ''' </summary>
        Public sActualLanguage As String = ""
        Public sText As String = ""
        Public sToolTipText As String = ""
        Public sTextAlign As String = ""
        Public sFontName As String = ""
        Public sFontSize As String = ""
        Public sFontStyle As String = ""
        Public sFontDirection As String = ""
        Public sDrawingPoint As String = ""
        Public sDrawingSize As String = ""
        Public bShowHelp As Boolean = False
        Public sHelpString As String = ""
        Public sHelpNamespace As String = ""
        Public sHelpNavigator As String = ""
        Public sHelpKeyword As String = ""
        Public sColumnHeaderTexts As String = ""
        Public sColomnStyles As String = ""
        Public sColumnDefaults As String = ""
        Public sColumnMappingNames As String = ""
        Public sColumnsReadOnly As String = ""
        Public sColumnWidths As String = ""
        Public sRowAlternatingColor As String = ""
        Public asSubText As String() = Nothing
    End Class

    ''' <summary>
    ''' The base name of the database file. InitConnection appends ".db3", ".mdb" or ".accdb" to it,
    ''' and SetSQLiteConnection appends ".db3"; the file is looked for in the program's base
    ''' directory.
    ''' </summary>
    Private Const LANGUAGE_FILE As String = "Language"
    ''' <summary>Source texts of the program are German; a new database starts with this language.</summary>
    Private Const BASE_LANGUAGE As String = "Deutsch"
    ''' <summary>Factor of "Schriftgröße reduzieren" (font correction) for a language.</summary>
    Private Const FONT_CORRECTION_FACTOR As Single = 0.9F

    ''' <summary>
    ''' These connection settings are shared by every Database object this class opens.
    ''' InitConnection or SetSQLiteConnection fill them, and CreateLanguageDatabase switches them to
    ''' SQLite with file creation.
    ''' </summary>
    Private tConnection As New DB_Connection
    ''' <summary>
    ''' This is the gate for all database work. While it is False, GetRows returns no rows and most
    ''' public members return their neutral value (the text itself, 1, 0, "" or False).
    ''' </summary>
    Private bDatabase As Boolean = False
    ''' <summary>
    ''' Nothing means the language is not resolved yet, and the LanguageName getter then fills it
    ''' from GetDefaultLanguage. An empty string set from outside is kept, and CT then returns every
    ''' text unchanged.
    ''' </summary>
    Private sLanguageName As String = Nothing
    Private nStyle As ControlStyle = ControlStyle.Standard
    ''' <summary>
    ''' A value of 0 or below means the zoom is not read yet; the ZoomFactor getter then loads the
    ''' stored zoom on first use.
    ''' </summary>
    Private nZoomFactor As Single = 0
    Private bUpdateControls As Boolean = False
    Private bNoZoom As Boolean = False
    Private bChangeRtfStyle As Boolean = True
    ''' <summary>
    ''' Cache of language name, then MD5 key, then replacement, filled by GetReplacements. Import
    ''' and Dispose clear it, so changes to the database made through other objects are not seen
    ''' before that.
    ''' </summary>
    Private dicReplacements As New Dictionary(Of String, Dictionary(Of String, String))
    Private bDisposed As Boolean = False

    ''' <summary>
    ''' The database is probed only here. A file that appears later is not used by this object
    ''' unless CreateLanguageDatabase runs on it.
    ''' </summary>
    Public Sub New()
        InitConnection()
    End Sub

#Region "Properties"

    Public Property Style As ControlStyle
        Get
            ' Only stores the style. The colours are applied by FormChangeLanguage,
            ' FormChangeStyle and ChangeStyle.
            Return nStyle
        End Get
        Set(value As ControlStyle)
            nStyle = value
        End Set
    End Property

    ''' <summary>Whether rich text boxes get the colours of the style too.</summary>
    Public Property ChangeRtfStyle As Boolean
        Get
            Return bChangeRtfStyle
        End Get
        Set(value As Boolean)
            bChangeRtfStyle = value
        End Set
    End Property

    ''' <summary>True: FormChangeLanguage writes the user's edits of the controls back.</summary>
    Public Property UpdateControls As Boolean
        Get
            Return bUpdateControls
        End Get
        Set(value As Boolean)
            bUpdateControls = value
        End Set
    End Property

    ''' <summary>True: FormChangeLanguage leaves size and font zoom alone.</summary>
    Public Property NoZoom As Boolean
        Get
            Return bNoZoom
        End Get
        Set(value As Boolean)
            bNoZoom = value
        End Set
    End Property

    ''' <summary>Zoom of the forms (1 = 100 %); starts with the stored zoom of the user.</summary>
    Public Property ZoomFactor As Single
        Get
            ' Setting 0 or a negative value makes the next read fall back to the user's stored
            ' zoom. Without a database that stored zoom is 1.
            If nZoomFactor <= 0 Then nZoomFactor = GetZoomSetting()
            Return nZoomFactor
        End Get
        Set(value As Single)
            nZoomFactor = value
        End Set
    End Property

    ''' <summary>The language of CT and FormChangeLanguage; starts with the default language.</summary>
    Public Property LanguageName As String
        Get
            ' Setting Nothing makes the next read resolve the default language again.
            If sLanguageName Is Nothing Then sLanguageName = GetDefaultLanguage()
            Return sLanguageName
        End Get
        Set(value As String)
            sLanguageName = value
        End Set
    End Property

    ''' <summary>True when the current language is written from right to left.</summary>
    Public ReadOnly Property Right2Left As Boolean
        Get
            ' This query runs on every read. The first settings row of the language decides the
            ' direction.
            If Not bDatabase Then Return False
            Dim asRow() As String = GetFirstRow("LANGUAGE_SETTINGS", "SELECT FONT_DIRECTION FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] = " & Q(LanguageName) & " ORDER BY ROWID")
            ' The value is trimmed and compared in lower case, so "RightToLeft" and " righttoleft
            ' " both count as right to left. A missing row or any other value gives False.
            Return asRow IsNot Nothing AndAlso asRow(0).Trim.ToLower = "righttoleft"
        End Get
    End Property

#End Region

#Region "Database"

    ''' <summary>
    ''' The same probe as the language editor: Language.db3, then .mdb, then .accdb.
    ''' </summary>
    Private Sub InitConnection()
        ' Reset first so that a probe finding no usable file leaves the object without a database.
        ' The checks run in order, so a .db3 file wins over .mdb and .accdb files in the same
        ' directory.
        bDatabase = False
        Dim sBase As String = GetBaseDirectory()
        If ExistFile(Path.Combine(sBase, LANGUAGE_FILE & ".db3")) Then
            SetSQLiteConnection()
            bDatabase = True
        ElseIf ExistFile(Path.Combine(sBase, LANGUAGE_FILE & ".mdb")) Then
            tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
            tConnection.sDataSource = Path.Combine(sBase, LANGUAGE_FILE & ".mdb")
            ' The .mdb and .accdb branches differ only in the file name and in the second argument
            ' of GetOLEDBProviderString.
            tConnection.sProvider = Functions.GetOLEDBProviderString(True, False)
            tConnection.bLog = True
            ' An Access file counts only when a provider string came back; an empty or blank
            ' provider leaves bDatabase False.
            bDatabase = Not String.IsNullOrWhiteSpace(tConnection.sProvider)
        ElseIf ExistFile(Path.Combine(sBase, LANGUAGE_FILE & ".accdb")) Then
            tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
            tConnection.sDataSource = Path.Combine(sBase, LANGUAGE_FILE & ".accdb")
            tConnection.sProvider = Functions.GetOLEDBProviderString(True, True)
            tConnection.bLog = True
            bDatabase = Not String.IsNullOrWhiteSpace(tConnection.sProvider)
        End If
    End Sub

    Private Sub SetSQLiteConnection()
        tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        ' The path is always rebuilt from the base directory. This lets CreateLanguageDatabase
        ' point the connection at the .db3 file even when an Access file had been found.
        tConnection.sDataSource = Path.Combine(GetBaseDirectory(), LANGUAGE_FILE & ".db3")
        tConnection.bTrustedConnection = False
        tConnection.bLog = True
        ' This option is passed along with the connection string of every SQLite connection opened
        ' through tConnection.
        tConnection.sExpandConnectionString = "UseUTF16Encoding=True"
    End Sub

    ''' <summary>Quotes a value for SQL the way the program does (doubled apostrophes).</summary>
    Private Shared Function Q(ByVal sValue As String) As String
        ' Wraps the value in apostrophes and doubles inner ones. For example, it's becomes
        ' 'it''s', and Nothing becomes '' (an empty SQL string, not NULL).
        Return "'" & If(sValue, "").Replace("'", "''") & "'"
    End Function

    Private Shared Function UserName() As String
        Return Environment.UserName
    End Function

    ''' <summary>Values of DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED.</summary>
    Private Shared Function LogValues() As String
        ' One timestamp is used for both date columns, in the culture-independent form yyyy-MM-dd
        ' HH:mm:ss. The order of the four values must match the column list of every INSERT that
        ' appends LogValues.
        Dim sNow As String = Q(Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        Return sNow & ", " & sNow & ", " & Q(UserName()) & ", " & Q(UserName())
    End Function

    Private Shared Function UpdateLogValues() As String
        ' Gives the SET part for the two update log columns. Callers append it after their own
        ' assignments, separated by a comma.
        Return "DATE_UPDATED = " & Q(Date.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)) & ", USER_UPDATED = " & Q(UserName())
    End Function

    ''' <summary>
    ''' Each statement gets its own Database, disposed at once. The returned text is empty on
    ''' success, which is how CreateTables tests it.
    ''' </summary>
    Private Function Execute(ByVal sSql As String) As String
        Using dbLanguage As New Database(tConnection, "")
            Return dbLanguage.ExecuteSql(sSql)
        End Using
    End Function

    ''' <summary>All rows of a query as string arrays; an error gives an empty list.</summary>
    Private Function GetRows(ByVal sTable As String, ByVal sSql As String) As List(Of String())
        Dim lstRows As New List(Of String())
        ' Without a database nothing is queried, so every reader in this class sees an empty
        ' result.
        If Not bDatabase Then Return lstRows
        Using dbLanguage As New Database(tConnection, sTable)
            ' An empty result of SqlDataSet means success; any other text is treated as an error
            ' and yields no rows.
            If String.IsNullOrEmpty(dbLanguage.SqlDataSet(sSql)) Then
                For i As Integer = 0 To dbLanguage.DataRowCount - 1
                    Dim asRow() As String = Nothing
                    dbLanguage.GetDataRow(asRow, i)
                    ' Rows that GetDataRow leaves as Nothing are skipped, so the list holds only
                    ' real rows.
                    If asRow IsNot Nothing Then lstRows.Add(asRow)
                Next
            End If
        End Using
        Return lstRows
    End Function

    ''' <summary>
    ''' Nothing stands for both no row and a failed query, and callers treat the two the same way.
    ''' </summary>
    Private Function GetFirstRow(ByVal sTable As String, ByVal sSql As String) As String()
        Dim lstRows As List(Of String()) = GetRows(sTable, sSql)
        If lstRows.Count > 0 Then Return lstRows(0)
        Return Nothing
    End Function

    ''' <summary>
    ''' Tables of the language database. The column order of LANGUAGES and LANGUAGE_REPLACEMENTS is
    ''' the one the editor's INSERT ... SELECT statements copy by position, with the log columns last.
    ''' </summary>
    Private Shared Function GetCreateScript() As String()
        ' sLog also closes the parenthesis of each CREATE TABLE, so every table text below ends
        ' open. The four log columns are always last.
        Const sLog As String = ", DATE_ADDED DATETIME NULL, DATE_UPDATED DATETIME NULL, USER_ADDED VARCHAR(50) NULL, USER_UPDATED VARCHAR(50) NULL)"
        ' IF NOT EXISTS makes the script safe to run again, which RepairLanguageDatabase does for
        ' SQLite. The unique indexes define what "the same key" means for INSERT OR REPLACE/IGNORE
        ' in Import, for example (LANGUAGE, CONTROL) for LANGUAGES.
        Return {
            "CREATE TABLE IF NOT EXISTS LANGUAGES ([LANGUAGE] VARCHAR(100) NOT NULL, [CONTROL] VARCHAR(255) NOT NULL, CONTROL_NAME VARCHAR(255) NULL, [TEXT] TEXT NULL, TEXT_ALIGN VARCHAR(50) NULL, TOOL_TIP_TEXT TEXT NULL, FONT_NAME VARCHAR(100) NULL, FONT_SIZE REAL NULL, FONT_STYLE VARCHAR(100) NULL, DRAWING_POINT VARCHAR(50) NULL, DRAWING_SIZE VARCHAR(50) NULL, SHOW_HELP INTEGER NULL, HELP_STRING TEXT NULL, HELP_NAMESPACE TEXT NULL, HELP_NAVIGATOR VARCHAR(50) NULL, HELP_KEYWORD TEXT NULL" & sLog,
            "CREATE UNIQUE INDEX IF NOT EXISTS IX_LANGUAGES ON LANGUAGES ([LANGUAGE], [CONTROL])",
            "CREATE TABLE IF NOT EXISTS LANGUAGE_REPLACEMENTS ([LANGUAGE] VARCHAR(100) NOT NULL, [CONTROL] VARCHAR(32) NOT NULL, CONTROL_TEXT TEXT NULL, REPLACEMENT TEXT NULL" & sLog,
            "CREATE UNIQUE INDEX IF NOT EXISTS IX_LANGUAGE_REPLACEMENTS ON LANGUAGE_REPLACEMENTS ([LANGUAGE], [CONTROL])",
            "CREATE TABLE IF NOT EXISTS LANGUAGE_SETTINGS ([LANGUAGE] VARCHAR(100) NOT NULL, CULTURE_ID VARCHAR(20) NULL, CULTURE_GROUP_ID TEXT NULL, FONT_DIRECTION VARCHAR(20) NULL, FONT_NAME VARCHAR(100) NULL, FONT_SIZE VARCHAR(20) NULL, FONT_STYLE VARCHAR(100) NULL, FONT_CORRECTION INTEGER NULL" & sLog,
            "CREATE UNIQUE INDEX IF NOT EXISTS IX_LANGUAGE_SETTINGS ON LANGUAGE_SETTINGS ([LANGUAGE])",
            "CREATE TABLE IF NOT EXISTS LANGUAGE_SUBTEXTS ([LANGUAGE] VARCHAR(100) NOT NULL, [CONTROL] VARCHAR(255) NOT NULL, SUB_INDEX INTEGER NOT NULL, [TEXT] TEXT NULL" & sLog,
            "CREATE UNIQUE INDEX IF NOT EXISTS IX_LANGUAGE_SUBTEXTS ON LANGUAGE_SUBTEXTS ([LANGUAGE], [CONTROL], SUB_INDEX)",
            "CREATE TABLE IF NOT EXISTS LANGUAGE_TABLES ([LANGUAGE] VARCHAR(100) NOT NULL, [CONTROL] VARCHAR(255) NOT NULL, COLUMN_HEADER_TEXTS TEXT NULL, COLUMN_STYLES TEXT NULL, COLUMN_DEFAULTS TEXT NULL, COLUMN_MAPPING_NAMES TEXT NULL, COLUMNS_READ_ONLY TEXT NULL, COLUMN_WIDTHS TEXT NULL, ROW_ALTERNATING_COLOR VARCHAR(50) NULL" & sLog,
            "CREATE UNIQUE INDEX IF NOT EXISTS IX_LANGUAGE_TABLES ON LANGUAGE_TABLES ([LANGUAGE], [CONTROL])",
            "CREATE TABLE IF NOT EXISTS LANGUAGE_USERS (USER_NAME VARCHAR(100) NOT NULL, [LANGUAGE] VARCHAR(100) NULL, ZOOM INTEGER NULL" & sLog,
            "CREATE UNIQUE INDEX IF NOT EXISTS IX_LANGUAGE_USERS ON LANGUAGE_USERS (USER_NAME)"
        }
    End Function

    Private Function CreateTables() As Boolean
        ' All statements run even after one fails, and the result is False if any of them returned
        ' an error text.
        Dim bOk As Boolean = True
        For Each sSql As String In GetCreateScript()
            If Not String.IsNullOrEmpty(Execute(sSql)) Then bOk = False
        Next
        Return bOk
    End Function

    ''' <summary>
    ''' Creates Language.db3 beside the program with its tables and the program's own language.
    ''' </summary>
    Public Function CreateLanguageDatabase() As Boolean
        Try
            ' The connection is switched to the SQLite file first, whatever InitConnection found.
            SetSQLiteConnection()
            tConnection.bCreateDatabaseFile = True
            ' bCreateDatabaseFile is set before the first statement runs against the file.
            If Not CreateTables() Then Return False
            ' Set only after the tables exist. GetLanguages and WriteLanguageSettings below both
            ' depend on it being True.
            bDatabase = True
            ' The base language is seeded only into an empty LANGUAGE_SETTINGS table, so calling
            ' this on an existing database leaves its languages as they are.
            If GetLanguages().Count = 0 Then
                Dim oSettings As New Languages
                oSettings.sActualLanguage = BASE_LANGUAGE
                oSettings.sFontName = "Microsoft Sans Serif"
                oSettings.sFontSize = "8.25"
                oSettings.sFontStyle = "regular"
                WriteLanguageSettings(oSettings)
                Dim oCulture As New CultureInfo("de-DE")
                ' Collects the LCIDs of all cultures sharing the two-letter language name of
                ' de-DE, joined with commas. GetDefaultLanguage splits this list, so a system
                ' running a regional variant such as de-AT also picks the base language.
                Dim sGroup As String = String.Join(",", CultureInfo.GetCultures(CultureTypes.AllCultures).Where(Function(c) c.TwoLetterISOLanguageName = oCulture.TwoLetterISOLanguageName).Select(Function(c) c.LCID.ToString))
                ' WriteLanguageSettings inserts empty culture columns, so the culture of the base
                ' language is filled in by this separate UPDATE.
                Execute("UPDATE LANGUAGE_SETTINGS SET CULTURE_ID = " & Q(oCulture.LCID.ToString) & ", CULTURE_GROUP_ID = " & Q(sGroup) & " WHERE [LANGUAGE] = " & Q(BASE_LANGUAGE))
            End If
            Return True
        Catch
            ' Any exception gives False. bDatabase may already be True at that point if the tables
            ' were created.
            Return False
        End Try
    End Function

    ''' <summary>Adds missing tables and indexes, then compacts the file.</summary>
    Public Function RepairLanguageDatabase() As Boolean
        If Not bDatabase Then Return False
        Try
            Dim bOk As Boolean = True
            ' Access connections skip table creation, because the script uses SQLite syntax; they
            ' are only compacted.
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then bOk = CreateTables()
            Using dbLanguage As New Database(tConnection, "")
                ' Compacting runs even when table creation failed, but the result is True only if
                ' both worked.
                Return dbLanguage.CompactDatabase() AndAlso bOk
            End Using
        Catch
            Return False
        End Try
    End Function

    ''' <summary>Copies the language database (all languages) to sFile.</summary>
    Public Function Export(ByVal sFile As String) As Boolean
        ' Fails without a database or with a blank target name.
        If Not bDatabase OrElse String.IsNullOrWhiteSpace(sFile) Then Return False
        Try
            ' Copies the database file byte for byte, whichever type it is, and overwrites an
            ' existing target file.
            File.Copy(tConnection.sDataSource, sFile, True)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Takes the languages of another language database file into this one. With bOverwrite the
    ''' imported rows replace rows with the same key, otherwise existing rows are kept.
    ''' </summary>
    Public Function Import(ByVal sFile As String, ByVal bOverwrite As Boolean) As Boolean
        If Not ExistFile(sFile) Then Return False
        ' Without a language database a new SQLite one is created first, so the import always has
        ' a target.
        If Not bDatabase AndAlso Not CreateLanguageDatabase() Then Return False
        Dim tSource As DB_Connection = tConnection
        tSource.sDataSource = sFile
        ' The source file is always read as SQLite, whatever type the target database is.
        tSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        Dim bOk As Boolean = True
        Try
            ' LANGUAGE_USERS is not in this list, so the users' chosen languages and zooms are
            ' never imported.
            For Each sTable As String In {"LANGUAGE_SETTINGS", "LANGUAGES", "LANGUAGE_REPLACEMENTS", "LANGUAGE_SUBTEXTS", "LANGUAGE_TABLES"}
                Using dbSource As New Database(tSource, sTable)
                    ' A non-empty result of SqlDataSet is an error text, and the table is skipped.
                    If Not String.IsNullOrEmpty(dbSource.SqlDataSet("SELECT * FROM " & sTable & " ORDER BY ROWID")) Then
                        ' An older file may lack a table; the others are still taken.
                        If sTable = "LANGUAGE_SETTINGS" OrElse sTable = "LANGUAGES" Then bOk = False
                        Continue For
                    End If
                    Dim oTable As DataTable = dbSource.GetDataSet().Tables(sTable)
                    ' The column list comes from the source table and is bracketed, so values are
                    ' matched to target columns by name rather than by position.
                    Dim sColumns As String = String.Join(", ", oTable.Columns.Cast(Of DataColumn).Select(Function(c) "[" & c.ColumnName & "]"))
                    Using dbTarget As New Database(tConnection, sTable)
                        For Each oRow As DataRow In oTable.Rows
                            Dim sValues As String = String.Join(", ", oRow.ItemArray.Select(Function(v) SqlValue(v)))
                            ' The conflict behaviour relies on the unique indexes of
                            ' GetCreateScript. With bOverwrite False an existing translation of a
                            ' control or text stays. A failing row marks the result False, but the
                            ' remaining rows are still tried.
                            If Not String.IsNullOrEmpty(dbTarget.ExecuteSql("INSERT OR " & If(bOverwrite, "REPLACE", "IGNORE") & " INTO " & sTable & " (" & sColumns & ") VALUES (" & sValues & ")")) Then bOk = False
                        Next
                    End Using
                End Using
            Next
        Catch
            ' An exception stops the remaining tables, and rows already inserted stay in the
            ' target.
            Return False
        End Try
        ' Clears the cache so that CT reads the imported replacements on its next call.
        dicReplacements.Clear()
        Return bOk
    End Function

    Private Shared Function SqlValue(ByVal oValue As Object) As String
        ' NULL and DBNull both become the SQL literal NULL.
        If oValue Is Nothing OrElse IsDBNull(oValue) Then Return "NULL"
        ' Dates use the same format as LogValues, so imported and locally written dates look
        ' alike.
        If TypeOf oValue Is Date Then Return Q(CDate(oValue).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        If TypeOf oValue Is Boolean Then Return If(CBool(oValue), "1", "0")
        If TypeOf oValue Is Single OrElse TypeOf oValue Is Double OrElse TypeOf oValue Is Decimal OrElse TypeOf oValue Is Integer OrElse TypeOf oValue Is Long OrElse TypeOf oValue Is Short Then
            ' Numbers use the invariant culture, so 8.25 stays "8.25" under a culture with a
            ' decimal comma and is not split into two values.
            Return Convert.ToString(oValue, CultureInfo.InvariantCulture)
        End If
        Return Q(oValue.ToString)
    End Function

#End Region

#Region "Languages"

    ''' <summary>Names of all languages, in the order they were created.</summary>
    Public Function GetLanguages() As List(Of String)
        ' ORDER BY ROWID gives creation order. The Contains check keeps only the first occurrence
        ' of a repeated name.
        Dim lstLanguages As New List(Of String)
        For Each asRow As String() In GetRows("LANGUAGE_SETTINGS", "SELECT [LANGUAGE] FROM LANGUAGE_SETTINGS ORDER BY ROWID")
            If Not lstLanguages.Contains(asRow(0)) Then lstLanguages.Add(asRow(0))
        Next
        Return lstLanguages
    End Function

    ''' <summary>
    ''' The language chosen by this user (LANGUAGE_USERS); else the language whose culture group
    ''' holds the culture of the system; else the first language; "" without a language database.
    ''' </summary>
    Public Function GetDefaultLanguage() As String
        If Not bDatabase Then Return ""
        Dim lstLanguages As List(Of String) = GetLanguages()
        Dim asRow() As String = GetFirstRow("LANGUAGE_USERS", "SELECT [LANGUAGE] FROM LANGUAGE_USERS WHERE USER_NAME = " & Q(UserName()))
        ' The user's stored language is used only if it still exists in LANGUAGE_SETTINGS.
        ' Otherwise the culture match below decides.
        If asRow IsNot Nothing AndAlso lstLanguages.Contains(asRow(0)) Then Return asRow(0)
        Dim sLcid As String = CultureInfo.CurrentUICulture.LCID.ToString
        For Each asSettings As String() In GetRows("LANGUAGE_SETTINGS", "SELECT [LANGUAGE], CULTURE_ID, CULTURE_GROUP_ID FROM LANGUAGE_SETTINGS ORDER BY ROWID")
            ' The language matches when the system UI culture's LCID equals CULTURE_ID or is one
            ' of the comma-separated LCIDs in CULTURE_GROUP_ID. The first matching row in creation
            ' order wins.
            If asSettings(1) = sLcid OrElse asSettings(2).Split(","c).Contains(sLcid) Then Return asSettings(0)
        Next
        If lstLanguages.Count > 0 Then Return lstLanguages(0)
        Return ""
    End Function

    ''' <summary>
    ''' Stores the choice for the current Windows user only. It does not change LanguageName of this
    ''' object.
    ''' </summary>
    Public Sub SetDefaultLanguage(ByVal sLanguage As String)
        If Not bDatabase Then Return
        SetUserValue("[LANGUAGE]", Q(sLanguage))
    End Sub

    ''' <summary>Writes one column of this user's LANGUAGE_USERS row, adding the row if needed.</summary>
    Private Sub SetUserValue(ByVal sColumn As String, ByVal sSqlValue As String)
        ' Check-then-write: an INSERT for a user without a row, otherwise an UPDATE of the one
        ' column. sColumn must already be bracketed where needed, and sSqlValue must already be a
        ' SQL literal.
        If GetFirstRow("LANGUAGE_USERS", "SELECT USER_NAME FROM LANGUAGE_USERS WHERE USER_NAME = " & Q(UserName())) Is Nothing Then
            Execute("INSERT INTO LANGUAGE_USERS (USER_NAME, " & sColumn & ", DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED) VALUES (" & Q(UserName()) & ", " & sSqlValue & ", " & LogValues() & ")")
        Else
            Execute("UPDATE LANGUAGE_USERS SET " & sColumn & " = " & sSqlValue & ", " & UpdateLogValues() & " WHERE USER_NAME = " & Q(UserName()))
        End If
    End Sub

    ''' <summary>Adds the settings row of a new language (or rewrites its font defaults).</summary>
    Public Sub WriteLanguageSettings(ByVal oSettings As Languages)
        ' Does nothing without a database, without settings, or with a blank language name.
        If Not bDatabase OrElse oSettings Is Nothing OrElse String.IsNullOrWhiteSpace(oSettings.sActualLanguage) Then Return
        Dim sLanguage As String = oSettings.sActualLanguage.Trim
        ' The trimmed name is used both for the lookup and for the stored row, so " English " and
        ' "English" are the same language.
        If GetFirstRow("LANGUAGE_SETTINGS", "SELECT [LANGUAGE] FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] = " & Q(sLanguage)) Is Nothing Then
            ' A new language starts with empty culture columns and FONT_CORRECTION 0, that is,
            ' without reduced fonts.
            Execute("INSERT INTO LANGUAGE_SETTINGS ([LANGUAGE], CULTURE_ID, CULTURE_GROUP_ID, FONT_DIRECTION, FONT_NAME, FONT_SIZE, FONT_STYLE, FONT_CORRECTION, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED) VALUES (" &
                    Q(sLanguage) & ", '', '', " & Q(oSettings.sFontDirection) & ", " & Q(oSettings.sFontName) & ", " & Q(oSettings.sFontSize) & ", " & Q(oSettings.sFontStyle) & ", 0, " & LogValues() & ")")
        Else
            ' On an existing language only the direction and font columns change; culture and font
            ' correction stay as they were.
            Execute("UPDATE LANGUAGE_SETTINGS SET FONT_DIRECTION = " & Q(oSettings.sFontDirection) & ", FONT_NAME = " & Q(oSettings.sFontName) & ", FONT_SIZE = " & Q(oSettings.sFontSize) & ", FONT_STYLE = " & Q(oSettings.sFontStyle) & ", " & UpdateLogValues() & " WHERE [LANGUAGE] = " & Q(sLanguage))
        End If
    End Sub

#End Region

#Region "Zoom"

    ''' <summary>The stored zoom of this user as factor (1.25 = 125 %); 1 when none is stored.</summary>
    Public Function GetZoomSetting() As Single
        If Not bDatabase Then Return 1.0F
        Dim asRow() As String = GetFirstRow("LANGUAGE_USERS", "SELECT ZOOM FROM LANGUAGE_USERS WHERE USER_NAME = " & Q(UserName()))
        Dim nZoom As Integer
        ' ZOOM holds percent. For example 125 gives 125 / 100 = 1.25, because / divides as
        ' floating point in VB. A missing, non-numeric, zero or negative value gives 1.
        If asRow IsNot Nothing AndAlso Integer.TryParse(asRow(0), nZoom) AndAlso nZoom > 0 Then Return CSng(nZoom / 100)
        Return 1.0F
    End Function

    ''' <summary>Stores the zoom of this user in percent.</summary>
    Public Sub SetZoom(ByVal nPercent As Integer)
        If Not bDatabase Then Return
        ' Writes only the database. A ZoomFactor already read by this object keeps its cached
        ' value.
        SetUserValue("ZOOM", nPercent.ToString(CultureInfo.InvariantCulture))
    End Sub

    ''' <summary>The zoom in percent that the form gets when it is (re)built.</summary>
    Public Function GetZoom(ByVal oForm As Control) As Integer
        ' This reads the stored setting, not ZoomFactor, so a ZoomFactor set in code does not show
        ' here. For example, a stored 1.25 gives 125.
        If bNoZoom Then Return 100
        Return Convert.ToInt32(GetZoomSetting() * 100)
    End Function

    ''' <summary>1 when the fonts of the language are reduced ("Schriftgröße reduzieren"), else 0.</summary>
    Public Function GetFontCorrection(ByVal sLanguage As String) As Integer
        Dim asRow() As String = GetFirstRow("LANGUAGE_SETTINGS", "SELECT FONT_CORRECTION FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] = " & Q(sLanguage))
        Dim nCorrection As Integer
        ' Without a database or a row this is 0. ApplyZoom treats any non-zero value as reduced
        ' fonts.
        If asRow IsNot Nothing AndAlso Integer.TryParse(asRow(0), nCorrection) Then Return nCorrection
        Return 0
    End Function

    Public Sub SetFontCorrection(ByVal sLanguage As String, ByVal nCorrection As Integer)
        If Not bDatabase Then Return
        ' This is only an UPDATE, so a language without a settings row is left unchanged.
        Execute("UPDATE LANGUAGE_SETTINGS SET FONT_CORRECTION = " & nCorrection.ToString(CultureInfo.InvariantCulture) & ", " & UpdateLogValues() & " WHERE [LANGUAGE] = " & Q(sLanguage))
    End Sub

#End Region

#Region "Texts"

    ''' <summary>
    ''' The translation of sText in the current (or the given) language. The text is looked up by
    ''' its MD5 key; a text the language does not know yet is added with itself as replacement, so
    ''' that the language editor lists it. Without database or translation the text comes back.
    ''' </summary>
    Public Function CT(ByVal sText As String, Optional ByVal sLanguage As String = Nothing) As String
        ' Empty texts are returned as they are and are never stored.
        If String.IsNullOrEmpty(sText) OrElse Not bDatabase Then Return sText
        If String.IsNullOrEmpty(sLanguage) Then sLanguage = LanguageName
        ' An empty language (no database row, or LanguageName set to "") means no translation.
        If String.IsNullOrEmpty(sLanguage) Then Return sText
        Try
            Dim dicLanguage As Dictionary(Of String, String) = GetReplacements(sLanguage)
            ' The key is the hex MD5 of the text, 32 characters, which fits the VARCHAR(32)
            ' CONTROL column of LANGUAGE_REPLACEMENTS.
            Dim sKey As String = Crypt.GetMD5HashHex(sText)
            Dim sReplacement As String = Nothing
            If dicLanguage.TryGetValue(sKey, sReplacement) Then
                ' A stored empty replacement counts as not yet translated, and the source text is
                ' shown.
                If String.IsNullOrEmpty(sReplacement) Then Return sText
                Return sReplacement
            End If
            ' The cache entry is written before the INSERT, so repeated calls with the same new
            ' text in this object insert it only once, even if the INSERT failed.
            dicLanguage(sKey) = sText
            Execute("INSERT INTO LANGUAGE_REPLACEMENTS ([LANGUAGE], [CONTROL], CONTROL_TEXT, REPLACEMENT, DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED) VALUES (" &
                    Q(sLanguage) & ", " & Q(sKey) & ", " & Q(sText) & ", " & Q(sText) & ", " & LogValues() & ")")
        Catch
        End Try
        ' Also reached after any exception, so a failure never hides the text.
        Return sText
    End Function

    ''' <summary>The replacements of one language by key, read once per Language object.</summary>
    Private Function GetReplacements(ByVal sLanguage As String) As Dictionary(Of String, String)
        Dim dicLanguage As Dictionary(Of String, String) = Nothing
        ' Each language is loaded once per object. Later reads come only from this cache until
        ' Import or Dispose clears it.
        If dicReplacements.TryGetValue(sLanguage, dicLanguage) Then Return dicLanguage
        dicLanguage = New Dictionary(Of String, String)
        For Each asRow As String() In GetRows("LANGUAGE_REPLACEMENTS", "SELECT [CONTROL], REPLACEMENT FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] = " & Q(sLanguage))
            ' If a key appears twice, the last row read wins.
            dicLanguage(asRow(0)) = asRow(1)
        Next
        dicReplacements(sLanguage) = dicLanguage
        Return dicLanguage
    End Function

#End Region

#Region "Controls"

    ' Column positions of a LANGUAGES row as read and written here.
    Private Const C_CONTROL As Integer = 0
    Private Const C_TEXT As Integer = 1
    Private Const C_TEXT_ALIGN As Integer = 2
    Private Const C_TOOL_TIP_TEXT As Integer = 3
    Private Const C_FONT_NAME As Integer = 4
    Private Const C_FONT_SIZE As Integer = 5
    Private Const C_FONT_STYLE As Integer = 6
    Private Const C_DRAWING_POINT As Integer = 7
    Private Const C_DRAWING_SIZE As Integer = 8
    Private Const C_SHOW_HELP As Integer = 9
    Private Const C_HELP_STRING As Integer = 10
    Private Const C_HELP_NAMESPACE As Integer = 11
    Private Const C_HELP_NAVIGATOR As Integer = 12
    Private Const C_HELP_KEYWORD As Integer = 13
    ''' <summary>
    ''' The order of these columns must match the C_ constants. Rows selected with this list are
    ''' indexed by them, and RowValues writes ReadComponent arrays in this same order.
    ''' </summary>
    Private Const LANGUAGES_COLUMNS As String = "[CONTROL], [TEXT], TEXT_ALIGN, TOOL_TIP_TEXT, FONT_NAME, FONT_SIZE, FONT_STYLE, DRAWING_POINT, DRAWING_SIZE, SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD"

    ''' <summary>
    ''' Applies the current language to the form and all its controls (text, tool tip, font,
    ''' alignment, position, size, help, right to left), then the style and the zoom. A control
    ''' without a row gets one from its present values. With UpdateControls the present values of
    ''' the controls (the user's edits) are written to the language instead.
    ''' Rows are keyed by the path of control names, e.g. "WadOptions.tcMain.tpZoom.lbZoom".
    ''' </summary>
    Public Sub FormChangeLanguage(ByVal oForm As Control, Optional ByVal sName As String = "")
        ' sName replaces the form's Name as the root key, so the same form class can keep separate
        ' rows under another key.
        If oForm Is Nothing Then Return
        Dim sRoot As String = If(String.IsNullOrEmpty(sName), oForm.Name, sName)
        If bDatabase AndAlso Not String.IsNullOrEmpty(sRoot) AndAlso Not String.IsNullOrEmpty(LanguageName) Then
            Dim dicRows As New Dictionary(Of String, String())
            ' Loads the root row and every descendant row in one query: the exact key, plus keys
            ' starting with root and a dot.
            For Each asRow As String() In GetRows("LANGUAGES", "SELECT " & LANGUAGES_COLUMNS & " FROM LANGUAGES WHERE [LANGUAGE] = " & Q(LanguageName) & " AND ([CONTROL] = " & Q(sRoot) & " OR [CONTROL] LIKE " & Q(sRoot & ".%") & ")")
                dicRows(asRow(C_CONTROL)) = asRow
            Next
            ' Position and size only while the form is built, never on a shown window.
            Dim oTopForm As Form = oForm.FindForm()
            ' bLayout is True while the form is not yet visible (or has no form), so stored
            ' positions and sizes never move controls on a window already shown.
            Dim bLayout As Boolean = oTopForm Is Nothing OrElse Not oTopForm.Visible
            Dim lstSql As New List(Of String)
            ' The walk only collects SQL statements. They run together afterwards through one
            ' Database, and their error texts are ignored.
            ChangeComponent(oForm, sRoot, True, dicRows, lstSql, bLayout)
            If lstSql.Count > 0 Then
                Using dbLanguage As New Database(tConnection, "LANGUAGES")
                    For Each sSql As String In lstSql
                        dbLanguage.ExecuteSql(sSql)
                    Next
                End Using
            End If
        End If
        ' With UpdateControls only the write-back happens. Style, direction and zoom are skipped,
        ' so the form is not scaled again while the user's edits are saved.
        If bUpdateControls Then Return
        ' Standard is not applied here, so returning a form to Standard colours needs
        ' FormChangeStyle.
        If nStyle <> ControlStyle.Standard Then ApplyStyle(oForm, nStyle)
        ' Only switches to right to left; a form is never set back to left to right here.
        If Right2Left Then
            oForm.RightToLeft = RightToLeft.Yes
            If TypeOf oForm Is Form Then CType(oForm, Form).RightToLeftLayout = True
        End If
        ' Control.Scale multiplies the present size, so each call scales the form again; a form
        ' must go through this once after it is built.
        If Not bNoZoom Then ApplyZoom(oForm)
    End Sub

    ''' <summary>Applies (or writes back) the row of one control, then goes on with its children.</summary>
    Private Sub ChangeComponent(ByVal oComponent As Object, ByVal sKey As String, ByVal bRoot As Boolean, ByVal dicRows As Dictionary(Of String, String()), ByVal lstSql As List(Of String), ByVal bLayout As Boolean)
        Dim sChildKey As String = sKey
        ' The root uses its key as name. Children use their Name property, which components
        ' without one lack.
        Dim sName As String = If(bRoot, sKey, CStr(GetValue(oComponent, "Name")))
        If Not String.IsNullOrEmpty(sName) Then
            ' For example, lbZoom inside tpZoom of tcMain under root WadOptions gets the key
            ' WadOptions.tcMain.tpZoom.lbZoom. A nameless component keeps the parent key, has no
            ' row of its own, and passes that key on to its children.
            If Not bRoot Then sChildKey = sKey & "." & sName
            Dim asRow() As String = Nothing
            Dim asActual() As String = ReadComponent(oComponent, sChildKey, bRoot)
            ' A control without a row gets one from its present values. Adding it to dicRows makes
            ' a second component with the same key in this walk count as existing, so only one
            ' INSERT is made.
            If Not dicRows.TryGetValue(sChildKey, asRow) Then
                lstSql.Add("INSERT INTO LANGUAGES ([LANGUAGE], CONTROL_NAME, " & LANGUAGES_COLUMNS & ", DATE_ADDED, DATE_UPDATED, USER_ADDED, USER_UPDATED) VALUES (" &
                           Q(LanguageName) & ", " & Q(sName) & ", " & RowValues(asActual) & ", " & LogValues() & ")")
                dicRows(sChildKey) = asActual
            ElseIf bUpdateControls Then
                WriteBack(oComponent, asRow, asActual, bRoot, lstSql)
            Else
                ApplyRow(oComponent, asRow, bRoot, bLayout)
            End If
        End If
        ' ToolStrip items and drop-down items are not in Controls, so they are walked through
        ' their own collections.
        If TypeOf oComponent Is ToolStrip Then
            For Each oItem As ToolStripItem In CType(oComponent, ToolStrip).Items
                ChangeComponent(oItem, sChildKey, False, dicRows, lstSql, bLayout)
            Next
        ElseIf TypeOf oComponent Is ToolStripDropDownItem Then
            For Each oItem As ToolStripItem In CType(oComponent, ToolStripDropDownItem).DropDownItems
                ChangeComponent(oItem, sChildKey, False, dicRows, lstSql, bLayout)
            Next
        End If
        ' A ToolStrip is also a Control, so after its items its child controls are walked as well.
        If TypeOf oComponent Is Control Then
            Dim oControl As Control = CType(oComponent, Control)
            For Each oChild As Control In oControl.Controls
                ChangeComponent(oChild, sChildKey, False, dicRows, lstSql, bLayout)
            Next
            ' A context menu is keyed under its owner, for example root.txtName.cmsEdit. A
            ' ToolStrip's own ContextMenuStrip is skipped.
            If oControl.ContextMenuStrip IsNot Nothing AndAlso Not TypeOf oComponent Is ToolStrip Then
                ChangeComponent(oControl.ContextMenuStrip, sChildKey, False, dicRows, lstSql, bLayout)
            End If
        End If
    End Sub

    Private Shared Function RowValues(ByVal asRow() As String) As String
        Dim lstValues As New List(Of String)
        For i As Integer = 0 To asRow.Length - 1
            ' FONT_SIZE and SHOW_HELP are numeric columns and go in unquoted; an empty value
            ' becomes NULL. ReadComponent writes the size with the invariant culture, for example
            ' 8.25.
            If i = C_FONT_SIZE OrElse i = C_SHOW_HELP Then
                lstValues.Add(If(String.IsNullOrEmpty(asRow(i)), "NULL", asRow(i)))
            Else
                lstValues.Add(Q(asRow(i)))
            End If
        Next
        Return String.Join(", ", lstValues)
    End Function

    ''' <summary>True for controls whose Text is a caption (not data typed by the user).</summary>
    Private Shared Function IsCaption(ByVal oComponent As Object) As Boolean
        ' ToolStripControlHost is tested first because it is also a ToolStripItem; a text box
        ' hosted in a tool strip therefore keeps its data text.
        If TypeOf oComponent Is ToolStripControlHost Then Return False
        Return TypeOf oComponent Is Form OrElse TypeOf oComponent Is Label OrElse TypeOf oComponent Is ButtonBase OrElse
            TypeOf oComponent Is GroupBox OrElse TypeOf oComponent Is TabPage OrElse TypeOf oComponent Is ToolStripItem
    End Function

    ''' <summary>The present values of a control in the column order of a LANGUAGES row.</summary>
    Private Function ReadComponent(ByVal oComponent As Object, ByVal sKey As String, ByVal bRoot As Boolean) As String()
        ' Declares indexes 0 to C_HELP_KEYWORD, that is 14 fields, one per column of
        ' LANGUAGES_COLUMNS.
        Dim asRow(C_HELP_KEYWORD) As String
        asRow(C_CONTROL) = sKey
        ' Non-caption controls store an empty text, so typed-in data never becomes a translation.
        asRow(C_TEXT) = If(IsCaption(oComponent), CStr(GetValue(oComponent, "Text")), "")
        Dim oAlign As Object = GetValue(oComponent, "TextAlign")
        ' The enum name is stored in lower case, for example "middleleft". SetValue parses it back
        ' ignoring case.
        asRow(C_TEXT_ALIGN) = If(oAlign Is Nothing, "", oAlign.ToString.ToLower)
        asRow(C_TOOL_TIP_TEXT) = CStr(If(GetValue(oComponent, "ToolTipText"), ""))
        Dim oFont As Font = TryCast(GetValue(oComponent, "Font"), Font)
        If oFont IsNot Nothing Then
            asRow(C_FONT_NAME) = oFont.Name
            asRow(C_FONT_SIZE) = oFont.Size.ToString(CultureInfo.InvariantCulture)
            ' For example Bold plus Italic gives "bold, italic", which GetFont parses back
            ' ignoring case.
            asRow(C_FONT_STYLE) = oFont.Style.ToString.ToLower
        End If
        If TypeOf oComponent Is Control Then
            Dim oControl As Control = CType(oComponent, Control)
            ' Stored as "left,top", for example "12,34", and read back by ParsePair.
            asRow(C_DRAWING_POINT) = oControl.Left.ToString & "," & oControl.Top.ToString
            asRow(C_DRAWING_SIZE) = oControl.Width.ToString & "," & oControl.Height.ToString
        End If
        ' Components without ShowHelp store "0".
        asRow(C_SHOW_HELP) = If(CBool(If(GetValue(oComponent, "ShowHelp"), False)), "1", "0")
        asRow(C_HELP_STRING) = CStr(If(GetValue(oComponent, "HelpString"), ""))
        asRow(C_HELP_NAMESPACE) = CStr(If(GetValue(oComponent, "HelpNamespace"), ""))
        Dim oNavigator As Object = GetValue(oComponent, "HelpNavigator")
        asRow(C_HELP_NAVIGATOR) = If(oNavigator Is Nothing, "", oNavigator.ToString)
        asRow(C_HELP_KEYWORD) = CStr(If(GetValue(oComponent, "HelpKeyword"), ""))
        For i As Integer = 0 To asRow.Length - 1
            ' Missing properties leave Nothing, which is replaced with "" so that RowValues and
            ' the comparisons in WriteBack never meet Nothing.
            If asRow(i) Is Nothing Then asRow(i) = ""
        Next
        Return asRow
    End Function

    ''' <summary>Sets the stored values of a row on a control.</summary>
    Private Sub ApplyRow(ByVal oComponent As Object, ByVal asRow() As String, ByVal bRoot As Boolean, ByVal bLayout As Boolean)
        ' FixLanguage, on controls that have it, keeps only text and tool tip unchanged;
        ' alignment, font, help and layout are still applied.
        If Not CBool(If(GetValue(oComponent, "FixLanguage"), False)) Then
            ' An empty stored text leaves the present caption in place.
            If IsCaption(oComponent) AndAlso Not String.IsNullOrEmpty(asRow(C_TEXT)) Then SetValue(oComponent, "Text", asRow(C_TEXT))
            If Not String.IsNullOrEmpty(asRow(C_TOOL_TIP_TEXT)) Then SetValue(oComponent, "ToolTipText", asRow(C_TOOL_TIP_TEXT))
        End If
        If Not String.IsNullOrEmpty(asRow(C_TEXT_ALIGN)) Then SetValue(oComponent, "TextAlign", asRow(C_TEXT_ALIGN))
        Dim oFont As Font = TryCast(GetValue(oComponent, "Font"), Font)
        Dim oNewFont As Font = GetFont(asRow(C_FONT_NAME), asRow(C_FONT_SIZE), asRow(C_FONT_STYLE))
        ' The font is set only when the stored font can be built and differs in name, size or
        ' style, so an equal font is not replaced.
        If oFont IsNot Nothing AndAlso oNewFont IsNot Nothing AndAlso
            (oFont.Name <> oNewFont.Name OrElse oFont.Size <> oNewFont.Size OrElse oFont.Style <> oNewFont.Style) Then
            SetValue(oComponent, "Font", oNewFont)
        End If
        ' Help is applied only when a help string or namespace is stored. ShowHelp accepts "1" or
        ' "true" in any case.
        If Not String.IsNullOrEmpty(asRow(C_HELP_STRING)) OrElse Not String.IsNullOrEmpty(asRow(C_HELP_NAMESPACE)) Then
            SetValue(oComponent, "ShowHelp", asRow(C_SHOW_HELP) = "1" OrElse asRow(C_SHOW_HELP).ToLower = "true")
            SetValue(oComponent, "HelpString", asRow(C_HELP_STRING))
            SetValue(oComponent, "HelpNamespace", asRow(C_HELP_NAMESPACE))
            If Not String.IsNullOrEmpty(asRow(C_HELP_NAVIGATOR)) Then SetValue(oComponent, "HelpNavigator", asRow(C_HELP_NAVIGATOR))
            SetValue(oComponent, "HelpKeyword", asRow(C_HELP_KEYWORD))
        End If
        If bLayout AndAlso TypeOf oComponent Is Control Then
            Dim oControl As Control = CType(oComponent, Control)
            ' Docked controls get their place from docking, so stored positions and sizes are not
            ' used for them.
            If oControl.Dock = DockStyle.None Then
                Dim oPoint As Size = ParsePair(asRow(C_DRAWING_POINT))
                ' The root is never moved. A stored "0,0" parses to Size.Empty and is also
                ' ignored, so a control is never moved to 0,0 from here.
                If Not bRoot AndAlso oPoint <> Size.Empty AndAlso oControl.Location <> New Point(oPoint.Width, oPoint.Height) Then oControl.Location = New Point(oPoint.Width, oPoint.Height)
                Dim oSize As Size = ParsePair(asRow(C_DRAWING_SIZE))
                ' The size is set only on controls without AutoSize and only for a positive width
                ' and height.
                If Not oControl.AutoSize AndAlso oSize.Width > 0 AndAlso oSize.Height > 0 AndAlso oControl.Size <> oSize Then oControl.Size = oSize
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the user's edits of a control: its text and tool tip, and where the control was
    ''' editable in position, its position and size.
    ''' </summary>
    Private Sub WriteBack(ByVal oComponent As Object, ByVal asRow() As String, ByVal asActual() As String, ByVal bRoot As Boolean, ByVal lstSql As List(Of String))
        Dim lstSet As New List(Of String)
        ' Text is compared only for captions, and the new value is taken as it is, including an
        ' empty one.
        If IsCaption(oComponent) AndAlso asActual(C_TEXT) <> asRow(C_TEXT) Then lstSet.Add("[TEXT] = " & Q(asActual(C_TEXT)))
        ' A changed tool tip is stored only when it is not empty, so clearing a tool tip is not
        ' written back.
        If asActual(C_TOOL_TIP_TEXT) <> asRow(C_TOOL_TIP_TEXT) AndAlso Not String.IsNullOrEmpty(asActual(C_TOOL_TIP_TEXT)) Then lstSet.Add("TOOL_TIP_TEXT = " & Q(asActual(C_TOOL_TIP_TEXT)))
        ' Position and size count only for a non-root control that has Editable True, not
        ' TextOnlyEditable, and no docking.
        Dim bPosition As Boolean = Not bRoot AndAlso TypeOf oComponent Is Control AndAlso CBool(If(GetValue(oComponent, "Editable"), False)) AndAlso
            Not CBool(If(GetValue(oComponent, "TextOnlyEditable"), False)) AndAlso CType(oComponent, Control).Dock = DockStyle.None
        If bPosition Then
            If asActual(C_DRAWING_POINT) <> asRow(C_DRAWING_POINT) Then lstSet.Add("DRAWING_POINT = " & Q(asActual(C_DRAWING_POINT)))
            If asActual(C_DRAWING_SIZE) <> asRow(C_DRAWING_SIZE) Then lstSet.Add("DRAWING_SIZE = " & Q(asActual(C_DRAWING_SIZE)))
        End If
        ' When nothing changed, no statement is added.
        If lstSet.Count = 0 Then Return
        ' Only the changed columns are set. The WHERE clause uses the key of the stored row, which
        ' equals the walk's key for this control.
        lstSql.Add("UPDATE LANGUAGES SET " & String.Join(", ", lstSet) & ", " & UpdateLogValues() & " WHERE [LANGUAGE] = " & Q(LanguageName) & " AND [CONTROL] = " & Q(asRow(C_CONTROL)))
    End Sub

    Private Shared Function ParsePair(ByVal sPair As String) As Size
        ' For example "12,34" gives Size(12, 34). "12", "12;34", "" or Nothing give Size.Empty.
        Dim asPart() As String = If(sPair, "").Split(","c)
        Dim nX, nY As Integer
        If asPart.Length = 2 AndAlso Integer.TryParse(asPart(0).Trim, nX) AndAlso Integer.TryParse(asPart(1).Trim, nY) Then Return New Size(nX, nY)
        Return Size.Empty
    End Function

    ''' <summary>A font from the stored name, size ("8.25" or "8,25") and lower-case style ("bold, italic").</summary>
    Private Shared Function GetFont(ByVal sName As String, ByVal sSize As String, ByVal sStyle As String) As Font
        Dim nSize As Single
        ' Both "8,25" and "8.25" become 8.25. A blank name, an unreadable size or a size of 0 or
        ' less gives Nothing, and ApplyRow then keeps the present font.
        If String.IsNullOrWhiteSpace(sName) OrElse Not Single.TryParse(If(sSize, "").Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, nSize) OrElse nSize <= 0 Then Return Nothing
        Dim nFontStyle As FontStyle = FontStyle.Regular
        If Not String.IsNullOrWhiteSpace(sStyle) Then
            Try
                nFontStyle = CType([Enum].Parse(GetType(FontStyle), sStyle, True), FontStyle)
            Catch
                ' An unknown style name gives no font at all rather than a regular one.
                Return Nothing
            End Try
        End If
        Try
            Return New Font(sName, nSize, nFontStyle)
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>Reads a property that the control may or may not have (the Controls1 extras).</summary>
    Private Shared Function GetValue(ByVal oComponent As Object, ByVal sProperty As String) As Object
        Dim oProperty As PropertyInfo = FindProperty(oComponent, sProperty)
        ' A missing or write-only property gives Nothing, and callers supply their default with
        ' If(…, default).
        If oProperty Is Nothing OrElse Not oProperty.CanRead Then Return Nothing
        Try
            Return oProperty.GetValue(oComponent, Nothing)
        Catch
            ' Exceptions thrown by the property getter also give Nothing.
            Return Nothing
        End Try
    End Function

    ''' <summary>Sets a property if the control has it; text is converted to an enum where needed.</summary>
    Private Shared Sub SetValue(ByVal oComponent As Object, ByVal sProperty As String, ByVal oValue As Object)
        Dim oProperty As PropertyInfo = FindProperty(oComponent, sProperty)
        If oProperty Is Nothing OrElse Not oProperty.CanWrite Then Return
        Try
            ' Stored enum texts such as "middleleft" are parsed ignoring case. Other values must
            ' already have the property's type.
            If oProperty.PropertyType.IsEnum AndAlso TypeOf oValue Is String Then
                oValue = [Enum].Parse(oProperty.PropertyType, CStr(oValue), True)
            End If
            ' Any failure is swallowed, so a bad stored value leaves the control as it was.
            oProperty.SetValue(oComponent, oValue, Nothing)
        Catch
        End Try
    End Sub

    Private Shared Function FindProperty(ByVal oComponent As Object, ByVal sProperty As String) As PropertyInfo
        If oComponent Is Nothing Then Return Nothing
        Try
            ' GetProperty throws AmbiguousMatchException when more than one public instance
            ' property has this name.
            Return oComponent.GetType.GetProperty(sProperty, BindingFlags.Public Or BindingFlags.Instance)
        Catch ex As AmbiguousMatchException
            ' A Shadows property: take the one of the most derived class.
            Return oComponent.GetType.GetProperties(BindingFlags.Public Or BindingFlags.Instance).FirstOrDefault(Function(p) p.Name = sProperty)
        End Try
    End Function

    ''' <summary>
    ''' Switches the runtime edit mode of all controls: bTextOnly lets the user change texts only,
    ''' otherwise texts and positions.
    ''' </summary>
    Public Sub ControlsChangeEditable(ByVal oControls As Control.ControlCollection, ByVal bEditable As Boolean, ByVal bTextOnly As Boolean)
        If oControls Is Nothing Then Return
        For Each oControl As Control In oControls
            ' Only controls that have these properties are changed. bEditable False turns all
            ' three off.
            SetValue(oControl, "Editable", bEditable)
            ' For example, bEditable True with bTextOnly True gives TextOnlyEditable True and
            ' ReducedEditable False; with bTextOnly False the two swap.
            SetValue(oControl, "TextOnlyEditable", bEditable AndAlso bTextOnly)
            SetValue(oControl, "ReducedEditable", bEditable AndAlso Not bTextOnly)
            ' Only the Controls collections are walked, so tool strip items are not switched.
            ControlsChangeEditable(oControl.Controls, bEditable, bTextOnly)
        Next
    End Sub

#End Region

#Region "Zoom of a form"

    ''' <summary>Scales the form by ZoomFactor; fonts also by the font correction of the language.</summary>
    Private Sub ApplyZoom(ByVal oForm As Control)
        Dim nZoom As Single = ZoomFactor
        Dim nFont As Single = nZoom
        ' With font correction, fonts get 0.9 of the zoom. For example, zoom 1.25 gives fonts
        ' 1.125 and sizes 1.25; zoom 1 gives fonts 0.9 and no size scaling.
        If bDatabase AndAlso GetFontCorrection(LanguageName) <> 0 Then nFont *= FONT_CORRECTION_FACTOR
        If nFont <> 1.0F Then
            ' Fonts set on a control itself are scaled each; the others follow their parent.
            Dim lstOwnFont As New List(Of Control)
            ' The list is collected before any font changes, so each comparison with the parent
            ' uses the fonts as they were.
            CollectOwnFonts(oForm, lstOwnFont)
            For Each oControl As Control In lstOwnFont
                oControl.Font = New Font(oControl.Font.FontFamily, oControl.Font.Size * nFont, oControl.Font.Style)
            Next
        End If
        ' Scale changes locations and sizes but not fonts, which is why the fonts are handled
        ' above.
        If nZoom <> 1.0F Then oForm.Scale(New SizeF(nZoom, nZoom))
    End Sub

    Private Shared Sub CollectOwnFonts(ByVal oControl As Control, ByVal lstOwnFont As List(Of Control))
        ' A control without a parent always counts. A child whose font equals its parent's counts
        ' as inheriting and follows the parent, even if it was set to that same font.
        If oControl.Parent Is Nothing OrElse Not oControl.Font.Equals(oControl.Parent.Font) Then lstOwnFont.Add(oControl)
        For Each oChild As Control In oControl.Controls
            CollectOwnFonts(oChild, lstOwnFont)
        Next
    End Sub

#End Region

#Region "Style"

    ''' <summary>The colours of a style: back, fore, back of input fields, fore of input fields, back of buttons.</summary>
    Private Shared Function GetPalette(ByVal nStyle As ControlStyle) As Color()
        ' ApplyStyle uses the five positions by index: 0 back, 1 fore, 2 input back, 3 input fore,
        ' 4 button back. Standard uses the system colours.
        Select Case nStyle
            Case ControlStyle.Dark
                Return {Color.FromArgb(45, 45, 48), Color.Gainsboro, Color.FromArgb(30, 30, 30), Color.White, Color.FromArgb(63, 63, 70)}
            Case ControlStyle.Pink
                Return {Color.FromArgb(255, 228, 238), Color.Black, Color.White, Color.Black, Color.FromArgb(255, 205, 225)}
            Case Else
                Return {SystemColors.Control, SystemColors.ControlText, SystemColors.Window, SystemColors.WindowText, SystemColors.Control}
        End Select
    End Function

    ''' <summary>True for a colour that belongs to one of the styles (colours set for a purpose stay).</summary>
    Private Shared Function IsStyleColor(ByVal oColor As Color) As Boolean
        Dim nArgb As Integer = oColor.ToArgb
        ' Colours are compared as ARGB values. White, black, WhiteSmoke and Transparent always
        ' count as style colours.
        If nArgb = Color.White.ToArgb OrElse nArgb = Color.Black.ToArgb OrElse nArgb = Color.WhiteSmoke.ToArgb OrElse oColor = Color.Transparent Then Return True
        ' Every style's palette counts, so switching from Dark to Pink also replaces the Dark
        ' colours. A colour outside all palettes, such as a red label, stays.
        For Each nStyle As ControlStyle In [Enum].GetValues(GetType(ControlStyle))
            For Each oStyleColor As Color In GetPalette(nStyle)
                If oStyleColor.ToArgb = nArgb Then Return True
            Next
        Next
        Return False
    End Function

    ''' <summary>Gives the form the colours of Style, when it has another style than nOldStyle.</summary>
    Public Sub FormChangeStyle(ByVal oForm As Control, ByVal nOldStyle As ControlStyle)
        ' Unlike FormChangeLanguage, this also applies Standard, which puts back the system
        ' colours when leaving another style.
        If oForm Is Nothing OrElse nStyle = nOldStyle Then Return
        ApplyStyle(oForm, nStyle)
    End Sub

    ''' <summary>Gives a context menu the colours of Style.</summary>
    Public Sub ChangeStyle(ByVal oMenu As ToolStrip)
        ' Standard is skipped, so a menu that already has style colours keeps them.
        If oMenu Is Nothing OrElse nStyle = ControlStyle.Standard Then Return
        ApplyStyle(oMenu, nStyle)
    End Sub

    Private Sub ApplyStyle(ByVal oControl As Control, ByVal nApplyStyle As ControlStyle)
        Dim aPalette() As Color = GetPalette(nApplyStyle)
        Dim bInput As Boolean = TypeOf oControl Is TextBoxBase OrElse TypeOf oControl Is ComboBox OrElse TypeOf oControl Is ListBox OrElse
            TypeOf oControl Is UpDownBase OrElse TypeOf oControl Is DataGridView OrElse TypeOf oControl Is TreeView OrElse TypeOf oControl Is ListView
        ' Returning here also skips the rich text box's child controls.
        If TypeOf oControl Is RichTextBox AndAlso Not bChangeRtfStyle Then
            Return
        ElseIf TypeOf oControl Is DataGridView Then
            Dim oGrid As DataGridView = CType(oControl, DataGridView)
            ' A grid gets its background and default cell colours, while its BackColor is left
            ' unchanged.
            oGrid.BackgroundColor = aPalette(0)
            oGrid.DefaultCellStyle.BackColor = aPalette(2)
            oGrid.DefaultCellStyle.ForeColor = aPalette(3)
        ElseIf TypeOf oControl Is ToolStrip Then
            ' A tool strip and all its items are recoloured whatever colours they had, without the
            ' IsStyleColor check.
            oControl.BackColor = aPalette(0)
            oControl.ForeColor = aPalette(1)
            For Each oItem As ToolStripItem In CType(oControl, ToolStrip).Items
                StyleItem(oItem, aPalette)
            Next
        Else
            ' Only style colours are replaced. Input fields get the input back colour; buttons
            ' other than check boxes and radio buttons get the button colour; everything else gets
            ' the back colour.
            If IsStyleColor(oControl.BackColor) Then oControl.BackColor = If(bInput, aPalette(2), If(TypeOf oControl Is ButtonBase AndAlso Not TypeOf oControl Is CheckBox AndAlso Not TypeOf oControl Is RadioButton, aPalette(4), aPalette(0)))
            If IsStyleColor(oControl.ForeColor) Then oControl.ForeColor = If(bInput, aPalette(3), aPalette(1))
        End If
        ' Children are styled after their parent, including the child controls of grids and tool
        ' strips.
        For Each oChild As Control In oControl.Controls
            ApplyStyle(oChild, nApplyStyle)
        Next
    End Sub

    Private Shared Sub StyleItem(ByVal oItem As ToolStripItem, ByVal aPalette() As Color)
        oItem.BackColor = aPalette(0)
        oItem.ForeColor = aPalette(1)
        ' Drop-down items are styled recursively through all levels of a menu.
        If TypeOf oItem Is ToolStripDropDownItem Then
            For Each oSubItem As ToolStripItem In CType(oItem, ToolStripDropDownItem).DropDownItems
                StyleItem(oSubItem, aPalette)
            Next
        End If
    End Sub

#End Region

    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not bDisposed Then
            ' Only the replacement cache is held between calls, since every Database object is
            ' opened and disposed within one method.
            If bDisposing Then dicReplacements.Clear()
            bDisposed = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
