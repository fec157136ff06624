' Builds a set of report tables from the source data. CopyData runs a fixed chain of steps that
' fill the tblReport* tables, derive a calendar table and per-block counters, and then stamp
' tblReportInfo. ReportsBaseDB decides where the tables live: either a local SQLite file reached
' through tConnection, or the source SQL Server database itself, from which they are then moved
' into a companion report database. tConnection is assigned only by InitConnection, so
' GetConnection, GetReportInfo, GetMinMaxDate or CreateReportsDatabase must run before CopyData.
' Progress reaches the caller through ReportState and ReportTime, and CancelImport is polled
' between steps and at batch boundaries.
Option Strict Off
Option Explicit On

Imports System.Text

Public Class WadReportsBase

    ''' <summary>
    ''' Carries status text to the caller: step names translated through tLang.CT, a row count after
    ''' each 10000-row batch in CopyToSqlite, and error text shortened to fit. After a completed
    ''' CopyData it is raised with an empty text, once the elapsed time has been sent through
    ''' ReportTime.
    ''' </summary>
    Public Event ReportState(ByVal sender As System.Object, ByVal e As TextEventArgs)
    ''' <summary>
    ''' Raised once per completed CopyData run with tTimer.TimerResultTime, the same text that run
    ''' stores in tblReportInfo.lasttime. A cancelled run never raises it.
    ''' </summary>
    Public Event ReportTime(ByVal sender As System.Object, ByVal e As TextEventArgs)

    ''' <summary>
    ''' Target of the report tables and assigned only inside InitConnection. UpdateConcentration,
    ''' CreateDate, CreateCounts, the report-info queries and the SQLite writes all go through it.
    ''' In SQLITE mode it is pointed at the report file; in SQL_SERVER mode it is assigned from
    ''' tConnectionSource.
    ''' </summary>
    Dim tConnection As DB_Connection

    ''' <summary>
    ''' Source of all copied rows. CopyToSqlite reads from it and CopyToSqlServer executes through
    ''' it. Its nDatabaseTypeIndex picks the SQL dialect of every generated SELECT, independently of
    ''' where the report tables end up.
    ''' </summary>
    Dim tConnectionSource As DB_Connection

    ''' <summary>
    ''' Target kind for the report tables. For a value outside these two members, InitConnection
    ''' returns False and every Copy* step returns False without touching a table.
    ''' </summary>
    Public Enum BaseDB As Integer
        SQLITE = 0
        SQL_SERVER = 1
    End Enum

    ''' <summary>
    ''' Catalog language. It is concatenated unquoted into every LangID filter of the generated SQL,
    ''' so it has to be text that reads as a plain literal there, as the default 2001 does.
    ''' </summary>
    Dim sLanguageId As String
    ''' <summary>
    ''' Selects the case query (CopyReportCaseNorvivex or CopyReportCaseData), whether the
    ''' per-reactid fallbacks in CopyReportReaction are applied, and which fixed pair of SQL Server
    ''' databases CopyData copies between.
    ''' </summary>
    Dim bNorvivex As Boolean

    Public Sub New()

        ' Without a source connection this instance still defaults to the local SQLite target;
        ' tConnectionSource is not assigned here.
        ReportsBaseDB = BaseDB.SQLITE
        sLanguageId = "2001"

        ' The constructors are the only places that reset CancelImport. An instance that was
        ' cancelled therefore stays cancelled, and a later CopyData stops after its first step.
        CancelImport = False

    End Sub


    Public Sub New(ByVal tConnectionSource As DB_Connection, ByVal sLanguageId As String, ByVal bNorvivex As Boolean, ByVal bLocalReport As Boolean)

        Me.tConnectionSource = tConnectionSource
        Me.sLanguageId = sLanguageId
        Me.bNorvivex = bNorvivex

        CancelImport = False

        ' SQL_SERVER mode needs both a SQL Server source and bLocalReport False. A SQL Server
        ' source with bLocalReport True, or a source of any other type, gets a local SQLite report
        ' file instead.
        Select Case tConnectionSource.nDatabaseTypeIndex

            Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                If bLocalReport = False Then
                    ReportsBaseDB = BaseDB.SQL_SERVER
                Else
                    ReportsBaseDB = BaseDB.SQLITE
                End If
            Case Else
                ReportsBaseDB = BaseDB.SQLITE

        End Select

    End Sub

    ''' <summary>
    ''' Points tConnection at the reports database. The SQLite file cynedexrep.db3 goes into
    ''' sErrorLogPath when the source sets one, otherwise into the base directory, and is created
    ''' when missing. On SQL Server the source connection is used, with transactions switched on.
    ''' Returns False only for a ReportsBaseDB value outside the enum.
    ''' </summary>
    Private Function InitConnection() As Boolean

        Dim sDatabase As String

        ' The file path is worked out in both modes but used only in SQLITE mode. A path that is
        ' only whitespace counts as unset and falls back to the base directory.
        If String.IsNullOrWhiteSpace(tConnectionSource.sErrorLogPath) = False Then
            'This is a workaround to handle external listing requests
            sDatabase = System.IO.Path.Combine(tConnectionSource.sErrorLogPath, "cynedexrep.db3")
        Else
            sDatabase = System.IO.Path.Combine(Directorys.GetBaseDirectory(), "cynedexrep.db3")
        End If

        Select Case ReportsBaseDB

            Case BaseDB.SQLITE

                tConnection.sDataSource = sDatabase
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                tConnection.bCreateDatabaseFile = True
                tConnection.bTrustedConnection = False
                tConnection.bLog = False
                tConnection.bTransaction = True

                Return True

            Case BaseDB.SQL_SERVER

                ' Afterwards both connections name the same database. That is why CopyToSqlServer
                ' can write through tConnectionSource while CreateDate, CreateCounts and
                ' UpdateConcentration reach the same tables through tConnection.
                tConnection = tConnectionSource
                tConnection.bTransaction = True

                Return True

            Case Else

                Return False

        End Select

    End Function

    Public Function GetConnection() As DB_Connection

        ' Every call reruns InitConnection, so the returned connection follows the current
        ' ReportsBaseDB. The Boolean result is ignored, so an out-of-range mode returns
        ' tConnection unchanged.
        InitConnection()

        Return tConnection

    End Function

    Public Function GetReportInfo() As String()

        Dim sReportInfo() As String = Nothing

        InitConnection()

        Using dbTable As Database = New Database(tConnection, "tblReportInfo")

            ' tblReportInfo is cleared before CopyData inserts its row, so after a completed run
            ' this reads the single row holding lastrun and lasttime, in that column order.
            dbTable.SqlDataSet("SELECT lastrun, lasttime FROM tblReportInfo")

            ' Only row 0 is read. sReportInfo starts as Nothing and holds whatever GetDataRow
            ' fills in for that row.
            dbTable.GetDataRow(sReportInfo, 0)

        End Using

        Return sReportInfo

    End Function

    Public Function GetMinMaxDate() As Date()

        ' Element 0 receives the earliest date and element 1 the latest. When the query returns no
        ' row at all, both keep the default Date with year 1.
        Dim dArrMinMaxDate(1) As Date
        Dim sArrDate() As String = Nothing

        InitConnection()

        Using dbTable As Database = New Database(tConnection, "tblReportInfo") 'Dummy, only tConnection is used

            ' Each aggregate without GROUP BY yields exactly one row, so the UNION gives two rows,
            ' or one when both pairs are identical, because UNION drops duplicates. The row order
            ' is not fixed, so both rows are merged below instead of one being treated as the case
            ' row.
            dbTable.SqlDataSet("SELECT MIN(dateconsultation), MAX (dateconsultation) FROM tblReportCaseData UNION SELECT MIN(datepatchtest), MAX (datepatchtest) FROM tblReportPatchTest")

            dbTable.GetDataRow(sArrDate, 0)


            ' Example: consultations from 2010-01-05 to 2020-03-01 and patch tests from 2009-12-01
            ' to 2020-03-04 merge to 2009-12-01 and 2020-03-04, whichever row comes first.
            If dbTable.DataRowCount = 2 Then

                dArrMinMaxDate(0) = DateAndTime.String2Date(sArrDate(0))
                dArrMinMaxDate(1) = DateAndTime.String2Date(sArrDate(1))

                dbTable.GetDataRow(sArrDate, 1)

                ' A row of NULLs (an empty table) gives the default Date, which is no earliest date.
                If dArrMinMaxDate(0).Year = 1 OrElse (sArrDate(0) <> "" AndAlso dArrMinMaxDate(0) > DateAndTime.String2Date(sArrDate(0))) Then dArrMinMaxDate(0) = DateAndTime.String2Date(sArrDate(0))
                ' The latest date only moves forward: the second row replaces it only when that
                ' row's maximum is later.
                If dArrMinMaxDate(1) < DateAndTime.String2Date(sArrDate(1)) Then dArrMinMaxDate(1) = DateAndTime.String2Date(sArrDate(1))

            ElseIf dbTable.DataRowCount = 1 Then

                ' A single row means both selects returned the identical pair, for instance when
                ' both tables are empty and each aggregate gives NULLs.
                dArrMinMaxDate(0) = DateAndTime.String2Date(sArrDate(0))
                dArrMinMaxDate(1) = DateAndTime.String2Date(sArrDate(1))

            End If

        End Using

        Return dArrMinMaxDate

    End Function

    Public Function CreateReportsDatabase() As Boolean

        ' In SQL_SERVER mode the report tables are expected to exist already in the source
        ' database, so only the connection is set up and True is returned without running the
        ' schema script.
        If ReportsBaseDB = BaseDB.SQL_SERVER Then

            InitConnection() 'init ReportsBaseDB

            Return True 'use existing database

        End If


        Dim sSql As String

        Dim tArgs As TextEventArgs

        tArgs = New TextEventArgs

        Using tLang As Language = New Language

            tLang.LanguageName = tLang.GetDefaultLanguage

            tArgs.sText = tLang.CT("Erstelle Datenbank") & " " & tConnection.sDataSource

            RaiseEvent ReportState(Me, tArgs)

        End Using

        InitConnection() 'init ReportsBaseDB

        ' The schema script is stored in the assembly resource Reports as Base64 text of
        ' compressed data. It is decoded, decompressed and then run as one script against the
        ' report file.
        sSql = Crypt.DecompressString(Crypt.Base64DecodeBinary(CStr(New System.Resources.ResourceManager("cynedex.Text", Me.GetType().Assembly).GetObject("Reports"))), False)

        Using tdbExecute As Database = New Database(tConnection, "")
            ' True needs all four conditions: no error text from the script, SQLITE mode, and a
            ' report file on a fixed drive formatted NTFS, after which the file is compressed. If
            ' the script succeeds on any other drive, the method still returns False.
            If String.IsNullOrWhiteSpace(tdbExecute.UpdateDatabaseScript(sSql, False)) AndAlso ReportsBaseDB = BaseDB.SQLITE AndAlso Directorys.GetDriveFormat(tConnection.sDataSource) = "NTFS" AndAlso Directorys.GetDriveType(tConnection.sDataSource) = System.IO.DriveType.Fixed Then

                Files.CompressFile(tConnection.sDataSource, True)

                Return True

            End If

        End Using

        Return False

    End Function

    Public Function CopyData() As Boolean

        Dim sAll As String
        Dim sMsg As String

        Dim bCopy As Boolean
        ' bError starts False and is set True by the first failed step. Later successes never
        ' clear it, so the closing message reports a failure in any step of the run.
        Dim bError As Boolean = False
        ' Each step returns True on success, which is why its negation is what feeds bError.
        Dim bLastError As Boolean

        Dim tTimer As xxlTimer

        Dim ttextEventargs As TextEventArgs

        Dim tLang As Language

        ' The timer covers every step up to the tblReportInfo insert. Its text is stored as
        ' lasttime and sent through ReportTime.
        tTimer = New xxlTimer

        tTimer.Start()

        ' Case data is copied first because CreateDate takes its starting day from the minimum
        ' consultation date id, and GetMinMaxDate later reads these dates.
        If bNorvivex Then
            bLastError = CopyReportCaseNorvivex()
        Else
            bLastError = CopyReportCaseData()
        End If

        If bError = False Then bError = Not bLastError

        ' A cancel between steps stops the timer and returns at once. No ReportTime event, no
        ' closing message and no tblReportInfo row follow, and the report tables keep whatever the
        ' finished steps wrote.
        If CancelImport Then
            tTimer.Stop()
            Return False
        End If

        ' The substance copy has to come before UpdateConcentration, which rewrites the
        ' concentration column of the rows copied here.
        bLastError = CopyReportSubstanceData()

        If bError = False Then bError = Not bLastError

        If CancelImport Then
            tTimer.Stop()
            Return False
        End If

        ' UpdateConcentration works through tConnection, so it edits the copied rows in either
        ' mode.
        bLastError = UpdateConcentration()

        If bError = False Then bError = Not bLastError

        If CancelImport Then
            tTimer.Stop()
            Return False
        End If

        ' Patch tests, reactions and readings must all be copied before CreateCounts, whose
        ' queries group and join these tables and the views built on them.
        bLastError = CopyReportPatchTest()

        If bError = False Then bError = Not bLastError

        If CancelImport Then
            tTimer.Stop()
            Return False
        End If

        bLastError = CopyReportReaction()

        If bError = False Then bError = Not bLastError

        If CancelImport Then
            tTimer.Stop()
            Return False
        End If

        bLastError = CopyReportReading()

        If bError = False Then bError = Not bLastError

        If CancelImport Then
            tTimer.Stop()
            Return False
        End If

        ' Rating is the last copy step. Its result feeds bError like the others before the derived
        ' tables are built.
        bLastError = CopyReportRating()

        If bError = False Then bError = Not bLastError

        If CancelImport Then
            tTimer.Stop()
            Return False
        End If

        ' Everything from here on runs inside Try, so the Language object is disposed on every
        ' exit, including an exception from a database call.
        ttextEventargs = New TextEventArgs

        tLang = New Language

        Try

            tLang.LanguageName = tLang.GetDefaultLanguage

            ttextEventargs.sText = tLang.CT("Erstelle Tabelle") & " tblReportDate"

            RaiseEvent ReportState(Me, ttextEventargs)

            ' CreateDate reads the minimum date ids of the copied case and patch-test tables, so
            ' it has to run after both copies.
            bLastError = CreateDate()

            If bError = False Then bError = Not bLastError

            ttextEventargs.sText = tLang.CT("Aktualisiere Zähler")

            RaiseEvent ReportState(Me, ttextEventargs)

            ' CreateCounts overwrites the zero counters written by CopyReportPatchTest and
            ' CopyReportSubstanceData, wherever its grouped queries find a match.
            bLastError = CreateCounts()

            If bError = False Then bError = Not bLastError

            Using dbTable As Database = New Database(tConnection, "tblReportInfo")

                ' tblReportInfo is emptied in both modes before the run's row is inserted below,
                ' so it holds at most one row after a completed run.
                If ReportsBaseDB = BaseDB.SQL_SERVER Then
                    'Need delete in any case
                    dbTable.ExecuteSql("TRUNCATE TABLE tblReportInfo")
                Else
                    'Need delete in any case
                    dbTable.ExecuteSql("DELETE FROM tblReportInfo")

                    'Compress SQLite file
                    ttextEventargs.sText = tLang.CT("Bereinige Datenbank")

                    RaiseEvent ReportState(Me, ttextEventargs)

                    ' The SQLite report file is compacted after all the bulk deletes and inserts
                    ' of the copy steps, with status text sent just before.
                    dbTable.CompactDatabase()
                End If

                ' In SQL Server mode the report tables were built in the working database, because
                ' tConnection is the source connection there. They are now copied into the
                ' companion database with the Report suffix on the same server, and the working
                ' copies are emptied. The database names are fixed and picked by bNorvivex. The
                ' source connection must therefore be on WinAlldatNORVIVEX or WinAlldatAldatra,
                ' and the matching Report database must exist on that server.
                If ReportsBaseDB = BaseDB.SQL_SERVER Then

                    ttextEventargs.sText = tLang.CT("Bereinige Datenbank")

                    RaiseEvent ReportState(Me, ttextEventargs)

                    ' In both branches every target table is emptied with TRUNCATE and then
                    ' DELETE, and the results of these calls are ignored. Only the results of the
                    ' INSERT statements count as errors.
                    If bNorvivex Then

                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportDate")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportInfo")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportRating")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportReaction")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportReading")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEXReport.dbo.tblReportSubstanceData")

                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportDate")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportInfo")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportRating")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportReaction")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportReading")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEXReport.dbo.tblReportSubstanceData")

                        ' Only the case table is copied with an explicit column list. The other
                        ' tables use SELECT *, so their columns have to be in the same order in
                        ' the working and the report database.
                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportCaseData (fallid, ipatid, patname, patfirstname, zipcode, city, street, country, adminid, age, ageclass, birthdate, birthdate_id, sex, dateconsultation, dateconsultation_id, yearconsultation, station, stationname, grouptext, eczema, asthma, rhinoconjunctivitis, diagnosis_1, diagnosis_1_id, localisation_1, diagnosis_2, diagnosis_2_id, localisation_2, test_indication, occupation, occup_caused, active_to, typ) SELECT fallid, ipatid, patname, patfirstname, zipcode, city, street, country, adminid, age, ageclass, birthdate, birthdate_id, sex, dateconsultation, dateconsultation_id, yearconsultation, station, stationname, grouptext, eczema, asthma, rhinoconjunctivitis, diagnosis_1, diagnosis_1_id, localisation_1, diagnosis_2, diagnosis_2_id, localisation_2, test_indication, occupation, occup_caused, active_to, typ FROM WinAlldatNORVIVEX.dbo.tblReportCaseData")
                        ' A non-empty result from ExecuteSql is taken as error text. When it is
                        ' longer than 90 characters, its first 89 are sent through ReportState;
                        ' SleepWithEvents(5) is called and bError is set. Example: a 120-character
                        ' message is shown as characters 0 to 88. Every INSERT in both branches
                        ' follows this pattern.
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportDate SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportDate")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        ' The working tblReportInfo was emptied above and its new row is written
                        ' only later, so this copy carries no rows. The row reaches the report
                        ' database through the second copy after the insert.
                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportInfo SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportInfo")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportPatchTest SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportPatchTest")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportRating SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportRating")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportReaction SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportReaction")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportReading SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportReading")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportSubstanceData SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportSubstanceData")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        ' After the move the working copies are emptied. tblReportInfo is left out
                        ' because it receives the run row below and is copied again after that.
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEX.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEX.dbo.tblReportDate")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEX.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEX.dbo.tblReportRating")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEX.dbo.tblReportReaction")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEX.dbo.tblReportReading")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatNORVIVEX.dbo.tblReportSubstanceData")

                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEX.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEX.dbo.tblReportDate")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEX.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEX.dbo.tblReportRating")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEX.dbo.tblReportReaction")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEX.dbo.tblReportReading")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatNORVIVEX.dbo.tblReportSubstanceData")


                        ' The five statements run in order through ExecuteSqlScript. The context
                        ' switches to the report database, recovery goes to SIMPLE, the data and
                        ' log files are shrunk with a log target of 0, and FULL recovery is
                        ' restored at the end.
                        Dim sArrSql(4) As String

                        sArrSql(0) = "USE WinAlldatNORVIVEXReport"
                        sArrSql(1) = "ALTER DATABASE WinAlldatNORVIVEXReport SET RECOVERY SIMPLE"
                        sArrSql(2) = "DBCC SHRINKDATABASE('WinAlldatNORVIVEXReport')"
                        sArrSql(3) = "DBCC SHRINKFILE ('WinAlldatNORVIVEXReport_log' , 0)"
                        sArrSql(4) = "ALTER DATABASE WinAlldatNORVIVEXReport SET RECOVERY FULL"

                        dbTable.ExecuteSqlScript(sArrSql, False)

                        dbTable.CompactDatabase()

                    Else

                        ' Same sequence as the bNorvivex branch: empty the targets, copy eight
                        ' tables, empty seven working tables, shrink. Only the fixed database pair
                        ' is different.
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportDate")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportInfo")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportRating")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportReaction")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportReading")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatraReport.dbo.tblReportSubstanceData")

                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportDate")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportInfo")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportRating")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportReaction")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportReading")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatraReport.dbo.tblReportSubstanceData")

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportCaseData (fallid, ipatid, patname, patfirstname, zipcode, city, street, country, adminid, age, ageclass, birthdate, birthdate_id, sex, dateconsultation, dateconsultation_id, yearconsultation, station, stationname, grouptext, eczema, asthma, rhinoconjunctivitis, diagnosis_1, diagnosis_1_id, localisation_1, diagnosis_2, diagnosis_2_id, localisation_2, test_indication, occupation, occup_caused, active_to, typ) SELECT fallid, ipatid, patname, patfirstname, zipcode, city, street, country, adminid, age, ageclass, birthdate, birthdate_id, sex, dateconsultation, dateconsultation_id, yearconsultation, station, stationname, grouptext, eczema, asthma, rhinoconjunctivitis, diagnosis_1, diagnosis_1_id, localisation_1, diagnosis_2, diagnosis_2_id, localisation_2, test_indication, occupation, occup_caused, active_to, typ FROM WinAlldatAldatra.dbo.tblReportCaseData")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportDate SELECT * FROM WinAlldatAldatra.dbo.tblReportDate")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportInfo SELECT * FROM WinAlldatAldatra.dbo.tblReportInfo")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportPatchTest SELECT * FROM WinAlldatAldatra.dbo.tblReportPatchTest")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportRating SELECT * FROM WinAlldatAldatra.dbo.tblReportRating")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportReaction SELECT * FROM WinAlldatAldatra.dbo.tblReportReaction")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportReading SELECT * FROM WinAlldatAldatra.dbo.tblReportReading")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        sAll = dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportSubstanceData SELECT * FROM WinAlldatAldatra.dbo.tblReportSubstanceData")
                        If String.IsNullOrWhiteSpace(sAll) = False Then
                            ttextEventargs = New TextEventArgs

                            If sAll.Length > 90 Then
                                ttextEventargs.sText = sAll.Substring(0, 89)
                            Else
                                ttextEventargs.sText = sAll
                            End If

                            RaiseEvent ReportState(Me, ttextEventargs)

                            Functions.SleepWithEvents(5)

                            bError = True
                        End If

                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatra.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatra.dbo.tblReportDate")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatra.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatra.dbo.tblReportRating")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatra.dbo.tblReportReaction")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatra.dbo.tblReportReading")
                        dbTable.ExecuteSql("TRUNCATE TABLE WinAlldatAldatra.dbo.tblReportSubstanceData")

                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatra.dbo.tblReportCaseData")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatra.dbo.tblReportDate")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatra.dbo.tblReportPatchTest")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatra.dbo.tblReportRating")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatra.dbo.tblReportReaction")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatra.dbo.tblReportReading")
                        dbTable.ExecuteSql("DELETE FROM WinAlldatAldatra.dbo.tblReportSubstanceData")

                        Dim sArrSql(4) As String

                        sArrSql(0) = "USE WinAlldatAldatraReport"
                        sArrSql(1) = "ALTER DATABASE WinAlldatAldatraReport SET RECOVERY SIMPLE"
                        sArrSql(2) = "DBCC SHRINKDATABASE('WinAlldatAldatraReport')"
                        sArrSql(3) = "DBCC SHRINKFILE ('WinAlldatAldatraReport_log' , 0)"
                        sArrSql(4) = "ALTER DATABASE WinAlldatAldatraReport SET RECOVERY FULL"

                        dbTable.ExecuteSqlScript(sArrSql, False)

                        dbTable.CompactDatabase()

                    End If

                End If

                ' The timer stops before the insert, so the stored duration covers all copy and
                ' build steps but not the insert or the report-database copy that follows.
                tTimer.Stop()

                'Need insert in any case
                dbTable.Insert("lastrun, lasttime", "'" & DateAndTime.Date2String(Date.Now) & "','" & tTimer.TimerResultTime & "'", False)

                ' Second copy of tblReportInfo into the report database, made after the insert
                ' above so it carries the new row. The ElseIf branch does the same for the Aldatra
                ' databases.
                If bNorvivex AndAlso ReportsBaseDB = BaseDB.SQL_SERVER Then
                    dbTable.ExecuteSql("INSERT INTO WinAlldatNORVIVEXReport.dbo.tblReportInfo SELECT * FROM WinAlldatNORVIVEX.dbo.tblReportInfo")
                ElseIf ReportsBaseDB = BaseDB.SQL_SERVER AndAlso ReportsBaseDB = BaseDB.SQL_SERVER Then
                    dbTable.ExecuteSql("INSERT INTO WinAlldatAldatraReport.dbo.tblReportInfo SELECT * FROM WinAlldatAldatra.dbo.tblReportInfo")
                End If

            End Using

            ' ReportTime is raised only on this path, after a run that reached the end without a
            ' cancel.
            ttextEventargs = New TextEventArgs
            ttextEventargs.sText = tTimer.TimerResultTime

            RaiseEvent ReportTime(Me, ttextEventargs)

            ttextEventargs = New TextEventArgs
            ttextEventargs.sText = ""

            RaiseEvent ReportState(Me, ttextEventargs)

            ' bError is the only signal of success or failure. It decides which message box is
            ' shown, and neither message changes the return value.
            If bError = True Then

                MessageBox.Show(tLang.CT("Während der Datenaufbereitung ist ein Fehler aufgetreten!"), tLang.CT("Berichte und Listen"), MessageBoxButtons.OK, MessageBoxIcon.Error)

            Else

                MessageBox.Show(tLang.CT("Datenaufbereitung abgeschlossen!"), tLang.CT("Berichte und Listen"), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Finally

            If tLang IsNot Nothing Then tLang.Dispose()

        End Try

        ' Every path of CopyData returns False, including a completed run. The outcome reaches the
        ' user only through the message box shown above.
        Return False

    End Function

    ''' <summary>
    ''' Copies the rows of sSql from the source into sTableName on tConnection. All rows are read
    ''' into dbRead, each becomes one INSERT built by dbWrite.Insert, and the INSERTs run as scripts
    ''' in batches; sUpdateSql runs afterwards as a follow-up. Returns True only when no read, batch
    ''' or follow-up returned error text, and False on cancel.
    ''' </summary>
    Private Function CopyToSqlite(ByVal sTableName As String, ByVal sColumns As String, ByVal sSql As String, ByVal sUpdateSql As String) As Boolean

        Dim sErr As String = ""
        Dim sInsert As String = ""
        Dim sAll As String = ""

        Dim sbAll As StringBuilder

        ' Batch size: a batch is flushed whenever the row index is a positive multiple of nSplit.
        Dim nSplit As Integer = 10000

        Dim tArgs As TextEventArgs

        Using dbRead As Database = New Database(tConnectionSource, sTableName)

            Using dbWrite As Database = New Database(tConnection, sTableName)

                sbAll = New StringBuilder


                tArgs = New TextEventArgs

                Using tLang As Language = New Language

                    tLang.LanguageName = tLang.GetDefaultLanguage

                    tArgs.sText = tLang.CT("Lade Daten für Tabelle") & " " & sTableName

                    RaiseEvent ReportState(Me, tArgs)

                    ' The whole result set is loaded before writing starts. A read error is
                    ' appended to sErr and turns the result False, while the script with the
                    ' DELETE still runs at the end.
                    sErr &= dbRead.SqlDataSet(sSql)

                    ' journal_mode OFF makes SQLite skip its rollback journal for the script.
                    ' Every batch starts with this statement, because each batch is executed as a
                    ' separate script.
                    sbAll.AppendLine("PRAGMA journal_mode = OFF;")

                    ' Only the first batch carries the DELETE, so later batches add to the rows
                    ' that are already written.
                    sbAll.AppendLine("DELETE FROM " & sTableName & ";")

                    tArgs.sText = tLang.CT("Erstelle Tabelle") & " " & sTableName

                    RaiseEvent ReportState(Me, tArgs)

                    For i As Integer = 0 To dbRead.DataRowCount - 1

                        ' The row values come back formatted for SQLite and go to Insert with
                        ' sColumns. Values are therefore matched to columns by position, so the
                        ' SELECT of each caller must list its columns in the order of sColumns.
                        dbRead.GetDataRow(sInsert, i, Database.eDatabaseType.DB_SQLITE)

                        sbAll.Append(dbWrite.Insert(sColumns, sInsert, True))

                        sbAll.AppendLine(";")

                        ' Example with 25000 rows: flushes happen at i = 10000, covering rows 0 to
                        ' 10000 (10001 rows), and at i = 20000 (10000 rows). The final write after
                        ' the loop covers rows 20001 to 24999.
                        If i Mod nSplit = 0 AndAlso i > 0 Then

                            sErr &= dbWrite.UpdateDatabaseScriptFast2(sbAll.ToString, False)

                            sbAll = Nothing
                            sbAll = New StringBuilder

                            sbAll.AppendLine("PRAGMA journal_mode = OFF;")

                            tArgs = New TextEventArgs
                            tArgs.sText = tLang.CT("Erstelle Tabelle") & " " & sTableName & " " & i & " " & tLang.CT("Zeilen")

                            RaiseEvent ReportState(Me, tArgs)

                            ' Cancel is checked only right after a flush, so a table with 10000
                            ' rows or fewer cannot be interrupted. Rows already flushed stay in
                            ' the table.
                            If CancelImport Then
                                Return False
                            End If

                        End If

                    Next

                    ' Writes the last partial batch. With at most 10000 rows this is the only
                    ' write and carries the DELETE together with every INSERT.
                    sErr &= dbWrite.UpdateDatabaseScriptFast2(sbAll.ToString, False)

                    ' The follow-up script of the caller, such as the '-' placeholders and
                    ' trimming, runs only when it isn't blank; CopyReportRating passes none.
                    If String.IsNullOrWhiteSpace(sUpdateSql) = False Then

                        tArgs = New TextEventArgs

                        tArgs.sText = tLang.CT("Aktualisiere Tabelle") & " " & sTableName

                        RaiseEvent ReportState(Me, tArgs)

                        sErr &= dbWrite.UpdateDatabaseScriptFast2("PRAGMA journal_mode = OFF; " & sUpdateSql, False)

                    End If

                End Using

                sbAll = Nothing

                If String.IsNullOrWhiteSpace(sErr) Then

                    Return True

                Else

                    tArgs = New TextEventArgs

                    ' Error text is shown as the table name, a colon and the message, and the
                    ' message is cut to 79 characters when longer than 80. SleepWithEvents(5) is
                    ' called before the method falls through to return False.
                    If sErr.Length > 80 Then
                        tArgs.sText = sTableName & ": " & sErr.Substring(0, 79)
                    Else
                        tArgs.sText = sTableName & ": " & sErr
                    End If

                    RaiseEvent ReportState(Me, tArgs)

                    Functions.SleepWithEvents(5)

                End If

            End Using

        End Using

        Return False

    End Function

    ''' <summary>
    ''' Fills sTableName on the source server with a single statement: truncate, then INSERT INTO
    ''' with the caller's SELECT, followed by sUpdateSql. There is no column list, so the SELECT has
    ''' to yield the table's columns in table order; sColumns isn't used in this path.
    ''' </summary>
    Private Function CopyToSqlServer(ByVal sTableName As String, ByVal sSql As String, ByVal sUpdateSql As String) As Boolean

        Dim sErr As String = ""

        Dim tArgs As TextEventArgs

        ' Example: for tblReportRating this yields the TRUNCATE statement, a newline, and INSERT
        ' INTO tblReportRating followed by the SELECT DISTINCT built in CopyReportRating.
        sSql = "TRUNCATE TABLE " & sTableName & ";" & Environment.NewLine & "INSERT INTO " & sTableName & " " & sSql

        tArgs = New TextEventArgs

        Using dbWrite As Database = New Database(tConnectionSource, sTableName)

            Using tLang As Language = New Language

                tLang.LanguageName = tLang.GetDefaultLanguage

                tArgs.sText = tLang.CT("Erstelle Tabelle") & " " & sTableName

                RaiseEvent ReportState(Me, tArgs)

                ' Unlike CopyToSqlite there is no batching and no CancelImport check here. A
                ' cancel takes effect only in CopyData after this returns.
                sErr &= dbWrite.ExecuteSql(sSql)

                If String.IsNullOrWhiteSpace(sUpdateSql) = False Then

                    tArgs = New TextEventArgs

                    tArgs.sText = tLang.CT("Aktualisiere Tabelle") & " " & sTableName

                    RaiseEvent ReportState(Me, tArgs)

                    sErr &= dbWrite.UpdateDatabaseScriptFast2(sUpdateSql, False)

                End If

            End Using

        End Using

        ' Errors from the insert and from the follow-up script are collected together, so a
        ' failure in either is reported under the table name.
        If String.IsNullOrWhiteSpace(sErr) Then
            Return True
        Else
            tArgs = New TextEventArgs

            If sErr.Length > 80 Then
                tArgs.sText = sTableName & ": " & sErr.Substring(0, 79)
            Else
                tArgs.sText = sTableName & ": " & sErr
            End If

            RaiseEvent ReportState(Me, tArgs)

            Functions.SleepWithEvents(5)

            Return False

        End If

    End Function

    ''' <summary>
    ''' Replaces tblReportSubstanceData.concentration with the text WadFunctions.GetConcentration
    ''' gives for each concentration_id. It does this in one UPDATE whose CASE has one WHEN per
    ''' distinct id present. It runs through tConnection, so it works on the report tables in either
    ''' mode, and returns True only when the read and the update returned no error text.
    ''' </summary>
    Private Function UpdateConcentration() As Boolean

        Dim sErr As String
        Dim sAll As String = ""
        Dim sArr() As String = Nothing
        Dim sbAll As StringBuilder

        sbAll = New StringBuilder

        sbAll.AppendLine("UPDATE tblReportSubstanceData SET concentration = CASE concentration_id ")

        Using dbRead As Database = New Database(tConnection, "tblReportSubstanceData")

            ' CopyReportSubstanceData keeps only rows whose concentration is not NULL, so each
            ' distinct id read here is an actual value.
            sAll &= dbRead.SqlDataSet("SELECT DISTINCT concentration_id FROM tblReportSubstanceData ORDER BY concentration_id;")

            For i As Integer = 0 To dbRead.DataRowCount - 1

                dbRead.GetDataRow(sArr, i)

                ' Ids are written exactly as read. Example: ids 5 and 12 give WHEN 5 THEN and WHEN
                ' 12 THEN, each followed by the GetConcentration text in single quotes.
                sbAll.AppendLine("WHEN " & sArr(0) & " THEN '" & WadFunctions.GetConcentration(sArr(0), "") & "'")

            Next

            ' ELSE '-' covers any row whose concentration_id is not in the distinct list read
            ' above. A CASE needs one WHEN at least: with no substance rows there is nothing to rewrite.
            sbAll.AppendLine("ELSE '-' END; ")

            If dbRead.DataRowCount > 0 Then sAll &= dbRead.UpdateDatabaseScriptFast2(sbAll.ToString, False)

        End Using

        ' Error text from the read or from the update makes the result False.
        If String.IsNullOrWhiteSpace(sAll) Then

            Return True

        Else
            Return False

        End If

    End Function


    ''' <summary>
    ''' Copies tblReading into tblReportReading together with the text of its reading time. It adds
    ''' string keys shared with tblReportReaction, and NULL timeid and rtime values become '-'.
    ''' </summary>
    Private Function CopyReportReading() As Boolean

        Dim sSelectAll As String = ""
        Dim sUpdateAll As String = ""

        Dim sColumns As String = "case_block_id, case_block_time_id, block_time_id, fallid, blockid, timeid, rtime "
        Dim sTableName As String = "tblReportReading"

        ' The three branches build the same keys in the dialect of the source: CAST with + on SQL
        ' Server, || on SQLite, & for any other type. Example: fallid 17 and blockid 3 give
        ' case_block_id '17-3'. The two time keys append timeid directly, with no separator, to
        ' '17-3' and to '3'.
        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            sSelectAll &= "SELECT CAST(tblReading.fallid AS VARCHAR) + CAST('-' AS VARCHAR) + CAST(tblReading.blockid AS VARCHAR)  AS case_block_id, "
            sSelectAll &= "CAST(tblReading.fallid AS VARCHAR) + CAST('-' AS VARCHAR) + CAST(tblReading.blockid AS VARCHAR) + tblReading.timeid AS case_block_time_id, "
            sSelectAll &= "CAST(tblReading.blockid AS VARCHAR) + tblReading.timeid AS block_time_id, "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            sSelectAll &= "SELECT tblReading.fallid || '-' || tblReading.blockid AS case_block_id, tblReading.fallid || '-' || tblReading.blockid || tblReading.timeid AS case_block_time_id, "
            sSelectAll &= "tblReading.blockid || tblReading.timeid AS block_time_id, "

        Else

            sSelectAll &= "SELECT tblReading.fallid & '-' & tblReading.blockid AS case_block_id, tblReading.fallid & '-' & tblReading.blockid & tblReading.timeid AS case_block_time_id, "
            sSelectAll &= "tblReading.blockid & tblReading.timeid AS block_time_id, "

        End If

        sSelectAll &= "tblReading.fallid, tblReading.blockid, tblReading.timeid, tblTimeCat.time AS rtime "
        ' The LangID condition sits in the ON clause, so a reading without time text in that
        ' language is kept with rtime NULL, which the update then turns into '-'.
        sSelectAll &= "FROM tblReading LEFT JOIN tblTimeCat ON (tblReading.timeid = tblTimeCat.timeid AND tblTimeCat.LangID = " & sLanguageId & "); "

        sUpdateAll &= "UPDATE tblReportReading SET timeid = COALESCE(timeid , '-'), rtime = COALESCE(rtime, '-'); "

        ' The copy path depends only on the target. The SELECT dialect above depends only on the
        ' source.
        Select Case ReportsBaseDB

            Case BaseDB.SQLITE
                Return CopyToSqlite(sTableName, sColumns, sSelectAll, sUpdateAll)

            Case BaseDB.SQL_SERVER
                Return CopyToSqlServer(sTableName, sSelectAll, sUpdateAll)

            Case Else
                Return False

        End Select

    End Function

    ''' <summary>
    ''' Copies tblPatchTest with a case_block_id key and a yyyymmdd date id. substance_count,
    ''' nt_count and positive_count start at 0 and are filled in by CreateCounts, so no follow-up
    ''' script is needed.
    ''' </summary>
    Private Function CopyReportPatchTest() As Boolean

        Dim sSelectAll As String = ""
        Dim sUpdateAll As String = ""

        Dim sColumns As String = "case_block_id, fallid, blockid, datepatchtest, datepatchtest_id, substance_count, nt_count, positive_count "
        Dim sTableName As String = "tblReportPatchTest"

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            sSelectAll &= "SELECT CAST(fallid AS VARCHAR) + CAST('-' AS VARCHAR)  + CAST(blockid AS VARCHAR) AS case_block_id, "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            sSelectAll &= "SELECT fallid || '-' || blockid  AS case_block_id, "

        Else

            sSelectAll &= "SELECT fallid & '-' & blockid  AS case_block_id, "

        End If

        sSelectAll &= "fallid, blockid, datepatchtest, "

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            ' Example: a test on 2021-03-07 gives 2021*10000 + 3*100 + 7 = 20210307 on SQL Server,
            ' and the text 20210307 from strftime on SQLite. CreateDate reads the minimum of this
            ' column and compares it with the case minimum through Convert.ToInt32.
            sSelectAll &= "DATEPART(YEAR, datepatchtest) * 10000 + DATEPART(MONTH, datepatchtest) * 100 + DATEPART (DAY, datepatchtest) AS datepatchtest_id, 0 AS substance_count, 0 AS nt_count, 0 AS positive_count FROM tblPatchTest; "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            sSelectAll &= "strftime('%Y%m%d',tblPatchTest.datepatchtest) AS datepatchtest_id, 0 AS substance_count, 0 AS nt_count, 0 AS positive_count FROM tblPatchTest; "

        Else

            sSelectAll &= "FORMAT(tblPatchTest.datepatchtest, ""yyyymmdd"") AS datepatchtest_id, 0 AS substance_count, 0 AS nt_count, 0 AS positive_count FROM tblPatchTest; "

        End If

        Select Case ReportsBaseDB

            Case BaseDB.SQLITE
                Return CopyToSqlite(sTableName, sColumns, sSelectAll, sUpdateAll)

            Case BaseDB.SQL_SERVER
                Return CopyToSqlServer(sTableName, sSelectAll, sUpdateAll)

            Case Else
                Return False

        End Select

    End Function


    ''' <summary>
    ''' Case rows for non-NORVIVEX mode, from tblCaseALDATRA joined to tblPatient and the occupation
    ''' history. Catalog texts come from tblSelectionCat subqueries by catid, stored code and
    ''' sLanguageId. A code without text gives NULL, which the follow-up script turns into '-'.
    ''' </summary>
    Private Function CopyReportCaseData() As Boolean

        ' sSelectAll holds the shared column part and is used twice. sUpdateAll receives the full
        ' SELECT that is copied, and sDeleteAll is the follow-up script run on the copied rows.
        Dim sSelectAll As String = ""
        Dim sUpdateAll As String = ""
        Dim sDeleteAll As String = ""

        Dim sColumns As String = "fallid, ipatid, patname, patfirstname, zipcode, city, street, country, adminid, age, ageclass, birthdate, birthdate_id, sex, dateconsultation, dateconsultation_id, yearconsultation, station, stationname, grouptext, eczema, asthma, rhinoconjunctivitis, diagnosis_1, diagnosis_1_id, localisation_1, diagnosis_2, diagnosis_2_id, localisation_2, test_indication, occupation, occup_caused, active_to, typ "
        Dim sTableName As String = "tblReportCaseData"

        ' DISTINCT drops rows that match in every column. Rows of one fallid that differ in
        ' occupation remain, and the delete passes in sDeleteAll reduce them.
        sSelectAll &= "SELECT DISTINCT fallid, tblPatient.ipatid, tblPatient.patname, tblPatient.patfirstname, tblPatient.zipcode, tblPatient.city, tblPatient.street,tblPatient.country, tblPatient.adminid, "

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            ' The age subtracts 1 when the birthday in the consultation year hasn't been reached.
            ' Example: born 1980-06-15, seen 2020-03-01: DATEDIFF gives 40, 2020-06-15 is after
            ' the visit, so age is 39. ageclass is (39 / 10) * 10 = 30 with integer division.
            sSelectAll &= "DATEDIFF(year, tblPatient.birthdate, dateconsultation) - (CASE WHEN DATEADD(year, DATEDIFF(year, tblPatient.birthdate, dateconsultation), tblPatient.birthdate) > dateconsultation THEN 1 ELSE 0 END) AS age, "
            sSelectAll &= "((DATEDIFF(year, tblPatient.birthdate, dateconsultation) - (CASE WHEN DATEADD(year, DATEDIFF(year, tblPatient.birthdate, dateconsultation), tblPatient.birthdate) > dateconsultation THEN 1 ELSE 0 END) )/ 10) * 10 AS ageclass, "
            sSelectAll &= "tblPatient.birthdate, DATEPART(YEAR, tblPatient.birthdate) * 10000 + DATEPART(MONTH, tblPatient.birthdate) * 100 + DATEPART (DAY, tblPatient.birthdate) AS birthdate_id, tblPatient.sex, dateconsultation, "
            sSelectAll &= "DATEPART(YEAR, dateconsultation) * 10000 + DATEPART(MONTH, dateconsultation) * 100 + DATEPART (DAY, dateconsultation) AS dateconsultation_id, DATEPART(YEAR, dateconsultation) AS yearconsultation, "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            ' Same rule for SQLite, comparing the month-day part of yyyymmdd as text. Example:
            ' '0301' < '0615' is true and counts as 1, so 2020 - 1980 - 1 = 39. ageclass is 39 -
            ' (39 % 10) = 30.
            sSelectAll &= "(strftime('%Y',dateconsultation) - strftime('%Y',tblPatient.birthdate)) - (substr(strftime('%Y%m%d',dateconsultation),5) < substr(strftime('%Y%m%d',tblPatient.birthdate),5)) AS age, "
            sSelectAll &= "((strftime('%Y',dateconsultation) - strftime('%Y',tblPatient.birthdate)) - (substr(strftime('%Y%m%d',dateconsultation),5) < substr(strftime('%Y%m%d',tblPatient.birthdate),5))) - "
            sSelectAll &= "(((strftime('%Y',dateconsultation) - strftime('%Y',tblPatient.birthdate)) - (substr(strftime('%Y%m%d',dateconsultation),5) < substr(strftime('%Y%m%d',tblPatient.birthdate),5))) % 10) AS ageclass, "
            sSelectAll &= "tblPatient.birthdate, strftime('%Y%m%d',tblPatient.birthdate) AS birthdate_id, tblPatient.sex, dateconsultation, strftime('%Y%m%d',dateconsultation) AS dateconsultation_id, strftime('%Y',dateconsultation) AS yearconsultation, "


        Else

            sSelectAll &= "(YEAR(dateconsultation) - YEAR(tblPatient.birthdate)) + (RIGHT(FORMAT(dateconsultation, ""yyyy-mm-dd""),5) < RIGHT(FORMAT(tblPatient.birthdate, ""yyyy-mm-dd""),5)) AS age, "
            sSelectAll &= "INT (((YEAR(dateconsultation) - YEAR(tblPatient.birthdate)) + (RIGHT(FORMAT(dateconsultation, ""yyyy-mm-dd""),5) < RIGHT(FORMAT(tblPatient.birthdate, ""yyyy-mm-dd""),5))) / 10) * 10 AS ageclass,  "
            sSelectAll &= "tblPatient.birthdate, FORMAT(tblPatient.birthdate, ""yyyymmdd"") AS birthdate_id, tblPatient.sex, dateconsultation, FORMAT(dateconsultation, ""yyyymmdd"") AS dateconsultation_id, FORMAT(dateconsultation, ""yyyy"") AS yearconsultation, "

        End If

        ' Station name and group text come from the active station catalog entry in sLanguageId. A
        ' station without such an entry gets NULL, which the follow-up script turns into '-'.
        sSelectAll &= "tblCaseALDATRA.station, (SELECT station_def FROM tblStationCat WHERE activeflag <> 0 AND LangID = " & sLanguageId & " AND tblStationCat.station = tblCaseALDATRA.station) AS stationname, (SELECT grouptext FROM tblStationCat WHERE activeflag <> 0 AND LangID = " & sLanguageId & " AND tblStationCat.station = tblCaseALDATRA.station) AS grouptext, "

        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 104 AND catvalue = eczema) AS eczema, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 104 AND catvalue = asthma) AS asthma, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 104 AND catvalue = rhinoconjunctivitis) AS rhinoconjunctivitis, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 12 AND catvalue = diagid_a1) AS diagnosis_1, diagid_a1 AS diagnosis_1_id, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 16 AND catvalue = loc_diag_1_id) AS localisation_1, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 12 AND catvalue = diagid_a2) AS diagnosis_2, diagid_a2 AS diagnosis_2_id,"
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 16 AND catvalue = loc_diag_2_id) AS localisation_2, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 14 AND catvalue = indication) AS indication, "

        ' First half of the UNION: one row per occupation-history entry with occupid <> 0, so a
        ' case can appear once per such occupation.
        sUpdateAll &= sSelectAll

        sUpdateAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 17 AND catvalue = occupid) AS occupation, "
        sUpdateAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 104 AND catvalue = occup_caused) AS occup_caused, active_to, typ  "
        sUpdateAll &= "FROM ((tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid)) LEFT JOIN tblOccupatHist ON (tblCaseALDATRA.ipatid = tblOccupatHist.ipatid)) "
        ' Cases whose ipatid has no tblPatient row are dropped in both halves by the IS NOT NULL
        ' condition.
        sUpdateAll &= "WHERE occupid <> 0 AND tblPatient.ipatid IS NOT NULL "

        ' UNION also removes rows that are identical across the two halves.
        sUpdateAll &= "UNION "

        ' Second half: cases that have no occupation-history row with occupid <> 0, filled with
        ' '-' for occupation and active_to.
        sUpdateAll &= sSelectAll

        sUpdateAll &= "'-' AS occupation, "
        sUpdateAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 104 AND catvalue = occup_caused) AS occup_caused, '-' AS active_to, typ "
        sUpdateAll &= "FROM tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid) "
        sUpdateAll &= "WHERE fallid NOT IN (SELECT fallid FROM (( tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid)) "
        sUpdateAll &= "LEFT JOIN tblOccupatHist ON (tblCaseALDATRA.ipatid = tblOccupatHist.ipatid)) "
        sUpdateAll &= "WHERE occupid <> 0) AND tblPatient.ipatid IS NOT NULL; "

        ' Each statement removes, for every fallid that still occurs more than once, the row with
        ' the largest rowid. The seven passes bring a fallid with up to eight rows down to its row
        ' with the smallest rowid. Example: a case with three occupation rows loses one row in
        ' each of the first two passes.
        sDeleteAll &= "DELETE FROM tblReportCaseData WHERE rowid IN (SELECT MAX (rowid) FROM tblReportCaseData fallid GROUP BY fallid HAVING  "
        sDeleteAll &= "fallid IN (SELECT fallid  FROM tblReportCaseData GROUP BY fallid HAVING COUNT(fallid)  > 1)); "

        sDeleteAll &= "DELETE FROM tblReportCaseData WHERE rowid IN (SELECT MAX (rowid) FROM tblReportCaseData fallid GROUP BY fallid HAVING  "
        sDeleteAll &= "fallid IN (SELECT fallid  FROM tblReportCaseData GROUP BY fallid HAVING COUNT(fallid)  > 1)); "

        sDeleteAll &= "DELETE FROM tblReportCaseData WHERE rowid IN (SELECT MAX (rowid) FROM tblReportCaseData fallid GROUP BY fallid HAVING  "
        sDeleteAll &= "fallid IN (SELECT fallid  FROM tblReportCaseData GROUP BY fallid HAVING COUNT(fallid)  > 1)); "

        sDeleteAll &= "DELETE FROM tblReportCaseData WHERE rowid IN (SELECT MAX (rowid) FROM tblReportCaseData fallid GROUP BY fallid HAVING  "
        sDeleteAll &= "fallid IN (SELECT fallid  FROM tblReportCaseData GROUP BY fallid HAVING COUNT(fallid)  > 1)); "

        sDeleteAll &= "DELETE FROM tblReportCaseData WHERE rowid IN (SELECT MAX (rowid) FROM tblReportCaseData fallid GROUP BY fallid HAVING  "
        sDeleteAll &= "fallid IN (SELECT fallid  FROM tblReportCaseData GROUP BY fallid HAVING COUNT(fallid)  > 1)); "

        sDeleteAll &= "DELETE FROM tblReportCaseData WHERE rowid IN (SELECT MAX (rowid) FROM tblReportCaseData fallid GROUP BY fallid HAVING  "
        sDeleteAll &= "fallid IN (SELECT fallid  FROM tblReportCaseData GROUP BY fallid HAVING COUNT(fallid)  > 1)); "

        sDeleteAll &= "DELETE FROM tblReportCaseData WHERE rowid IN (SELECT MAX (rowid) FROM tblReportCaseData fallid GROUP BY fallid HAVING  "
        sDeleteAll &= "fallid IN (SELECT fallid  FROM tblReportCaseData GROUP BY fallid HAVING COUNT(fallid)  > 1)); "

        ' Negative ages are marked with -1 before the CASE below turns every value other than 0,
        ' 10, …, 90 into '-'. Without this mark, age -1 in the SQLite formula gives -1 - (-1 % 10)
        ' = 0, which would be labelled '00-09'.
        sDeleteAll &= "UPDATE tblReportCaseData SET ageclass = -1 WHERE age < 0; "
        sDeleteAll &= "UPDATE tblReportCaseData SET country = '-' WHERE country = ''; "

        sDeleteAll &= "UPDATE tblReportCaseData SET eczema = '-' WHERE eczema = ''; "
        sDeleteAll &= "UPDATE tblReportCaseData SET asthma = '-' WHERE asthma = ''; "
        sDeleteAll &= "UPDATE tblReportCaseData SET station = '-' WHERE station = ''; "
        sDeleteAll &= "UPDATE tblReportCaseData SET stationname = '-' WHERE stationname = ''; "
        ' Empty strings are replaced first and NULLs in the COALESCE pass after, so a field ends
        ' as '-' in both cases. For typ, the value '0' is treated like an empty one.
        sDeleteAll &= "UPDATE tblReportCaseData SET typ = '-' WHERE typ = '0'; "

        sDeleteAll &= "UPDATE tblReportCaseData SET rhinoconjunctivitis = '-' WHERE rhinoconjunctivitis = ''; "
        sDeleteAll &= "UPDATE tblReportCaseData SET test_indication = '-' WHERE test_indication = ''; "
        sDeleteAll &= "UPDATE tblReportCaseData SET occupation = '-' WHERE occupation = ''; "
        sDeleteAll &= "UPDATE tblReportCaseData SET occup_caused = '-' WHERE occup_caused = ''; "
        sDeleteAll &= "UPDATE tblReportCaseData SET grouptext = '-' WHERE grouptext = ''; "

        sDeleteAll &= "UPDATE tblReportCaseData SET patname = COALESCE(patname, '-'), patfirstname = COALESCE(patfirstname, '-'), zipcode = COALESCE(zipcode, '-'), "
        sDeleteAll &= "city = COALESCE(city, '-'), street = COALESCE(street, '-'), country = COALESCE(country, '-'), adminid = COALESCE(adminid, '-'), "
        ' ageclass changes from a number to a label here: 30 becomes '30-39', 90 becomes '90+',
        ' and 100 or the -1 mark become '-'.
        sDeleteAll &= "ageclass = CASE ageclass WHEN 0 THEN '00-09' WHEN 10 THEN '10-19' WHEN 20 THEN '20-29' WHEN 30 THEN '30-39' WHEN 40 THEN '40-49' WHEN 50 THEN '50-59' "
        sDeleteAll &= "WHEN 60 THEN '60-69' WHEN 70 THEN '70-79' WHEN 80 THEN '80-89' WHEN 90 THEN '90+' ELSE '-' END,  sex = COALESCE(sex, '-'), eczema = COALESCE(eczema, '-'), "
        sDeleteAll &= "asthma = COALESCE(asthma, '-'), rhinoconjunctivitis = COALESCE(rhinoconjunctivitis, '-'), diagnosis_1 = COALESCE(diagnosis_1, '-'), "
        sDeleteAll &= "localisation_1 = COALESCE(localisation_1, '-'), diagnosis_2 = COALESCE(diagnosis_2, '-'), localisation_2 = COALESCE(localisation_2, '-'), "
        sDeleteAll &= "test_indication = COALESCE(test_indication, '-'), occupation = COALESCE(occupation, '-'), occup_caused = COALESCE(occup_caused, '-'), active_to = COALESCE(active_to , '-'), "
        sDeleteAll &= "station = COALESCE(station, '-'), stationname = COALESCE(stationname, '-'), typ = COALESCE(typ, '-'), grouptext = COALESCE(grouptext, '-'); "

        ' SQL Server targets get RTRIM and remove only trailing blanks; all other targets get
        ' TRIM. Both run after COALESCE, so no value is NULL at this point.
        If ReportsBaseDB = BaseDB.SQL_SERVER Then
            sDeleteAll &= "UPDATE tblReportCaseData SET occupation = RTRIM(occupation), diagnosis_1 = RTRIM(diagnosis_1), localisation_1 = RTRIM(localisation_1), diagnosis_2 = RTRIM(diagnosis_2), localisation_2 = RTRIM(localisation_2), test_indication = RTRIM(test_indication); "
            sDeleteAll &= "UPDATE tblReportCaseData SET patname = RTRIM(patname), patfirstname = RTRIM (patfirstname), zipcode = RTRIM (zipcode), city = RTRIM (city), street = RTRIM(street), stationname = RTRIM (stationname); "
        Else
            sDeleteAll &= "UPDATE tblReportCaseData SET occupation = TRIM(occupation), diagnosis_1 = TRIM(diagnosis_1), localisation_1 = TRIM(localisation_1), diagnosis_2 = TRIM(diagnosis_2), localisation_2 = TRIM(localisation_2), test_indication = TRIM(test_indication); "
            sDeleteAll &= "UPDATE tblReportCaseData SET patname = TRIM(patname), patfirstname = TRIM (patfirstname), zipcode = TRIM (zipcode), city = TRIM (city), street = TRIM(street), stationname = TRIM (stationname); "
        End If

        Select Case ReportsBaseDB

            Case BaseDB.SQLITE
                Return CopyToSqlite(sTableName, sColumns, sUpdateAll, sDeleteAll)

            Case BaseDB.SQL_SERVER
                Return CopyToSqlServer(sTableName, sUpdateAll, sDeleteAll)

            Case Else
                Return False

        End Select

    End Function


    ''' <summary>
    ''' Case rows in NORVIVEX mode from tblCaseNORVIVEX, with the same 34 columns in the same order
    ''' as CopyReportCaseData. occupation comes from the single field occup1, active_to from
    ''' occup1_duration, and typ is always 4. There is no occupation-history join, and no
    ''' duplicate-removal pass runs.
    ''' </summary>
    Private Function CopyReportCaseNorvivex() As Boolean

        Dim sSelectAll As String = ""
        Dim sUpdateAll As String = ""

        Dim sColumns As String = "fallid, ipatid, patname, patfirstname, zipcode, city, street, country, adminid, age, ageclass, birthdate, birthdate_id, sex, dateconsultation, dateconsultation_id, yearconsultation, station, stationname, grouptext, eczema, asthma, rhinoconjunctivitis, diagnosis_1, diagnosis_1_id, localisation_1, diagnosis_2, diagnosis_2_id, localisation_2, test_indication, occupation, occup_caused, active_to, typ "
        Dim sTableName As String = "tblReportCaseData"

        ' The computed columns are the same as in CopyReportCaseData, so the age, age-class and
        ' date-id examples given there also apply here.
        sSelectAll &= "SELECT DISTINCT fallid, tblPatient.ipatid, tblPatient.patname, tblPatient.patfirstname, tblPatient.zipcode, tblPatient.city, tblPatient.street,tblPatient.country, tblPatient.adminid, "

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            sSelectAll &= "DATEDIFF(year, tblPatient.birthdate, dateconsultation) - (CASE WHEN DATEADD(year, DATEDIFF(year, tblPatient.birthdate, dateconsultation), tblPatient.birthdate) > dateconsultation THEN 1 ELSE 0 END) AS age, "
            sSelectAll &= "((DATEDIFF(year, tblPatient.birthdate, dateconsultation) - (CASE WHEN DATEADD(year, DATEDIFF(year, tblPatient.birthdate, dateconsultation), tblPatient.birthdate) > dateconsultation THEN 1 ELSE 0 END) )/ 10) * 10 AS ageclass, "
            sSelectAll &= "tblPatient.birthdate, DATEPART(YEAR, tblPatient.birthdate) * 10000 + DATEPART(MONTH, tblPatient.birthdate) * 100 + DATEPART (DAY, tblPatient.birthdate) AS birthdate_id, tblPatient.sex, dateconsultation, "
            sSelectAll &= "DATEPART(YEAR, dateconsultation) * 10000 + DATEPART(MONTH, dateconsultation) * 100 + DATEPART (DAY, dateconsultation) AS dateconsultation_id, DATEPART(YEAR, dateconsultation) AS yearconsultation, "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            sSelectAll &= "(strftime('%Y',dateconsultation) - strftime('%Y',tblPatient.birthdate)) - (substr(strftime('%Y%m%d',dateconsultation),5) < substr(strftime('%Y%m%d',tblPatient.birthdate),5)) AS age, "
            sSelectAll &= "((strftime('%Y',dateconsultation) - strftime('%Y',tblPatient.birthdate)) - (substr(strftime('%Y%m%d',dateconsultation),5) < substr(strftime('%Y%m%d',tblPatient.birthdate),5))) - "
            sSelectAll &= "(((strftime('%Y',dateconsultation) - strftime('%Y',tblPatient.birthdate)) - (substr(strftime('%Y%m%d',dateconsultation),5) < substr(strftime('%Y%m%d',tblPatient.birthdate),5))) % 10) AS ageclass, "
            sSelectAll &= "tblPatient.birthdate, strftime('%Y%m%d',tblPatient.birthdate) AS birthdate_id, tblPatient.sex, dateconsultation, strftime('%Y%m%d',dateconsultation) AS dateconsultation_id, strftime('%Y',dateconsultation) AS yearconsultation, "


        Else

            sSelectAll &= "(YEAR(dateconsultation) - YEAR(tblPatient.birthdate)) + (RIGHT(FORMAT(dateconsultation, ""yyyy-mm-dd""),5) < RIGHT(FORMAT(tblPatient.birthdate, ""yyyy-mm-dd""),5)) AS age, "
            sSelectAll &= "INT (((YEAR(dateconsultation) - YEAR(tblPatient.birthdate)) + (RIGHT(FORMAT(dateconsultation, ""yyyy-mm-dd""),5) < RIGHT(FORMAT(tblPatient.birthdate, ""yyyy-mm-dd""),5))) / 10) * 10 AS ageclass,  "
            sSelectAll &= "tblPatient.birthdate, FORMAT(tblPatient.birthdate, ""yyyymmdd"") AS birthdate_id, tblPatient.sex, dateconsultation, FORMAT(dateconsultation, ""yyyymmdd"") AS dateconsultation_id, FORMAT(dateconsultation, ""yyyy"") AS yearconsultation, "

        End If

        sSelectAll &= "tblCaseNorvivex.station, (SELECT station_def FROM tblStationCat WHERE activeflag <> 0 AND LangID = " & sLanguageId & " AND tblStationCat.station = tblCaseNorvivex.station) AS stationname, (SELECT grouptext FROM tblStationCat WHERE activeflag <> 0 AND LangID = " & sLanguageId & " AND tblStationCat.station = tblCaseNorvivex.station) AS grouptext, "

        ' The source fields differ from CopyReportCaseData: atop_dermatitis, aller_astma and
        ' rhin_allergica feed eczema, asthma and rhinoconjunctivitis, and the indication text is
        ' looked up under catid 100 using pattern.
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 104 And catvalue = atop_dermatitis) AS eczema, "
        sSelectAll &= "(Select cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 104 And catvalue = aller_astma) As asthma, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 104 And catvalue = rhin_allergica) AS rhinoconjunctivitis, "
        sSelectAll &= "(Select cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 12 And catvalue = diag1) As diagnosis_1, diag1 AS diagnosis_1_id,"
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 16 And catvalue = site1_diag1) AS localisation_1, "
        sSelectAll &= "(Select cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 12 And catvalue = diag2) As diagnosis_2, diag2 AS diagnosis_2_id,"
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 16 And catvalue = site1_diag2) AS localisation_2, "
        sSelectAll &= " (SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 100 And catvalue = pattern) AS indication, "

        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 17 AND catvalue = occup1) AS occupation, "
        ' occup_caused is looked up under catid 103 using occ_factors, where CopyReportCaseData
        ' uses catid 104 using occup_caused.
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " And catid = 103 And catvalue = occ_factors) AS occup_caused, occup1_duration AS active_to, 4 as typ  "
        sSelectAll &= "FROM tblCaseNORVIVEX LEFT JOIN tblPatient ON (tblCaseNORVIVEX.ipatid = tblPatient.ipatid) "
        ' Only cases with a matching patient row are copied. There is no occupation join, so a
        ' case repeats only if its rows differ after DISTINCT.
        sSelectAll &= "WHERE tblPatient.ipatid IS NOT NULL "

        ' From here on the follow-up script matches the one in CopyReportCaseData, so age-class
        ' labels, '-' placeholders and trimming come out the same whichever case query ran.
        sUpdateAll &= "UPDATE tblReportCaseData SET ageclass = -1 WHERE age < 0; "
        sUpdateAll &= "UPDATE tblReportCaseData SET country = '-' WHERE country = ''; "

        sUpdateAll &= "UPDATE tblReportCaseData SET eczema = '-' WHERE eczema = ''; "
        sUpdateAll &= "UPDATE tblReportCaseData SET asthma = '-' WHERE asthma = ''; "
        sUpdateAll &= "UPDATE tblReportCaseData SET station = '-' WHERE station = ''; "
        sUpdateAll &= "UPDATE tblReportCaseData SET stationname = '-' WHERE stationname = ''; "
        ' typ is fixed at 4 by the SELECT, so neither typ rule changes these rows.
        sUpdateAll &= "UPDATE tblReportCaseData SET typ = '-' WHERE typ = '0'; "

        sUpdateAll &= "UPDATE tblReportCaseData SET rhinoconjunctivitis = '-' WHERE rhinoconjunctivitis = ''; "
        sUpdateAll &= "UPDATE tblReportCaseData SET test_indication = '-' WHERE test_indication = ''; "
        sUpdateAll &= "UPDATE tblReportCaseData SET occupation = '-' WHERE occupation = ''; "
        sUpdateAll &= "UPDATE tblReportCaseData SET occup_caused = '-' WHERE occup_caused = ''; "
        sUpdateAll &= "UPDATE tblReportCaseData SET grouptext = '-' WHERE grouptext = ''; "

        sUpdateAll &= "UPDATE tblReportCaseData SET patname = COALESCE(patname, '-'), patfirstname = COALESCE(patfirstname, '-'), zipcode = COALESCE(zipcode, '-'), "
        sUpdateAll &= "city = COALESCE(city, '-'), street = COALESCE(street, '-'), country = COALESCE(country, '-'), adminid = COALESCE(adminid, '-'), "
        sUpdateAll &= "ageclass = CASE ageclass WHEN 0 THEN '00-09' WHEN 10 THEN '10-19' WHEN 20 THEN '20-29' WHEN 30 THEN '30-39' WHEN 40 THEN '40-49' WHEN 50 THEN '50-59' "
        sUpdateAll &= "WHEN 60 THEN '60-69' WHEN 70 THEN '70-79' WHEN 80 THEN '80-89' WHEN 90 THEN '90+' ELSE '-' END,  sex = COALESCE(sex, '-'), eczema = COALESCE(eczema, '-'), "
        sUpdateAll &= "asthma = COALESCE(asthma, '-'), rhinoconjunctivitis = COALESCE(rhinoconjunctivitis, '-'), diagnosis_1 = COALESCE(diagnosis_1, '-'), "
        sUpdateAll &= "localisation_1 = COALESCE(localisation_1, '-'), diagnosis_2 = COALESCE(diagnosis_2, '-'), localisation_2 = COALESCE(localisation_2, '-'), "
        sUpdateAll &= "test_indication = COALESCE(test_indication, '-'), occupation = COALESCE(occupation, '-'), occup_caused = COALESCE(occup_caused, '-'), active_to = COALESCE(active_to , '-'), "
        sUpdateAll &= "station = COALESCE(station, '-'), stationname = COALESCE(stationname, '-'), typ = COALESCE(typ, '-'), grouptext = COALESCE(grouptext, '-'); "

        If ReportsBaseDB = BaseDB.SQL_SERVER Then
            sUpdateAll &= "UPDATE tblReportCaseData SET occupation = RTRIM(occupation), diagnosis_1 = RTRIM(diagnosis_1), localisation_1 = RTRIM(localisation_1), diagnosis_2 = RTRIM(diagnosis_2), localisation_2 = RTRIM(localisation_2), test_indication = RTRIM(test_indication); "
            sUpdateAll &= "UPDATE tblReportCaseData SET patname = RTRIM(patname), patfirstname = RTRIM (patfirstname), zipcode = RTRIM (zipcode), city = RTRIM (city), street = RTRIM(street), stationname = RTRIM (stationname); "
        Else
            sUpdateAll &= "UPDATE tblReportCaseData SET occupation = TRIM(occupation), diagnosis_1 = TRIM(diagnosis_1), localisation_1 = TRIM(localisation_1), diagnosis_2 = TRIM(diagnosis_2), localisation_2 = TRIM(localisation_2), test_indication = TRIM(test_indication); "
            sUpdateAll &= "UPDATE tblReportCaseData SET patname = TRIM(patname), patfirstname = TRIM (patfirstname), zipcode = TRIM (zipcode), city = TRIM (city), street = TRIM(street), stationname = TRIM (stationname); "
        End If

        Select Case ReportsBaseDB

            Case BaseDB.SQLITE
                Return CopyToSqlite(sTableName, sColumns, sSelectAll, sUpdateAll)

            Case BaseDB.SQL_SERVER
                Return CopyToSqlServer(sTableName, sSelectAll, sUpdateAll)

            Case Else
                Return False

        End Select

    End Function

    ''' <summary>
    ''' Builds one row per block position from two sources. Standard blocks come through
    ''' tblBlocksubst, tblTestsubst and tblSubstance with patsubstance 0; patient blocks come from
    ''' tblPatblock and tblPatblocksubst with patsubstance 1. Test-type, vehicle and contact texts
    ''' come from the language-filtered catalogs, and the counters start at 0 for CreateCounts.
    ''' </summary>
    Private Function CopyReportSubstanceData() As Boolean

        Dim sSelectAll As String = ""
        Dim sUpdateAll As String = ""

        Dim sColumns As String = "block_position_id, blockid, blocknr, blockname, block_from, block_to, [position], testsubstid, substanceid, substancename, concentration_id, concentration, contactid, contact, testartid, testart_def, vehicleid, vehicle_short, vehicle_def, patsubstance, test_count, nt_count, positive_count "
        Dim sTableName As String = "tblReportSubstanceData"

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            ' block_position_id is blockid, a hyphen and position; for example block 12, position
            ' 5 gives '12-5'. CreateCounts finds these rows by rebuilding the same text from
            ' blockid and position.
            sSelectAll &= "SELECT CAST (tblBlocksubst.blockid AS VARCHAR) + CAST('-'  AS VARCHAR) + CAST (tblBlocksubst.[position] AS VARCHAR) AS block_position_id, tblBlock.blockid, tblBlock.blocknr, tblBlock.blockname, tblBlock.block_from, tblBlock.block_to, tblBlocksubst.[position], "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            sSelectAll &= "SELECT tblBlocksubst.blockid || '-' ||  tblBlocksubst.[position] AS block_position_id, tblBlock.blockid, tblBlock.blocknr, tblBlock.blockname, tblBlock.block_from, tblBlock.block_to, tblBlocksubst.[position], "

        Else

            sSelectAll &= "SELECT tblBlocksubst.blockid & '-' &  tblBlocksubst.[position] AS block_position_id, tblBlock.blockid, tblBlock.blocknr, tblBlock.blockname, tblBlock.block_from, tblBlock.block_to, tblBlocksubst.[position], "

        End If

        sSelectAll &= "tblTestsubst.testsubstid, tblSubstance.substanceid, tblSubstance.substancename, tblTestsubst.concentration AS concentration_id, tblTestsubst.concentration, tblBlock.contactid, "
        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 11 AND catvalue = tblBlock.contactid) AS contact, "
        sSelectAll &= "tblBlock.testartid, tblTestartCat.testart_def, tblVehicleCat.vehicleid, tblVehicleCat.vehicle_short, tblVehicleCat.vehicle_def, 0 AS patsubstance, 0 AS test_count, 0 AS nt_count, 0 AS positive_count "

        sSelectAll &= "FROM ((((( tblBlock LEFT JOIN tblBlocksubst ON (tblBlock.blockid = tblBlocksubst.blockid)) "
        sSelectAll &= "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid = tblTestsubst.testsubstid)) "
        sSelectAll &= "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
        sSelectAll &= "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangId = " & sLanguageId & ")) "
        sSelectAll &= "LEFT JOIN tblVehicleCat ON (tblTestsubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangId = " & sLanguageId & ")) "
        ' Rows without a concentration are left out, including block positions that found no
        ' substance through the LEFT JOINs. As a result UpdateConcentration never meets a NULL id.
        sSelectAll &= "WHERE tblTestsubst.concentration IS NOT NULL "
        sSelectAll &= "UNION "

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            ' Patient blocks have no tblTestsubst row, so testsubstid and substanceid are made
            ' from blockid and position joined without separator: block 12, position 5 gives 125,
            ' cast to BIGINT on SQL Server. CopyReportRating builds the patient substanceid the
            ' same way, so the two tables agree.
            sSelectAll &= "SELECT CAST (tblPatblocksubst.blockid AS VARCHAR) + CAST('-' AS VARCHAR) +  CAST (tblPatblocksubst.[position] AS VARCHAR) AS block_position_id, tblPatblock.blockid, tblPatblock.blocknr, tblPatblock.blockname, NULL AS block_from, NULL AS block_to, tblPatblocksubst.[position], "
            sSelectAll &= "CAST(CAST (tblPatblocksubst.blockid AS VARCHAR) + CAST (tblPatblocksubst.[position] AS VARCHAR) AS BIGINT) AS testsubstid, CAST( CAST (tblPatblocksubst.blockid AS VARCHAR) + CAST (tblPatblocksubst.[position] AS VARCHAR) AS BIGINT) AS substanceid, tblPatblocksubst.esubst_name AS substancename, tblPatblocksubst.concentration AS concentration_id, tblPatblocksubst.concentration, tblPatblock.contactid, "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            sSelectAll &= "SELECT tblPatblocksubst.blockid || '-' ||  tblPatblocksubst.[position] AS block_position_id, tblPatblock.blockid, tblPatblock.blocknr, tblPatblock.blockname, NULL AS block_from, NULL AS block_to, tblPatblocksubst.[position], "
            sSelectAll &= "tblPatblocksubst.blockid || tblPatblocksubst.[position] AS testsubstid, tblPatblocksubst.blockid || tblPatblocksubst.[position] AS substanceid, tblPatblocksubst.esubst_name AS substancename, tblPatblocksubst.concentration AS concentration_id, tblPatblocksubst.concentration, tblPatblock.contactid, "

        Else

            sSelectAll &= "SELECT tblPatblocksubst.blockid & '-' &  tblPatblocksubst.[position] AS block_position_id, tblPatblock.blockid, tblPatblock.blocknr, tblPatblock.blockname, NULL AS block_from, NULL AS block_to, tblPatblocksubst.[position], "
            sSelectAll &= "tblPatblocksubst.blockid & tblPatblocksubst.[position] AS testsubstid, tblPatblocksubst.blockid & tblPatblocksubst.[position] AS substanceid, tblPatblocksubst.esubst_name AS substancename, tblPatblocksubst.concentration AS concentration_id, tblPatblocksubst.concentration, tblPatblock.contactid, "

        End If

        sSelectAll &= "(SELECT cattext FROM tblSelectionCat WHERE LangID = " & sLanguageId & " AND catid = 11 AND catvalue = tblPatblock.contactid) AS contact, "
        sSelectAll &= "tblPatblock.testartid, tblTestartCat.testart_def, tblVehicleCat.vehicleid, tblVehicleCat.vehicle_short, tblVehicleCat.vehicle_def, 1 AS patsubstance, 0 AS test_count, 0 AS nt_count, 0 AS positive_count "

        sSelectAll &= "FROM ((( tblPatblock LEFT JOIN tblPatblocksubst ON (tblPatblock.blockid = tblPatblocksubst.blockid)) "
        sSelectAll &= "LEFT JOIN tblTestartCat ON (tblPatblock.testartid = tblTestartCat.testartid AND tblTestartCat.LangId = " & sLanguageId & ")) "
        sSelectAll &= "LEFT JOIN tblVehicleCat ON (tblPatblocksubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.LangId = " & sLanguageId & ")) "
        sSelectAll &= "WHERE tblPatblocksubst.concentration IS NOT NULL; "

        ' Empty vehicle texts become '-' before the COALESCE pass fills NULLs, so both empty and
        ' missing catalog matches end as '-'.
        sUpdateAll &= "UPDATE tblReportSubstanceData SET vehicleid = '-' WHERE vehicleid = ''; "
        sUpdateAll &= "UPDATE tblReportSubstanceData SET vehicle_short = '-' WHERE vehicle_short = ''; "
        sUpdateAll &= "UPDATE tblReportSubstanceData SET vehicle_def = '-' WHERE vehicle_def = ''; "

        sUpdateAll &= "UPDATE tblReportSubstanceData SET blockname = COALESCE(blockname , '-'), substancename = COALESCE(substancename, '-'), "
        sUpdateAll &= "concentration = COALESCE(concentration, 'pur'), contact = COALESCE(contact, '-'), testartid = COALESCE(testartid, '-'), "
        sUpdateAll &= "testart_def = COALESCE(testart_def, '-'), vehicleid = COALESCE(vehicleid, '-'), vehicle_short = COALESCE(vehicle_short, '-'),  "
        sUpdateAll &= "vehicle_def = COALESCE(vehicle_def, '-'); "

        If ReportsBaseDB = BaseDB.SQL_SERVER Then
            sUpdateAll &= "UPDATE tblReportSubstanceData SET substancename = RTRIM(substancename), contact = RTRIM(contact), vehicle_def = RTRIM(vehicle_def); "
        Else
            sUpdateAll &= "UPDATE tblReportSubstanceData SET substancename = TRIM(substancename), contact = TRIM(contact), vehicle_def = TRIM(vehicle_def); "
        End If

        Select Case ReportsBaseDB

            Case BaseDB.SQLITE
                Return CopyToSqlite(sTableName, sColumns, sSelectAll, sUpdateAll)

            Case BaseDB.SQL_SERVER
                Return CopyToSqlServer(sTableName, sSelectAll, sUpdateAll)

            Case Else
                Return False

        End Select

    End Function

    ''' <summary>
    ''' Copies tblReaction with the reaction and time texts for sLanguageId and eight string keys
    ''' built from fallid, blockid, position, timeid and reactid. case_block_id, block_position_id
    ''' and case_block_time_id use the same formats as tblReportPatchTest, tblReportSubstanceData
    ''' and tblReportReading. The follow-up script fills in missing catalog texts, the positive flag
    ''' and react_nt.
    ''' </summary>
    Private Function CopyReportReaction() As Boolean

        Dim sSelectAll As String = ""
        Dim sUpdateAll As String = ""

        Dim sColumns As String = "case_block_id, block_position_id, case_block_position_id, case_block_time_id, block_position_time_id, block_time_id, block_position_time_react_id, case_block_position_time_id, fallid, blockid, timeid, position, reactid, react_symbol, react_definition, positive, rtime, react_nt "
        Dim sTableName As String = "tblReportReaction"

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            ' Example: fallid 17, blockid 3, position 5 give case_block_id '17-3',
            ' block_position_id '3-5' and case_block_position_id '17-3-5'. The time keys append
            ' timeid directly to these, and block_position_time_react_id then appends reactid
            ' after the timeid.
            sSelectAll &= "SELECT CAST(tblReaction.fallid AS VARCHAR) +  CAST('-' AS VARCHAR)  + CAST(tblReaction.blockid AS VARCHAR) AS case_block_id, "
            sSelectAll &= "CAST(tblReaction.blockid AS VARCHAR) + CAST('-' AS VARCHAR) + CAST( tblReaction.[position] AS VARCHAR) AS block_position_id, "
            sSelectAll &= "CAST(tblReaction.fallid AS VARCHAR) + CAST('-' AS VARCHAR)  + CAST(tblReaction.blockid AS VARCHAR) + CAST('-' AS VARCHAR) + CAST( tblReaction.[position] AS VARCHAR) AS case_block_position_id, "
            sSelectAll &= "CAST(tblReaction.fallid AS VARCHAR) + CAST('-' AS VARCHAR)  + CAST(tblReaction.blockid AS VARCHAR) + tblReaction.timeid AS case_block_time_id, "
            sSelectAll &= "CAST(tblReaction.blockid AS VARCHAR) + CAST('-' AS VARCHAR) + CAST(tblReaction.[position] AS VARCHAR) + tblReaction.timeid AS block_position_time_id, "
            sSelectAll &= "CAST(tblReaction.blockid AS VARCHAR) + tblReaction.timeid AS block_time_id, "
            sSelectAll &= "CAST(tblReaction.blockid AS VARCHAR) + CAST('-' AS VARCHAR) + CAST(tblReaction.[position] AS VARCHAR) + tblReaction.timeid + CAST(tblReaction.reactid AS VARCHAR) AS block_position_time_react_id, "
            sSelectAll &= "CAST(tblReaction.fallid AS VARCHAR) + CAST('-' AS VARCHAR)  + CAST(tblReaction.blockid AS VARCHAR) + CAST('-' AS VARCHAR) + CAST( tblReaction.[position] AS VARCHAR) + tblReaction.timeid AS case_block_position_time_id, "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then


            sSelectAll &= "SELECT tblReaction.fallid || '-' || tblReaction.blockid  AS case_block_id, "
            sSelectAll &= "tblReaction.blockid || '-' ||  tblReaction.[position] AS block_position_id, "
            sSelectAll &= "tblReaction.fallid || '-' || tblReaction.blockid || '-' || tblReaction.[position] AS case_block_position_id, "
            sSelectAll &= "tblReaction.fallid || '-' || tblReaction.blockid || tblReaction.timeid AS case_block_time_id, "
            sSelectAll &= "tblReaction.blockid || '-' || tblReaction.[position] || tblReaction.timeid AS block_position_time_id, "
            sSelectAll &= "tblReaction.blockid || tblReaction.timeid AS block_time_id, "
            sSelectAll &= "tblReaction.blockid || '-' || tblReaction.[position] ||  tblReaction.timeid || tblReaction.reactid AS block_position_time_react_id, "
            sSelectAll &= "tblReaction.fallid || '-' || tblReaction.blockid || '-' || tblReaction.[position] || tblReaction.timeid || tblReaction.reactid AS case_block_position_time_id, "

        Else

            sSelectAll &= "SELECT tblReaction.fallid & '-' & tblReaction.blockid  AS case_block_id, "
            sSelectAll &= "tblReaction.blockid & '-' &  tblReaction.[position] AS block_position_id, "
            sSelectAll &= "tblReaction.fallid & '-' & tblReaction.blockid & '-' & tblReaction.[position] AS case_block_position_id, "
            sSelectAll &= "tblReaction.fallid & '-' & tblReaction.blockid & tblReaction.timeid AS case_block_time_id, "
            sSelectAll &= "tblReaction.blockid & '-' & tblReaction.[position] &  tblReaction.timeid AS block_position_time_id, "
            sSelectAll &= "tblReaction.blockid & tblReaction.timeid AS block_time_id, "
            sSelectAll &= "tblReaction.blockid & '-' & tblReaction.[position] &  tblReaction.timeid & tblReaction.reactid AS block_position_time_react_id, "
            sSelectAll &= "tblReaction.fallid & '-' & tblReaction.blockid & '-' & tblReaction.[position] & tblReaction.timeid & tblReaction.reactid AS case_block_position_time_id, "

        End If

        sSelectAll &= "tblReaction.fallid, tblReaction.blockid, tblReaction.timeid, tblReaction.[position] , tblReaction.reactid, tblReactionCat.react_symbol, tblReactionCat.react_definition, tblReactionCat.positive, tblTimeCat.time AS rtime, 0 as react_nt "
        ' The LangID conditions sit in the ON clauses, so reactions without catalog text are kept
        ' with react_symbol, react_definition, positive or rtime NULL, for the follow-up script to
        ' fill.
        sSelectAll &= "FROM ((tblReaction LEFT JOIN tblReactionCat ON (tblReaction.reactid = tblReactionCat.reactid AND tblReactionCat.LangId = " & sLanguageId & ")) "
        sSelectAll &= "LEFT JOIN tblTimeCat ON (tblReaction.timeid = tblTimeCat.timeid AND tblTimeCat.LangId = " & sLanguageId & ")) "

        'react_symbol, react_definition, positive, react_nt

        If bNorvivex = False Then

            ' These fallbacks apply only where the catalog gave no symbol for these reactids, and
            ' they mark the row positive. They run before the generic rule for empty symbols
            ' below, so these rows keep their own symbol. In NORVIVEX mode they are skipped, and
            ' only the generic rules apply.
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = 'Kruste', react_definition = 'Kruste', positive = 1 WHERE reactid = 13 AND (react_symbol IS NULL OR react_symbol = ''); "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '(?)', react_definition = '-', positive = 1 WHERE reactid = 15 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '?', react_definition = 'nur Erythem, kein Infiltrat', positive = 1 WHERE reactid = 17 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '(+)', react_definition = 'schwache Rötung im gesamten Testgebiet', positive = 1 WHERE reactid = 20 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = 'PAP', react_definition = '-', positive = 1 WHERE reactid = 27 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '(++)', react_definition = 'mittlere Rötung im gesamten Testgebiet', positive = 1 WHERE reactid = 40 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '(+++)', react_definition = 'starke Rötung im gesamten Testgebiet', positive = 1 WHERE reactid = 48 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '5?', react_definition = '-', positive = 1 WHERE reactid = 55 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '8?', react_definition = '-', positive = 1 WHERE reactid = 70 AND (react_symbol IS NULL OR react_symbol = '');  "
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '9?', react_definition = '-', positive = 1 WHERE reactid = 75 AND (react_symbol IS NULL OR react_symbol = '');  "

        End If

        Using tLang As Language = New Language

            tLang.LanguageName = tLang.GetDefaultLanguage
            Dim sRS As String = tLang.CT("fehlt")

            If sRS.Length > 8 Then sRS = sRS.Substring(0, 8)


            ' Only empty-string symbols get the localised missing texts and positive = 1. A NULL
            ' symbol, as from a reactid without a catalog row, is not matched here and ends as '-'
            ' with positive 0 in the COALESCE pass. Single quotes are doubled so the texts stay
            ' valid SQL literals. Example: reactid 13 without a catalog row gets its own fallback
            ' when bNorvivex is False, but '-' with positive 0 when it is True.
            sUpdateAll &= "UPDATE tblReportReaction SET react_symbol = '" & sRS.Replace("'", "''") & "', react_definition = '" & tLang.CT("Definition fehlt").Replace("'", "''") & "', positive = 1 WHERE react_symbol = ''; "

            sUpdateAll &= "UPDATE tblReportReaction SET react_definition = '-' WHERE react_definition = ''; "
            sUpdateAll &= "UPDATE tblReportReaction SET positive = 0 WHERE positive = ''; "

            ' react_nt is 1 only for reactid 1 to 4 and keeps the 0 from the SELECT for every
            ' other reaction.
            sUpdateAll &= "UPDATE tblReportReaction SET react_nt = 1 WHERE reactid = 1 OR reactid = 2 OR reactid = 3 OR reactid = 4; "

            sUpdateAll &= "UPDATE tblReportReaction SET timeid = COALESCE(timeid , '-'), react_symbol = COALESCE(react_symbol, '-'),  "
            sUpdateAll &= "react_definition = COALESCE(react_definition, '-'), rtime = COALESCE(rtime, '-'), positive = COALESCE(positive, 0) ; "

        End Using

        Select Case ReportsBaseDB

            Case BaseDB.SQLITE
                Return CopyToSqlite(sTableName, sColumns, sSelectAll, sUpdateAll)

            Case BaseDB.SQL_SERVER
                Return CopyToSqlServer(sTableName, sSelectAll, sUpdateAll)

            Case Else
                Return False

        End Select

    End Function


    ''' <summary>
    ''' Collects rating rows from tblBewert and tblPatBewert into tblReportRating, with the
    ''' relevance text for sLanguageId and the first free-text entry ([lineno] = 1) linked to each
    ''' rating. The UNION also drops rows repeated across the two halves. sUpdateAll stays empty, so
    ''' the copy helpers run no follow-up script.
    ''' </summary>
    Private Function CopyReportRating() As Boolean

        Dim sSelectAll As String = ""
        Dim sUpdateAll As String = ""

        Dim sColumns As String = "fallid, substanceid, testartid, contactid, relevanceid, relevance_def, textfield "
        Dim sTableName As String = "tblReportRating"

        sSelectAll &= "SELECT DISTINCT fallid, substanceid, testartid, contactid, tblBewert.relevanceid, relevance_def, textfield FROM (( tblBewert "
        sSelectAll &= "LEFT JOIN tblRelevanceCat ON (tblBewert.relevanceid = tblRelevanceCat.relevanceid AND LangID = " & sLanguageId & ")) "
        sSelectAll &= "LEFT JOIN tblFreetext ON ( tblBewert.kltx_rel_id = tblFreetext.kltxid AND [lineno] = 1)) "

        sSelectAll &= "UNION "

        If tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then

            ' Patient ratings get a substanceid built from blockid and position like the ids in
            ' CopyReportSubstanceData; for example block 12, position 5 gives 125. The
            ' tblPatblocksubst join matches fallid, blockid and position, and where it finds no
            ' row the id is NULL.
            sSelectAll &= "SELECT DISTINCT tblPatBewert.fallid, CAST(CAST (tblPatblocksubst.blockid AS VARCHAR) + CAST (tblPatblocksubst.[position] AS VARCHAR) AS BIGINT) AS substanceid, "

        ElseIf tConnectionSource.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE Then

            sSelectAll &= "SELECT DISTINCT tblPatBewert.fallid, tblPatblocksubst.blockid || tblPatBewert.[position] AS substanceid, "

        Else

            sSelectAll &= "SELECT DISTINCT tblPatBewert.fallid, tblPatblocksubst.blockid & tblPatBewert.[position] AS substanceid, "

        End If

        sSelectAll &= "tblPatBewert.testartid, tblPatBewert.contactid, tblPatBewert.relevanceid, relevance_def, textfield  FROM (((( tblPatBewert "
        sSelectAll &= "LEFT JOIN tblRelevanceCat ON (tblPatBewert.relevanceid = tblRelevanceCat.relevanceid AND LangID = " & sLanguageId & ")) "
        sSelectAll &= "LEFT JOIN tblFreetext ON ( tblPatBewert.kltx_rel_id = tblFreetext.kltxid AND [lineno] = 1)) "
        sSelectAll &= "LEFT JOIN tblPatblocksubst ON (tblPatBewert.fallid = tblPatblocksubst.fallid AND tblPatBewert.blockid = tblPatblocksubst.blockid AND tblPatBewert.[position] = tblPatblocksubst.[position])) "
        sSelectAll &= "LEFT JOIN tblPatblock ON (tblPatblocksubst.blockid = tblPatblock.blockid)) "

        sUpdateAll &= ""

        Select Case ReportsBaseDB

            Case BaseDB.SQLITE
                Return CopyToSqlite(sTableName, sColumns, sSelectAll, sUpdateAll)

            Case BaseDB.SQL_SERVER
                Return CopyToSqlServer(sTableName, sSelectAll, sUpdateAll)

            Case Else
                Return False

        End Select

    End Function

    ''' <summary>
    ''' Rebuilds tblReportDate with one row per day, from the earliest consultation or patch-test
    ''' date up to one year from now, taking each row's fields from DateAndTime.Date2DateStruct. It
    ''' reads through tConnection, so it has to follow the case and patch-test copies. Returns True
    ''' only when the queries and every script ran without error text.
    ''' </summary>
    Private Function CreateDate() As Boolean

        Dim tDateStruct As DateAndTime.DATE_STRUCTURE

        Dim sAll As String = ""

        Dim sArr() As String = Nothing
        Dim sbAll As StringBuilder

        Dim dimCurDate As Date
        Dim dtToYear As Date

        sbAll = New StringBuilder

        Using dbRead As Database = New Database(tConnection, "tblReportCaseData") 'Dummy, only tConnection is used


            ' dateconsultation_id is in yyyymmdd form, so its minimum is the earliest consultation
            ' day.
            sAll &= dbRead.SqlDataSet("SELECT MIN(dateconsultation_id) FROM tblReportCaseData")

            dbRead.GetDataRow(sArr, 0)

            Dim sMinDateCase As String = sArr(0)

            dbRead.ClearDataSet()

            sAll &= dbRead.SqlDataSet("SELECT MIN(datepatchtest_id) FROM tblReportPatchTest")

            dbRead.GetDataRow(sArr, 0)

            Try

                ' Keeps the smaller of the two minimums. Example: case 20100105 and patch test
                ' 20091201 keep 20091201. If either value fails Convert.ToInt32, the calendar
                ' starts at 19700101 instead.
                If Convert.ToInt32(sArr(0)) > Convert.ToInt32(sMinDateCase) Then
                    sArr(0) = sMinDateCase
                End If

            Catch

                sArr(0) = "19700101"

            End Try


            ' dtToYear keeps the current time of day while dimCurDate stays at midnight. The day
            ' exactly one year ahead is therefore still written, and the loop stops on the day
            ' after it.
            dtToYear = Date.Now.AddYears(1)

            Try

                ' Parses yyyymmdd by position, so '20091201' gives 2009-12-01 at midnight. A value
                ' that doesn't fit this shape ends the method with False before any script has
                ' run.
                dimCurDate = New Date(CInt(sArr(0).Substring(0, 4)), Convert.ToInt32(sArr(0).Substring(4, 2)), Convert.ToInt32(sArr(0).Substring(6, 2)))

            Catch

                Return False

            End Try

            ' Clearing the table is the first statement of the first batch, so the table is
            ' emptied only when that batch runs.
            If ReportsBaseDB = BaseDB.SQL_SERVER Then
                sbAll.AppendLine("TRUNCATE TABLE tblReportDate;") 'tblReportDate->ResetTable -> Database clear all data, also index
            Else
                sbAll.AppendLine("PRAGMA journal_mode = OFF;")
                sbAll.AppendLine("DELETE FROM tblReportDate;")
            End If

            ' Example: starting at 2009-12-01 with today 2024-05-10, rows are written for every
            ' day from 2009-12-01 through 2025-05-10.
            Do Until dtToYear <= dimCurDate

                tDateStruct = DateAndTime.Date2DateStruct(dimCurDate)

                ' Numeric fields are written bare and text fields between single quotes, exactly
                ' as Date2DateStruct returns them; the value order follows the column list.
                sbAll.Append("INSERT INTO tblReportDate (date_id, date_iso, full_date, calendar_day, calendar_day_of_year, calendar_week, calendar_weekday, calendar_month, calendar_year, calendar_short_year, calendar_half_year, calendar_quarter, calendar_day_text, calendar_day_of_year_text, calendar_week_text, calendar_weekday_text, calendar_month_text, calendar_month_name, calendar_year_text, calendar_short_year_text, calendar_half_year_text, calendar_quarter_text ) VALUES (")
                sbAll.Append(tDateStruct.nDateId)
                sbAll.Append(",'")
                sbAll.Append(tDateStruct.sDateIso)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sDate)
                sbAll.Append("',")
                sbAll.Append(tDateStruct.nCalendarDay)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarDayOfYear)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarWeek)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarWeekday)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarMonth)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarYear)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarShortYear)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarHalfYear)
                sbAll.Append(",")
                sbAll.Append(tDateStruct.nCalendarQuarter)
                sbAll.Append(",'")
                sbAll.Append(tDateStruct.sCalendarDay)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarDayOfYear)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarWeek)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarWeekday)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarMonth)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarMonthName)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarYear)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarShortYear)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarHalfYear)
                sbAll.Append("','")
                sbAll.Append(tDateStruct.sCalendarQuarterYear)
                sbAll.AppendLine("');")

                dimCurDate = dimCurDate.AddDays(1)

                ' A batch is executed whenever the day just reached falls in a year divisible by
                ' ten. CancelImport is checked only there, and a cancel keeps the rows already
                ' written. The journal statement is added again only for SQLite.
                If dimCurDate.Year Mod 10 = 0 Then

                    sAll &= dbRead.UpdateDatabaseScriptFast2(sbAll.ToString, False)

                    sbAll = Nothing
                    sbAll = New StringBuilder

                    If ReportsBaseDB <> BaseDB.SQL_SERVER Then
                        sbAll.AppendLine("PRAGMA journal_mode = OFF;")
                    End If

                    If CancelImport Then
                        Return False
                    End If

                End If

            Loop

            ' Executes the remaining rows. When no day in the range falls in a year divisible by
            ' ten, for example a range from 2011 to 2019, this is the only write.
            sAll &= dbRead.UpdateDatabaseScriptFast2(sbAll.ToString, False)

            sbAll = Nothing

            If String.IsNullOrWhiteSpace(sAll) Then
                Return True
            End If

        End Using

        Return False

    End Function

    ''' <summary>
    ''' Fills the counters left at 0 by the copy steps. Six grouped queries are read through
    ''' tConnection, each group becomes an UPDATE of tblReportPatchTest or tblReportSubstanceData,
    ''' and all of them run as one script at the end. A row that no query matches keeps 0; returns
    ''' True only when no query and not the script returned error text.
    ''' </summary>
    Private Function CreateCounts() As Boolean

        Dim sAll As String = ""
        Dim sDeleteAll As String = ""
        Dim sArr() As String = Nothing
        Dim sbAll As StringBuilder

        sbAll = New StringBuilder

        Using dbRead As Database = New Database(tConnection, "viewReportReactionNT") 'Dummy, only tConnection is used
            Dim sSql As String

            ' nt_count for a case block is the number of positions that viewReportReactionNT lists
            ' under its case_block_id.
            sSql = "SELECT case_block_id, COUNT([position]) FROM viewReportReactionNT GROUP BY case_block_id "

            sAll &= dbRead.SqlDataSet(sSql)


            For i As Integer = 0 To dbRead.DataRowCount - 1

                dbRead.GetDataRow(sArr, i)

                ' Keys are quoted as text and counts are inserted as read. Each group adds one
                ' UPDATE, so the script grows with the number of case blocks and positions.
                sbAll.AppendLine("UPDATE tblReportPatchTest SET nt_count = " & sArr(1) & " WHERE case_block_id = '" & sArr(0) & "'; ")

            Next

            dbRead.ClearDataSet()

            ' Each patch-test row joins every substance row of its block, so a block with 20
            ' positions gives 20 for each case it was tested in. COUNT([position]) skips the NULL
            ' that a block without substance rows yields, giving 0.
            sSql = "SELECT case_block_id , COUNT([position]) FROM tblReportPatchTest LEFT JOIN tblReportSubstanceData "
            sSql &= "ON (tblReportPatchTest.blockid = tblReportSubstanceData.blockid) GROUP BY case_block_id "

            sAll &= dbRead.SqlDataSet(sSql)

            For i As Integer = 0 To dbRead.DataRowCount - 1

                dbRead.GetDataRow(sArr, i)

                sbAll.AppendLine("UPDATE tblReportPatchTest SET substance_count = " & sArr(1) & " WHERE case_block_id = '" & sArr(0) & "'; ")

            Next

            dbRead.ClearDataSet()

            ' positive_count for a case block counts the non-NULL positive values that
            ' viewReportReactionPositive lists under it.
            sSql = "SELECT case_block_id, COUNT (positive) FROM viewReportReactionPositive GROUP BY case_block_id "

            sAll &= dbRead.SqlDataSet(sSql)

            For i As Integer = 0 To dbRead.DataRowCount - 1

                dbRead.GetDataRow(sArr, i)

                sbAll.AppendLine("UPDATE tblReportPatchTest SET positive_count = " & sArr(1) & " WHERE case_block_id = '" & sArr(0) & "'; ")

            Next

            dbRead.ClearDataSet()

            ' Substance rows are matched by rebuilding block_position_id from blockid and
            ' position; blockid 12 and position 5 match '12-5'.
            sSql = "SELECT blockid, position , COUNT(positive) FROM viewReportReactionPositive GROUP BY blockid, position "

            sAll &= dbRead.SqlDataSet(sSql)

            For i As Integer = 0 To dbRead.DataRowCount - 1

                dbRead.GetDataRow(sArr, i)

                sbAll.AppendLine("UPDATE tblReportSubstanceData SET positive_count = " & sArr(2) & " WHERE block_position_id = '" & sArr(0) & "-" & sArr(1) & "'; ")

            Next

            dbRead.ClearDataSet()

            ' test_count is the number of patch-test rows that use a block, so a block tested in 4
            ' cases gives 4 on every one of its positions.
            sSql = "SELECT blockid, COUNT(blockid) FROM tblReportPatchTest GROUP BY blockid "

            sAll &= dbRead.SqlDataSet(sSql)

            For i As Integer = 0 To dbRead.DataRowCount - 1

                dbRead.GetDataRow(sArr, i)

                sbAll.AppendLine("UPDATE tblReportSubstanceData SET test_count = " & sArr(1) & " WHERE blockid = '" & sArr(0) & "'; ")

            Next

            dbRead.ClearDataSet()

            ' nt_count per substance counts the rows viewReportReactionNT lists for each block and
            ' position, and matches them through the same rebuilt block_position_id.
            sSql = "SELECT blockid, [position], COUNT (1) FROM viewReportReactionNT GROUP BY blockid, [position] "


            sAll &= dbRead.SqlDataSet(sSql)

            For i As Integer = 0 To dbRead.DataRowCount - 1

                dbRead.GetDataRow(sArr, i)

                sbAll.AppendLine("UPDATE tblReportSubstanceData SET nt_count = " & sArr(2) & " WHERE block_position_id = '" & sArr(0) & "-" & sArr(1) & "'; ")

            Next

            ' All UPDATEs run in a single call through UpdateDatabaseScriptFast, while the other
            ' batch writers in this class use UpdateDatabaseScriptFast2.
            sAll &= dbRead.UpdateDatabaseScriptFast(sbAll.ToString, False)

            sbAll = Nothing

            If String.IsNullOrWhiteSpace(sAll) Then
                Return True
            End If
        End Using

        Return False

    End Function

    ''' <summary>
    ''' Chooses where the report tables are built. It is set by the constructors and can be changed
    ''' before the next InitConnection call. The copy steps, CreateReportsDatabase, CreateDate and
    ''' the closing part of CopyData all branch on it.
    ''' </summary>
    Private _ReportsBaseDB As BaseDB
    Public Property ReportsBaseDB() As BaseDB
        Get
            Return _ReportsBaseDB
        End Get
        Set(value As BaseDB)
            _ReportsBaseDB = value
        End Set
    End Property

    ''' <summary>
    ''' Polled by CopyData between steps and by CopyToSqlite and CreateDate at their batch flushes.
    ''' When it is True they stop and return False. Only the constructors set it back to False.
    ''' </summary>
    Private _CancelImport As Boolean

    Public Property CancelImport() As Boolean
        Get
            Return _CancelImport

        End Get
        Set(value As Boolean)
            _CancelImport = value

        End Set
    End Property


End Class
