' Runs a set of database connectivity checks for the form and shows each result as an Ok, Error or
' n.a. label with a green or red background and an elapsed time. Each check also keeps a longer
' text report in a form-level string, which the viewer buttons open. A timer tick starts the
' checks in a fixed order, and the SQL Server labels are filled when bgwSqlServer reports
' completion. TestAdo and TestOdbc first run a SELECT through the Database class and, only when it
' succeeds, call TestRWX to create, fill, read and drop a scratch table, appending that outcome to
' the same report.
#Region "Imports directives"

Imports System.IO

#End Region ' Imports directives

Partial Public Class WadDbTest
    Inherits System.Windows.Forms.Form

#Region "Members"

#End Region ' Members

    ''' <summary>
    ''' Receives the SQL_SERVER_RETURN placed in e.Result. When bNa is set, only the status label
    ''' becomes n.a. and sSqlServer is left as it was. Otherwise sSqlServer takes the returned text
    ''' and gets an Error section when sError is non-blank. The timer is stopped on every outcome,
    ''' so the time label is always filled.
    ''' </summary>
    Private Sub bgwSqlServer_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwSqlServer.RunWorkerCompleted
        Dim tResult As SQL_SERVER_RETURN
        tResult = CType(e.Result, SQL_SERVER_RETURN)
        If tResult.bNa = False Then
            dfSqlServer.Text = "Server : " & sServerName
            sSqlServer = tResult.sText
            ' A blank or whitespace sError counts as success; the database name added to the label
            ' is fixed text, not read from the result.
            If String.IsNullOrWhiteSpace(tResult.sError) Then
                dfSqlServer.Text &= " Database : WinAlldatAldatra"
                dfSqlServerTest.Text = "Ok"
                dfSqlServerTest.BackColor = Color.LightGreen
            Else
                dfSqlServerTest.Text = "Error"
                dfSqlServerTest.BackColor = Color.Red
                sSqlServer &= Environment.NewLine & Environment.NewLine & "Error" & Environment.NewLine & "----------------------------------------" & Environment.NewLine & tResult.sError
            End If
        Else
            dfSqlServerTest.Text = "n.a."
        End If
        oSqlTimer.Stop()
        dfSqlServerTime.Text = oSqlTimer.TimerResultAuto
    End Sub

