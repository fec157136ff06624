' Runs connectivity checks against several databases and shows each result on the form. TestSqlite
' checks four SQLite files one after another on the UI thread. For each file it times the check,
' opens a Database, and builds a text report (connection string, read-only state, SELECT result)
' in a form-level string. It then colors a status field and calls TestRWX. TestSqlServer instead
' packs the server and credentials into SQL_SERVER_PARAMS and starts bgwSqlServer, whose DoWork
' handler runs the same style of check off the UI thread and returns a SQL_SERVER_RETURN through
' e.Result. Both paths treat a blank return from SqlDataSet as success and any returned text as
' the error message.
Imports System.ComponentModel
Imports System.IO

Partial Public Class WadDbTest
  Inherits System.Windows.Forms.Form

#Region " Variables "
#End Region

#Region " Controls "
#End Region

#Region "Sqlite"
  ''' <summary>
  ''' All four sections follow the same pattern. Each status field shows "Test" while running, then
  ''' "Ok" (light green) or "Error" (red) after a query, or "n.a." when the file is missing or
  ''' GetDBVersion returns blank. Only the second section uses sDbPath.
  ''' </summary>
  Private Sub TestSqlite(ByVal sDbPath As String)
    Dim oTimer As xxlTimer
    ' One DB_Connection is shared by all four sections. Each section resets only sDataSource and
    ' nDatabaseTypeIndex, so every other field, such as sErrorLogPath set in the first section,
    ' stays as an earlier section left it.
    Dim tConnection As DB_Connection

    'Default
    oTimer = New xxlTimer
    ' The timer spans the file lookup, open, query and TestRWX, so the time shown covers the whole
    ' section, including the "n.a." path.
    oTimer.Start()
    tConnection = New DB_Connection
    dfSqliteNetTest.Text = "Test"
    ' Refresh followed by DoEvents lets the "Test" text paint before the synchronous database work
    ' below blocks the UI thread.
    Me.Refresh()
    Application.DoEvents()
    If ExistFile(Path.Combine(GetBaseDirectory, "WinAlldataldatra.db3")) Then
      tConnection.sDataSource = Path.Combine(GetBaseDirectory, "WinAlldataldatra.db3")
      tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
      tConnection.sErrorLogPath = tConnectionIntern.sErrorLogPath
      ' The Database is disposed at End Using, before the timer stops; the second argument names
      ' the table that this section later queries.
      Using oDatabase As New Database(tConnection, "tblPatient")
        sSqliteNet = "ConnectionString"
        sSqliteNet += Environment.NewLine
        sSqliteNet += "----------------------------------------"
        sSqliteNet += Environment.NewLine
        sSqliteNet += oDatabase.ConnectionString
        ' The user-permission check comes first, so when both checks would hold, only "Readonly
        ' (User Permission)" is appended; at most one read-only block is ever added.
        If IsFileReadOnly(tConnection.sDataSource, True) Then
          sSqliteNet += Environment.NewLine
          sSqliteNet += Environment.NewLine
          sSqliteNet += "File"
          sSqliteNet += Environment.NewLine
          sSqliteNet += "----------------------------------------"
          sSqliteNet += Environment.NewLine
          sSqliteNet += "Readonly (User Permission)"
        ElseIf IsFileReadOnly(tConnection.sDataSource) Then
          sSqliteNet += Environment.NewLine
          sSqliteNet += Environment.NewLine
          sSqliteNet += "File"
          sSqliteNet += Environment.NewLine
          sSqliteNet += "----------------------------------------"
          sSqliteNet += Environment.NewLine
          sSqliteNet += "Readonly"
        End If
        ' A blank version means the SELECT is skipped and the status becomes "n.a." rather than
        ' "Error". In that case sSqliteNet holds only the connection-string and read-only parts.
        If Not String.IsNullOrWhiteSpace(oDatabase.GetDBVersion) Then
          sSqliteNet += Environment.NewLine
          sSqliteNet += Environment.NewLine
          sSqliteNet += "SELECT-Test"
          sSqliteNet += Environment.NewLine
          sSqliteNet += "----------------------------------------"
          sSqliteNet += Environment.NewLine
          dfSqliteNet.Text = Path.Combine(GetBaseDirectory, "WinAlldataldatra.db3").ToLower
          ' SqlDataSet's return is read as error text. Empty or whitespace means the SELECT ran
          ' without error; any other text becomes the failure message appended under the "Error"
          ' heading.
          Dim sData As String = oDatabase.SqlDataSet("SELECT ipatid FROM tblPatient")
          If String.IsNullOrWhiteSpace(sData) Then
            dfSqliteNetTest.Text = "Ok"
            dfSqliteNetTest.BackColor = Color.LightGreen
            sSqliteNet += "succeeded"
            ' TestRWX receives the same connection and report string. A False result replaces the
            ' green "Ok" with a red "Error", so a section ends green only when both the SELECT and
            ' TestRWX pass.
            If TestRWX(tConnection, sSqliteNet) = False Then
              dfSqliteNetTest.Text = "Error"
              dfSqliteNetTest.BackColor = Color.Red
            End If
          Else
            sSqliteNet += "failed"
            dfSqliteNetTest.Text = "Error"
            dfSqliteNetTest.BackColor = Color.Red
            sSqliteNet += Environment.NewLine
            sSqliteNet += Environment.NewLine
            sSqliteNet += "Error"
            sSqliteNet += Environment.NewLine
            sSqliteNet += "----------------------------------------"
            sSqliteNet += Environment.NewLine
            sSqliteNet += sData
          End If
        Else
          dfSqliteNetTest.Text = "n.a."
        End If
      End Using
    Else
      dfSqliteNetTest.Text = "n.a."
    End If
    ' Stop and TimerResultAuto run after the If, so a time is shown for every outcome, including
    ' "n.a.".
    oTimer.Stop()
    dfSqliteNetTime.Text = oTimer.TimerResultAuto
    'Default

    'Path
    oTimer = New xxlTimer
    oTimer.Start()
    dfSqlitePathTest.Text = "Test"
    Me.Refresh()
    Application.DoEvents()
    ' Only the directory that GetFileDirectory derives from sDbPath is used; the file opened is
    ' WinAlldataldatra.db3 within that directory.
    Dim sDirectory As String = GetFileDirectory(sDbPath)
    If ExistFile(Path.Combine(sDirectory, "WinAlldataldatra.db3")) Then
      tConnection.sDataSource = Path.Combine(sDirectory, "WinAlldataldatra.db3")
      tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
      Using oDatabase As New Database(tConnection, "tblPatient")
        sSqlitePath = "ConnectionString"
        sSqlitePath += Environment.NewLine
        sSqlitePath += "----------------------------------------"
        sSqlitePath += Environment.NewLine
        sSqlitePath += oDatabase.ConnectionString
        If IsFileReadOnly(tConnection.sDataSource, True) Then
          sSqlitePath += Environment.NewLine
          sSqlitePath += Environment.NewLine
          sSqlitePath += "File"
          sSqlitePath += Environment.NewLine
          sSqlitePath += "----------------------------------------"
          sSqlitePath += Environment.NewLine
          sSqlitePath += "Readonly (User Permission)"
        ElseIf IsFileReadOnly(tConnection.sDataSource) Then
          sSqlitePath += Environment.NewLine
          sSqlitePath += Environment.NewLine
          sSqlitePath += "File"
          sSqlitePath += Environment.NewLine
          sSqlitePath += "----------------------------------------"
          sSqlitePath += Environment.NewLine
          sSqlitePath += "Readonly"
        End If
        If Not String.IsNullOrWhiteSpace(oDatabase.GetDBVersion) Then
          sSqlitePath += Environment.NewLine
          sSqlitePath += Environment.NewLine
          sSqlitePath += "SELECT-Test"
          sSqlitePath += Environment.NewLine
          sSqlitePath += "----------------------------------------"
          sSqlitePath += Environment.NewLine
          dfSqlitePath.Text = Path.Combine(sDirectory, "WinAlldataldatra.db3").ToLower
          Dim sData As String = oDatabase.SqlDataSet("SELECT ipatid FROM tblPatient")
          If String.IsNullOrWhiteSpace(sData) Then
            dfSqlitePathTest.Text = "Ok"
            dfSqlitePathTest.BackColor = Color.LightGreen
            sSqlitePath += "succeeded"
            If TestRWX(tConnection, sSqlitePath) = False Then
              dfSqlitePathTest.Text = "Error"
              dfSqlitePathTest.BackColor = Color.Red
            End If
          Else
            sSqlitePath += "failed"
            dfSqlitePathTest.Text = "Error"
            dfSqlitePathTest.BackColor = Color.Red
            sSqlitePath += Environment.NewLine
            sSqlitePath += Environment.NewLine
            sSqlitePath += "Error"
            sSqlitePath += Environment.NewLine
            sSqlitePath += "----------------------------------------"
            sSqlitePath += Environment.NewLine
            sSqlitePath += sData
          End If
        Else
          dfSqlitePathTest.Text = "n.a."
        End If
      End Using
    Else
      dfSqlitePathTest.Text = "n.a."
    End If
    oTimer.Stop()
    dfSqlitePathTime.Text = oTimer.TimerResultAuto
    'Path

    'Rep
    oTimer = New xxlTimer
    oTimer.Start()
    dfSqliteRepTest.Text = "Test"
    Me.Refresh()
    Application.DoEvents()
    ' The same check runs against CyneDexRep.db3 in the base directory, opened on tblReportInfo
    ' and queried on its lastrun column. Results go to sSqliteRep and the dfSqliteRep fields.
    If ExistFile(Path.Combine(GetBaseDirectory, "CyneDexRep.db3")) Then
      tConnection.sDataSource = Path.Combine(GetBaseDirectory, "CyneDexRep.db3")
      tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
      Using oDatabase As New Database(tConnection, "tblReportInfo")
        sSqliteRep = "ConnectionString"
        sSqliteRep += Environment.NewLine
        sSqliteRep += "----------------------------------------"
        sSqliteRep += Environment.NewLine
        sSqliteRep += oDatabase.ConnectionString
        If IsFileReadOnly(tConnection.sDataSource, True) Then
          sSqliteRep += Environment.NewLine
          sSqliteRep += Environment.NewLine
          sSqliteRep += "File"
          sSqliteRep += Environment.NewLine
          sSqliteRep += "----------------------------------------"
          sSqliteRep += Environment.NewLine
          sSqliteRep += "Readonly (User Permission)"
        ElseIf IsFileReadOnly(tConnection.sDataSource) Then
          sSqliteRep += Environment.NewLine
          sSqliteRep += Environment.NewLine
          sSqliteRep += "File"
          sSqliteRep += Environment.NewLine
          sSqliteRep += "----------------------------------------"
          sSqliteRep += Environment.NewLine
          sSqliteRep += "Readonly"
        End If
        If Not String.IsNullOrWhiteSpace(oDatabase.GetDBVersion) Then
          sSqliteRep += Environment.NewLine
          sSqliteRep += Environment.NewLine
          sSqliteRep += "SELECT-Test"
          sSqliteRep += Environment.NewLine
          sSqliteRep += "----------------------------------------"
          sSqliteRep += Environment.NewLine
          dfSqliteRep.Text = Path.Combine(GetBaseDirectory, "CyneDexRep.db3").ToLower
          Dim sSQL As String = "SELECT lastrun FROM tblReportInfo"
          Dim sData As String = oDatabase.SqlDataSet(sSQL)
          If String.IsNullOrWhiteSpace(sData) Then
            dfSqliteRepTest.Text = "Ok"
            dfSqliteRepTest.BackColor = Color.LightGreen
            sSqliteRep += "succeeded"
            If TestRWX(tConnection, sSqliteRep) = False Then
              dfSqliteRepTest.Text = "Error"
              dfSqliteRepTest.BackColor = Color.Red
            End If
          Else
            sSqliteRep += "failed"
            dfSqliteRepTest.Text = "Error"
            dfSqliteRepTest.BackColor = Color.Red
            sSqliteRep += Environment.NewLine
            sSqliteRep += Environment.NewLine
            sSqliteRep += "Error"
            sSqliteRep += Environment.NewLine
            sSqliteRep += "----------------------------------------"
            sSqliteRep += Environment.NewLine
            sSqliteRep += sData
          End If
        Else
          dfSqliteRepTest.Text = "n.a."
        End If
      End Using
    Else
      dfSqliteRepTest.Text = "n.a."
    End If
    oTimer.Stop()
    dfSqliteRepTime.Text = oTimer.TimerResultAuto
    'Rep

    'Language
    oTimer = New xxlTimer
    oTimer.Start()
    dfSqliteLanguageTest.Text = "Test"
    Me.Refresh()
    Application.DoEvents()
    ' The last section checks Language.db3 in the base directory through the LANGUAGE_SETTINGS
    ' table. Results go to sSqliteLanguage and the dfSqliteLanguage fields.
    If ExistFile(Path.Combine(GetBaseDirectory, "Language.db3")) Then
      tConnection.sDataSource = Path.Combine(GetBaseDirectory, "Language.db3")
      tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
      Using oDatabase As New Database(tConnection, "LANGUAGE_SETTINGS")
        sSqliteLanguage = "ConnectionString"
        sSqliteLanguage += Environment.NewLine
        sSqliteLanguage += "----------------------------------------"
        sSqliteLanguage += Environment.NewLine
        sSqliteLanguage += oDatabase.ConnectionString
        If IsFileReadOnly(tConnection.sDataSource, True) Then
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "File"
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "----------------------------------------"
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "Readonly (User Permission)"
        ElseIf IsFileReadOnly(tConnection.sDataSource) Then
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "File"
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "----------------------------------------"
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "Readonly"
        End If
        If Not String.IsNullOrWhiteSpace(oDatabase.GetDBVersion) Then
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "SELECT-Test"
          sSqliteLanguage += Environment.NewLine
          sSqliteLanguage += "----------------------------------------"
          sSqliteLanguage += Environment.NewLine
          dfSqliteLanguage.Text = Path.Combine(GetBaseDirectory, "Language.db3").ToLower
          Dim sSQL As String = "SELECT LANGUAGE FROM LANGUAGE_SETTINGS"
          Dim sData As String = oDatabase.SqlDataSet(sSQL)
          If String.IsNullOrWhiteSpace(sData) Then
            dfSqliteLanguageTest.Text = "Ok"
            dfSqliteLanguageTest.BackColor = Color.LightGreen
            sSqliteLanguage += "succeeded"
            If TestRWX(tConnection, sSqliteLanguage) = False Then
              dfSqliteLanguageTest.Text = "Error"
              dfSqliteLanguageTest.BackColor = Color.Red
            End If
          Else
            sSqliteLanguage += "failed"
            dfSqliteLanguageTest.Text = "Error"
            dfSqliteLanguageTest.BackColor = Color.Red
            sSqliteLanguage += Environment.NewLine
            sSqliteLanguage += Environment.NewLine
            sSqliteLanguage += "Error"
            sSqliteLanguage += Environment.NewLine
            sSqliteLanguage += "----------------------------------------"
            sSqliteLanguage += Environment.NewLine
            sSqliteLanguage += sData
          End If
        Else
          dfSqliteLanguageTest.Text = "n.a."
        End If
      End Using
    Else
      dfSqliteLanguageTest.Text = "n.a."
    End If
    oTimer.Stop()
    dfSqliteLanguageTime.Text = oTimer.TimerResultAuto
    'Language

  End Sub
#End Region

#Region "SqlServer"

#Region "Test"
  ''' <summary>
  ''' This method only starts the check. It returns as soon as the worker is queued, so
  ''' dfSqlServerTest still shows "Test" and oSqlTimer is still running at that point.
  ''' RunWorkerAsync throws InvalidOperationException if bgwSqlServer is still busy from an earlier
  ''' call.
  ''' </summary>
  Private Sub TestSqlServer(ByVal sServer As String, ByVal sUser As String, ByVal sPass As String)
    oSqlTimer.Start()
    dfSqlServerTest.Text = "Test"
    Me.Refresh()
    Application.DoEvents()
    ' This default only changes the sServerName field. The worker gets its server from the sServer
    ' argument, with the same local default when that argument is empty.
    If String.IsNullOrWhiteSpace(sServerName) Then
      sServerName = "localhost"
    End If
    ' The parameters travel as one object because RunWorkerAsync takes a single argument. sUser
    ' and sPass pass through unchanged, including Nothing, which decides the login mode in the
    ' worker.
    Dim tParams As SQL_SERVER_PARAMS = New SQL_SERVER_PARAMS
    tParams.sServer = If(String.IsNullOrWhiteSpace(sServer), "localhost", sServer)
    tParams.sUser = sUser
    tParams.sPass = sPass
    bgwSqlServer.RunWorkerAsync(tParams)
  End Sub

#End Region

#Region "Thread"
  ''' <summary>
  ''' This handler runs on a thread-pool thread and writes to no control. It builds its own
  ''' DB_Connection from the parameters and the form fields tConnectionIntern and bNorvivex.
  ''' BackgroundWorker catches any exception thrown here and reports it on completion instead of
  ''' letting it reach the UI thread.
  ''' </summary>
  Private Sub bgwSqlServer_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwSqlServer.DoWork
    Dim oParams As Object = e.Argument
    Dim tParams As SQL_SERVER_PARAMS
    Dim tSQLServerReturn As SQL_SERVER_RETURN
    Dim tConnection As DB_Connection

    ' A missing argument falls back to a fresh SQL_SERVER_PARAMS, so the rest of the method sees
    ' whatever defaults that type gives.
    If oParams Is Nothing Then
      tParams = New SQL_SERVER_PARAMS
    Else
      tParams = CType(oParams, SQL_SERVER_PARAMS)
    End If
    tSQLServerReturn = New SQL_SERVER_RETURN
    tConnection = New DB_Connection
    tSQLServerReturn.bNa = False
    ' SQL Server is reached through sServer and sDatabase, so sDataSource is cleared.
    tConnection.sDataSource = ""
    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
    ' Integrated security is used only when both credentials are Nothing. Empty strings are not
    ' Nothing, so sUser = "" and sPass = "" give a SQL login with blank credentials, and one
    ' Nothing paired with one set value also takes the login path.
    If tParams.sUser Is Nothing And tParams.sPass Is Nothing Then
      tConnection.bTrustedConnection = True
    Else
      tConnection.bTrustedConnection = False
      tConnection.sUserId = tParams.sUser
      tConnection.sPassword = tParams.sPass
    End If
    tConnection.sErrorLogPath = tConnectionIntern.sErrorLogPath
    tConnection.sServer = tParams.sServer
    ' bNorvivex alone decides which server database is tested.
    If bNorvivex Then
      tConnection.sDatabase = "winalldatessca"
    Else
      tConnection.sDatabase = "winalldataldatra"
    End If

    'using-Statement garantiert Dispose() des Objektes
    Using oDatabase As New Database(tConnection, "tblPatient")

      ' sText gets the same report layout as the SQLite checks but without the read-only block,
      ' since there is no local file to inspect.
      tSQLServerReturn.sText = "ConnectionString"
      tSQLServerReturn.sText += Environment.NewLine
      tSQLServerReturn.sText += "----------------------------------------"
      tSQLServerReturn.sText += Environment.NewLine
      tSQLServerReturn.sText += oDatabase.ConnectionString
      Dim sVersion As String = oDatabase.GetDBVersion
      ' A blank version sets bNa and skips the SELECT, so sError is not assigned on that path.
      If Not String.IsNullOrWhiteSpace(sVersion) Then
        tSQLServerReturn.sText += Environment.NewLine
        tSQLServerReturn.sText += Environment.NewLine
        tSQLServerReturn.sText += "SELECT-Test"
        tSQLServerReturn.sText += Environment.NewLine
        tSQLServerReturn.sText += "----------------------------------------"
        tSQLServerReturn.sText += Environment.NewLine
        ' sError holds SqlDataSet's return directly: blank means the SELECT succeeded, and any
        ' other text is the error message. sText records only "succeeded" or "failed".
        tSQLServerReturn.sError = oDatabase.SqlDataSet("SELECT ipatid FROM tblPatient")
        If String.IsNullOrWhiteSpace(tSQLServerReturn.sError) Then
          tSQLServerReturn.sText += "succeeded"
        Else
          tSQLServerReturn.sText += "failed"
        End If
      Else
        '############ n.a. ############
        tSQLServerReturn.bNa = True
      End If
    End Using

    ' TestRWX runs after the Database has been disposed, and only while sError is blank. That also
    ' holds on the n.a. path whenever sError starts out empty. A TestRWX failure replaces sError
    ' with a fixed message rather than adding to sText.
    If String.IsNullOrWhiteSpace(tSQLServerReturn.sError) Then
      If TestRWX(tConnection, tSQLServerReturn.sText) = False Then
        tSQLServerReturn.sError = "XWR-Test failed"
      End If
    End If
    ' Assigning e.Result is how this SQL_SERVER_RETURN reaches the RunWorkerCompleted event; bNa,
    ' sText and sError together carry the outcome.
    e.Result = tSQLServerReturn
  End Sub

#End Region

#End Region

End Class