#Region "TestAdo"

    ''' <summary>
    ''' Runs two Access checks one after another, reusing one DB_Connection for both. The first
    ''' finds the database file through a DSN name chosen by bNorvivexFlag and writes its report to
    ''' sAdoOdbcPath. The second uses sDbPath, with a .db3 extension mapped to .mdb, and writes to
    ''' sAdoPath. Each check has its own timer run and labels, and a blank or missing path gives
    ''' n.a. without assigning the report string.
    ''' </summary>
    Private Sub TestAdo(sDbPath As String, bNorvivexFlag As Boolean)
        Dim sType As String
        Dim oSqliteTimer As New xxlTimer()
        oSqliteTimer.Start()
        If bNorvivexFlag Then
            ' After the first replacement no "ALDATRA" is left, so running this again changes
            ' nothing.
            lbAdoOdbc.Text = lbAdoOdbc.Text.Replace("ALDATRA", "NORVIVEX")
        End If


        Dim sReturn As String
        Dim tConnectionExtern As DB_Connection
        Dim sDataSource As String

        ' Test ADO OLEDB to Access 
        dfAdoOdbcTest.Text = "Test"
        ' Refresh repaints the form so that "Test" is visible before the blocking lookup and
        ' query; the DoEvents below also lets pending messages run.
        Refresh()

        If bNorvivexFlag Then
            sDataSource = Functions.GetOdbcFilepathSimple("winalldatessca")
        Else
            sDataSource = Functions.GetOdbcFilepathSimple("winalldativdk")
        End If
        ' The path is lowercased before it is stored, checked and shown in dfAdoOdbc.
        sDataSource = sDataSource.ToLower
        tConnectionExtern.sDataSource = sDataSource
        Refresh()
        Application.DoEvents()
        If Not String.IsNullOrWhiteSpace(sDataSource) AndAlso Files.ExistFile(sDataSource) Then
            sType = Files.GetFileExtension(sDataSource.ToLower)
            ' Only .mdb and .accdb set the Access type and provider; any other extension leaves
            ' those fields as they are, and a blank provider string leaves sProvider unchanged.
            Select Case sType
                Case ".mdb"
                    tConnectionExtern.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                    Dim sOleDbProvider As String = Functions.GetOLEDBProviderString(False, False)
                    If Not String.IsNullOrWhiteSpace(sOleDbProvider) Then
                        tConnectionExtern.sProvider = sOleDbProvider
                    End If
                Case ".accdb"
                    tConnectionExtern.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                    Dim sNewOleDbProvider As String = Functions.GetOLEDBProviderString(False, True)
                    If Not String.IsNullOrWhiteSpace(sNewOleDbProvider) Then
                        tConnectionExtern.sProvider = sNewOleDbProvider
                    End If
            End Select
            ' The error log path is set only in this branch; the second check below does not set
            ' it, so it keeps whatever value is set here.
            tConnectionExtern.sErrorLogPath = tConnectionIntern.sErrorLogPath

            Using oDatabase = New Database(tConnectionExtern, "tblPatient")
                ' Connectionstring
                sAdoOdbcPath = "ConnectionString"

                sAdoOdbcPath &= Environment.NewLine
                sAdoOdbcPath &= "----------------------------------------"
                sAdoOdbcPath &= Environment.NewLine
                sAdoOdbcPath &= oDatabase.ConnectionString
                If Not String.IsNullOrWhiteSpace(tConnectionExtern.sDataSource) Then
                    ' IsFileReadOnly is tried with True first, then with False. Either hit
                    ' replaces the report begun above with a File section, so only one of the two
                    ' sections appears before SELECT-Test.
                    If Files.IsFileReadOnly(tConnectionExtern.sDataSource, True) Then
                        sAdoOdbcPath = "File"
                        sAdoOdbcPath &= Environment.NewLine
                        sAdoOdbcPath &= "----------------------------------------"
                        sAdoOdbcPath &= Environment.NewLine
                        sAdoOdbcPath &= "Readonly (User Permission)"
                    ElseIf Files.IsFileReadOnly(tConnectionExtern.sDataSource, False) Then
                        sAdoOdbcPath = "File"
                        sAdoOdbcPath &= Environment.NewLine
                        sAdoOdbcPath &= "----------------------------------------"
                        sAdoOdbcPath &= Environment.NewLine
                        sAdoOdbcPath &= "Readonly"
                    End If
                End If
                sAdoOdbcPath &= Environment.NewLine
                sAdoOdbcPath &= Environment.NewLine
                sAdoOdbcPath &= "SELECT-Test"
                sAdoOdbcPath &= Environment.NewLine
                sAdoOdbcPath &= "----------------------------------------"
                sAdoOdbcPath &= Environment.NewLine

                dfAdoOdbc.Text = sDataSource
                ' SqlDataSet returns a blank string on success and error text otherwise; that text
                ' becomes the report's Error section.
                sReturn = oDatabase.SqlDataSet("SELECT ipatid FROM tblPatient")
                If String.IsNullOrWhiteSpace(sReturn) Then
                    dfAdoOdbcTest.Text = "Ok"
                    dfAdoOdbcTest.BackColor = Color.LightGreen
                    sAdoOdbcPath &= "succeeded"
                    ' The read/write test runs only after a successful SELECT and appends its own
                    ' section to sAdoOdbcPath through ByRef. A False result turns the label back
                    ' to Error, while the report still says the SELECT succeeded.
                    If TestRWX(tConnectionExtern, sAdoOdbcPath) = False Then
                        dfAdoOdbcTest.Text = "Error"
                        dfAdoOdbcTest.BackColor = Color.Red
                    End If
                Else
                    sAdoOdbcPath &= "failed"
                    dfAdoOdbcTest.Text = "Error"
                    dfAdoOdbcTest.BackColor = Color.Red
                    sAdoOdbcPath &= Environment.NewLine
                    sAdoOdbcPath &= Environment.NewLine
                    sAdoOdbcPath &= "Error"
                    sAdoOdbcPath &= Environment.NewLine
                    sAdoOdbcPath &= "----------------------------------------"
                    sAdoOdbcPath &= Environment.NewLine
                    sAdoOdbcPath &= sReturn
                End If
            End Using
        Else
            dfAdoOdbcTest.Text = "n.a."
        End If
        oSqliteTimer.Stop()
        dfAdoOdbcTime.Text = oSqliteTimer.TimerResultAuto

        ' Test ADO OLEDB to Access 
        oSqliteTimer = New xxlTimer()
        ' A fresh timer, so the second check's time does not include the first.
        oSqliteTimer.Start()
        dfAdoPathTest.Text = "Test"
        Refresh()
        Application.DoEvents()
        ' Strings.Replace with start 1, count -1 and CompareMethod.Text replaces every .db3
        ' anywhere in the path, regardless of case; for example C:\Data\Wad.DB3 becomes
        ' C:\Data\Wad.mdb. A path without .db3 is checked as given.
        If Not String.IsNullOrWhiteSpace(sDbPath) AndAlso Files.ExistFile(Strings.Replace(sDbPath, ".db3", ".mdb", 1, -1, CompareMethod.Text)) Then
            sType = Files.GetFileExtension(sDbPath.ToLower)
            ' sType comes from the lowercased path, so only a .db3 extension is remapped. For .db3
            ' the data source is the .mdb path; for any other extension it is sDbPath unchanged.
            If sType = ".db3" Then
                sType = ".mdb"
                tConnectionExtern.sDataSource = Strings.Replace(sDbPath, ".db3", ".mdb", 1, -1, CompareMethod.Text)
            Else
                tConnectionExtern.sDataSource = sDbPath
            End If
            Select Case sType
                Case ".mdb"
                    tConnectionExtern.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                    ' Unlike the first check, .mdb here passes True as the first argument. If the
                    ' result is blank, sProvider keeps the value left by the first check, if any;
                    ' the same holds for the type index when the extension matches neither case.
                    Dim sOleDbProvider As String = Functions.GetOLEDBProviderString(True, False)
                    If Not String.IsNullOrWhiteSpace(sOleDbProvider) Then
                        tConnectionExtern.sProvider = sOleDbProvider
                    End If
                Case ".accdb"
                    tConnectionExtern.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                    Dim sOleDbProvider As String = Functions.GetOLEDBProviderString(False, True)
                    If Not String.IsNullOrWhiteSpace(sOleDbProvider) Then
                        tConnectionExtern.sProvider = sOleDbProvider
                    End If
            End Select
            Using oDatabase = New Database(tConnectionExtern, "tblPatient")
                ' Connectionstring
                sAdoPath = "ConnectionString"

                sAdoPath &= Environment.NewLine
                sAdoPath &= "----------------------------------------"
                sAdoPath &= Environment.NewLine
                sAdoPath &= oDatabase.ConnectionString
                If Not String.IsNullOrWhiteSpace(tConnectionExtern.sDataSource) Then
                    If Files.IsFileReadOnly(tConnectionExtern.sDataSource, True) Then
                        sAdoPath = "File"
                        sAdoPath &= Environment.NewLine
                        sAdoPath &= "----------------------------------------"
                        sAdoPath &= Environment.NewLine
                        sAdoPath &= "Readonly (User Permission)"
                    ElseIf Files.IsFileReadOnly(tConnectionExtern.sDataSource, False) Then
                        sAdoPath = "File"
                        sAdoPath &= Environment.NewLine
                        sAdoPath &= "----------------------------------------"
                        sAdoPath &= Environment.NewLine
                        sAdoPath &= "Readonly"
                    End If
                End If
                sAdoPath &= Environment.NewLine
                sAdoPath &= Environment.NewLine
                sAdoPath &= "SELECT-Test"
                sAdoPath &= Environment.NewLine
                sAdoPath &= "----------------------------------------"
                sAdoPath &= Environment.NewLine

                oDatabase.GetProviderVersion()
                ' For .db3 input, the label shows the .mdb path that was actually opened, not
                ' sDbPath.
                dfAdoPath.Text = Strings.Replace(sDbPath, ".db3", ".mdb", 1, -1, CompareMethod.Text)
                sReturn = oDatabase.SqlDataSet("SELECT ipatid FROM tblPatient")
                If String.IsNullOrWhiteSpace(sReturn) Then
                    dfAdoPathTest.Text = "Ok"
                    dfAdoPathTest.BackColor = Color.LightGreen
                    sAdoPath &= "succeeded"
                    If TestRWX(tConnectionExtern, sAdoPath) = False Then
                        dfAdoPathTest.Text = "Error"
                        dfAdoPathTest.BackColor = Color.Red
                    End If
                Else
                    sAdoPath &= "failed"
                    dfAdoPathTest.Text = "Error"
                    dfAdoPathTest.BackColor = Color.Red
                    sAdoPath &= Environment.NewLine
                    sAdoPath &= Environment.NewLine
                    sAdoPath &= "Error"
                    sAdoPath &= Environment.NewLine
                    sAdoPath &= "----------------------------------------"
                    sAdoPath &= Environment.NewLine
                    sAdoPath &= sReturn
                End If
            End Using
        Else
            dfAdoPathTest.Text = "n.a."
        End If
        oSqliteTimer.Stop()
        dfAdoPathTime.Text = oSqliteTimer.TimerResultAuto
    End Sub

#End Region ' TestAdo

#Region "TestOdbc"

    ''' <summary>
    ''' Checks the report database only when the internal connection is SQL Server; any other type
    ''' shows n.a. and leaves sRepOdbc as it was. The other settings come from tConnectionIntern,
    ''' and only the database name and error log path are set here. Success means tblReportInfo can
    ''' be queried.
    ''' </summary>
    Private Sub TestOdbc()
        Dim oSqliteTimer As New xxlTimer()
        oSqliteTimer.Start()

        Dim sDataField As String
        ' Starts blank so that the error block after the Using adds nothing unless the SELECT
        ' returned error text.
        Dim sReturn As String = ""
        Dim tConnectionExtern As DB_Connection

        tConnectionExtern = tConnectionIntern

        dfRepOdbcTest.Text = "Test"
        Refresh()

        If tConnectionExtern.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
            If bNorvivex Then
                ' The report database name follows bNorvivex, not the label or the DSN.
                tConnectionExtern.sDatabase = "WinAlldatNORVIVEXReport"
            Else
                tConnectionExtern.sDatabase = "WinAlldatAldatraReport"
            End If

            tConnectionExtern.sErrorLogPath = tConnectionIntern.sErrorLogPath
            Dim sSqlServerText As String
            sSqlServerText = "Server : " & tConnectionExtern.sServer & " Database : " & tConnectionExtern.sDatabase
            Using oDatabase = New Database(tConnectionExtern, "tblCaseAldatra")
                sRepOdbc = "ConnectionString"

                sRepOdbc &= Environment.NewLine
                sRepOdbc &= "----------------------------------------"
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= oDatabase.ConnectionString

                sDataField = sSqlServerText
                ' The label is the DSN followed directly by the Server/Database text, with no
                ' separator between them.
                dfRepOdbc.Text = tConnectionExtern.sDSN
                If Not String.IsNullOrWhiteSpace(sDataField) Then
                    dfRepOdbc.Text &= sDataField
                End If
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= "SELECT-Test"
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= "----------------------------------------"
                sRepOdbc &= Environment.NewLine

                ' Test if Report exists
                Dim sSql As String = "SELECT lastrun FROM tblReportInfo"
                ' A blank return counts as Ok and starts the read/write test against the same
                ' report database.
                sReturn = oDatabase.SqlDataSet(sSql)
                If String.IsNullOrWhiteSpace(sReturn) Then
                    dfRepOdbcTest.Text = "Ok"
                    dfRepOdbcTest.BackColor = Color.LightGreen
                    sRepOdbc &= "succeeded"
                    If TestRWX(tConnectionExtern, sRepOdbc) = False Then
                        dfRepOdbcTest.Text = "Error"
                        dfRepOdbcTest.BackColor = Color.Red
                    End If
                Else
                    sRepOdbc &= "failed"
                    dfRepOdbcTest.Text = "Error"
                    dfRepOdbcTest.BackColor = Color.Red
                End If
            End Using
            ' Only a failed SELECT reaches this, so the report ends with "SELECT-Test failed"
            ' followed by the Error section.
            If String.IsNullOrWhiteSpace(sReturn) = False Then
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= "Error"
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= "----------------------------------------"
                sRepOdbc &= Environment.NewLine
                sRepOdbc &= sReturn
            End If
        Else
            dfRepOdbcTest.Text = "n.a."
        End If

        oSqliteTimer.Stop()
        dfRepOdbcTime.Text = oSqliteTimer.TimerResultAuto
    End Sub

#End Region ' TestOdbc

#Region "Button handle"

    ''' <summary>
    ''' Each viewer button opens a modal WadTextViewer centred on this form, showing one report
    ''' string built by the checks. The Using disposes the viewer once ShowDialog returns. Only the
    ''' title and the text differ between the buttons.
    ''' </summary>
    Private Sub pbActual_Click(sender As System.Object, e As System.EventArgs) Handles pbActual.Click
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "Actual", sActual, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbSqliteNet_Click(sender As System.Object, e As System.EventArgs) Handles pbSqliteNet.Click
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "SQLite", sSqliteNet, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbSqlitePath_Click(sender As System.Object, e As System.EventArgs) Handles pbSqlitePath.Click
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "SQLite DbPath", sSqlitePath, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbSqliteRep_Click(sender As System.Object, e As System.EventArgs) Handles pbSqliteRep.Click
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "SQLite CyneDexRep", sSqliteRep, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbSqliteLanguage_Click(sender As System.Object, e As System.EventArgs) Handles pbSqliteLanguage.Click
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "SQLIte Language", sSqliteLanguage, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbSqlServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSqlServer.Click
        ' sSqlServer is assigned only in bgwSqlServer_RunWorkerCompleted, and only when that check
        ' applies.
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "SQL Server", sSqlServer, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbAdoPath_Click(sender As System.Object, e As System.EventArgs) Handles pbAdoPath.Click
        ' sAdoPath comes from the second, sDbPath-based check in TestAdo.
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "ADO .Net DbPath", sAdoPath, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbAdoOdbc_Click(sender As System.Object, e As System.EventArgs) Handles pbAdoOdbc.Click
        ' sAdoOdbcPath comes from the first, DSN-based check in TestAdo.
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "ADO .Net", sAdoOdbcPath, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbOdbc_Click(sender As System.Object, e As System.EventArgs)
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "ODBC", sOdbc, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

    Private Sub pbRepOdbc_Click(sender As System.Object, e As System.EventArgs) Handles pbRepOdbc.Click
        ' sRepOdbc comes from TestOdbc and keeps its last value when that check shows n.a.
        Using oTextViewer As WadTextViewer = New WadTextViewer(tConnectionIntern, "ODBC CyneDexRep", sRepOdbc, Me.Font.Size, "", nVersion, oOptions, True, False, False)
            oTextViewer.StartPosition = FormStartPosition.CenterParent
            oTextViewer.ShowDialog()
        End Using
    End Sub

#End Region ' Button handle

#Region "dtTimer_Tick"

    ''' <summary>
    ''' Stopping and disabling the timer before any check starts means the sequence runs once per
    ''' timer start, even though the checks call DoEvents. The checks run on the UI thread in this
    ''' order, and the SQL Server labels are filled later by bgwSqlServer_RunWorkerCompleted.
    ''' </summary>
    Private Sub dtTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTimer.Tick
        dtTimer.Stop()
        dtTimer.Enabled = False

        ' SQLite Dll Check
        TestActual(tConnectionIntern)

        ' ADO Odbc Check
        TestAdo(sDatabasePath, bNorvivex)

        ' Sql Server
        TestSqlServer(sServerName, sUserId, sUserPass)

        ' SQLite Database Check
        TestSqlite(sDatabasePath)

        ' Odbc
        TestOdbc()
    End Sub

#End Region ' dtTimer_Tick

    Private Sub pbSysteminfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSysteminfo.Click
        ' The dialog is not shown inside the click handler; it opens on timerTimerStart's next
        ' tick.
        timerTimerStart.Enabled = True
    End Sub

#Region "timerTimerStart_Tick"

    Private Sub timerTimerStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerTimerStart.Tick
        ' Disabling the timer first means one click opens one dialog.
        timerTimerStart.Enabled = False

        Dim tConnectionExtern As DB_Connection

        tConnectionExtern = tConnectionIntern

        ' A non-blank sReserve1 is used as the data source passed to the Systeminfo dialog.
        If Not String.IsNullOrWhiteSpace(tConnectionExtern.sReserve1) Then
            tConnectionExtern.sDataSource = tConnectionExtern.sReserve1
        End If

        Using oSysteminfo As New Systeminfo(oAboutForm, tConnectionExtern, nVersion, "", nStyle)
            oSysteminfo.StartPosition = FormStartPosition.CenterParent
            ' Tab page backgrounds are set to SystemColors.Control only when nStyle is 0. Without
            ' a ClassicTabPage option this is the default; when the option is present, it applies
            ' only if its value converts to True.
            If nStyle = 0 Then
                If oOptions.ContainsKey("ClassicTabPage") Then
                    If CBool(oOptions("ClassicTabPage")) = True Then
                        oSysteminfo.tpCulture.BackColor = SystemColors.Control
                        oSysteminfo.tpGenerally.BackColor = SystemColors.Control
                        oSysteminfo.tpGraphic.BackColor = SystemColors.Control
                        oSysteminfo.tpHardware.BackColor = SystemColors.Control
                        oSysteminfo.tpInternet.BackColor = SystemColors.Control
                    End If
                Else
                    oSysteminfo.tpCulture.BackColor = SystemColors.Control
                    oSysteminfo.tpGenerally.BackColor = SystemColors.Control
                    oSysteminfo.tpGraphic.BackColor = SystemColors.Control
                    oSysteminfo.tpHardware.BackColor = SystemColors.Control
                    oSysteminfo.tpInternet.BackColor = SystemColors.Control
                End If
            End If
            oSysteminfo.ShowDialog()
        End Using
    End Sub

#End Region ' timerTimerStart_Tick

#Region "Test RWX"

    ''' <summary>
    ''' Creates, writes and reads a scratch table through the given connection, and appends an
    ''' XWR-Test section to sText through ByRef, one line per step. Each step is judged by a blank
    ''' status string. A failed step makes the result False, but the later steps still run. The
    ''' table is dropped before and after the steps, and both drop results are ignored.
    ''' </summary>
    Private Shared Function TestRWX(ByVal tConnection As DB_Connection, ByRef sText As String) As Boolean
        Dim tListData As String() = Nothing
        Dim sFieldData As String = ""
        Dim sStatus As String = ""
        Dim bOk As Boolean = True

        ' Test RWX
        Using oDatabase As Database = New Database(tConnection, "tblDbTest")


            ' Dropping first clears a table left by an earlier run; when no such table exists, the
            ' returned status is ignored.
            oDatabase.ExecuteSql("DROP TABLE tblDbTest")
            sFieldData &= Environment.NewLine
            sFieldData &= Environment.NewLine
            sFieldData &= "XWR-Test"
            sFieldData &= Environment.NewLine
            sFieldData &= "----------------------------------------"
            sFieldData &= Environment.NewLine
            sFieldData &= "Execute : "
            sStatus = oDatabase.ExecuteSql("CREATE TABLE tblDbTest (fallid INTEGER NOT NULL)")
            If String.IsNullOrWhiteSpace(sStatus) Then
                sFieldData &= "succeeded"
            Else
                sFieldData &= "failed"
                bOk = False
            End If
            sFieldData &= Environment.NewLine
            sFieldData &= "Write : "
            ' 123456 is the marker read back below, and it must match the string compared there.
            sStatus = oDatabase.ExecuteSql("INSERT INTO tblDbTest (fallid) VALUES (123456)")
            If String.IsNullOrWhiteSpace(sStatus) Then
                sFieldData &= "succeeded"
            Else
                sFieldData &= "failed"
                bOk = False
            End If
            sFieldData &= Environment.NewLine
            sFieldData &= "Read : "
            sStatus = oDatabase.SqlDataSet("SELECT fallid FROM tblDbTest")
            ' The read counts only when the SELECT returned blank and the first field of row 0
            ' equals the text 123456.
            oDatabase.GetDataRow(tListData, 0)
            If String.IsNullOrWhiteSpace(sStatus) AndAlso tListData(0) = "123456" Then
                sFieldData &= "succeeded"
            Else
                sFieldData &= "failed"
                bOk = False
            End If
            ' The section is appended only after all three steps, so sText gets the whole block at
            ' once.
            sText &= sFieldData
            oDatabase.ExecuteSql("DROP TABLE tbldBTest")
        End Using
        Return bOk
    End Function

#End Region ' Test RWX

End Class
