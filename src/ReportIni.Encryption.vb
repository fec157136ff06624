' Provides the report start-settings form's code for testing a connection to a report database,
' changing the report password on a background worker, briefly revealing password fields, opening
' the manual on F1, and saving key-file, salt and round options. Both InitConnection overloads
' fill the shared tConnection structure, replace dbData, and then prove the connection by querying
' REPORT_BASE. The password change copies the form inputs into a CHANGE_PWD value before the
' worker starts, so the worker thread reads no controls. The completed handler re-enables the form
' and syncs the encryption controls from oReport. The salt options are read and written through
' oReport.Connection, so oReport must be set before they are used.
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Management
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports Controls1
Imports cynedex.Functions

Partial Public Class ReportIni
    Inherits System.Windows.Forms.Form

#Region " Steuerungstools declarations "


#End Region

#Region " Datenquellenvariablen declarations "

    ''' <summary>
    ''' Picks the driver from the file extension, case-insensitively: .mdb and .accdb use Access,
    ''' and .db3 uses SQLite. Any other extension leaves tConnection and dbData unchanged. Returns
    ''' True only if the file exists and the REPORT_BASE query reports no error. A query error shows
    ''' a message and returns False. A missing file returns False without a message.
    ''' </summary>
    Private Function InitConnection(sFile As String, Optional sPassword As String = "") As Boolean

        Select Case Files.GetFileExtension(sFile).ToLower()
            Case ".mdb"
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.bTrustedConnection = False
                tConnection.bLog = True
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sPassword = sPassword
                ' The .mdb and .accdb branches differ only in the second argument passed to
                ' GetOLEDBProviderString.
                tConnection.sProvider = Functions.GetOLEDBProviderString(True, False)
                dbData = New Database(tConnection, "")
            Case ".accdb"
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                tConnection.bTrustedConnection = False
                tConnection.bLog = True
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sPassword = sPassword
                tConnection.sProvider = Functions.GetOLEDBProviderString(True, True)
                dbData = New Database(tConnection, "")
            Case ".db3"
                tConnection.sServer = ""
                tConnection.sDatabase = ""
                tConnection.sDataSource = sFile
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                tConnection.bTrustedConnection = False
                tConnection.bLog = True
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                ' The SQLite branch sets no password or provider, so tConnection keeps whatever
                ' sPassword and sProvider an earlier call stored.
                dbData = New Database(tConnection, "")
        End Select

        ' The existence check runs after dbData has been rebuilt, so a missing file still replaces
        ' dbData before False is returned.
        If Files.ExistFile(sFile) Then
            Dim sError As String
            ' SqlDataSet returns error text, and an empty or whitespace result is treated as
            ' success.
            sError = dbData.SqlDataSet("SELECT * FROM REPORT_BASE")
            If String.IsNullOrWhiteSpace(sError) Then
                Return True
            Else
                MessageBox.Show(oLanguage.CT("Datenbankfehler: " & sError), pbTestConnection.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Matches the type name case-insensitively against "sqlserver", "postgresql" and "mysql".
    ''' There is no existence check here, so any failing query shows the error message and returns
    ''' False.
    ''' </summary>
    Private Function InitConnection(sDatabaseType As String, sServer As String, sUser As String, sPassword As String, bTrustedConnection As Boolean, sReportDatabase As String, sSchema As String) As Boolean

        Select Case sDatabaseType.ToLower()

            Case "sqlserver"
                ' The trusted branch sets no user or password, so values from earlier calls stay
                ' in tConnection.
                If bTrustedConnection Then
                    tConnection.sDataSource = ""
                    tConnection.sServer = sServer
                    tConnection.sDatabase = sReportDatabase
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                    tConnection.bTrustedConnection = True
                    tConnection.bLog = True
                    tConnection.bTransaction = True
                    tConnection.bCreateDatabaseFile = True
                    dbData = New Database(tConnection, "")
                Else
                    tConnection.sDataSource = ""
                    tConnection.sServer = sServer
                    tConnection.sDatabase = sReportDatabase
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER
                    tConnection.bTrustedConnection = False
                    tConnection.bLog = True
                    tConnection.bTransaction = True
                    tConnection.bCreateDatabaseFile = True
                    tConnection.sUserId = sUser
                    tConnection.sPassword = sPassword
                    dbData = New Database(tConnection, "")
                End If
            Case "postgresql"
                tConnection.sDataSource = ""
                tConnection.sServer = sServer
                tConnection.sDatabase = sReportDatabase
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_POSTGRESQL
                tConnection.bTrustedConnection = False
                tConnection.bLog = True
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sUserId = sUser
                tConnection.sPassword = sPassword
                dbData = New Database(tConnection, "")

            Case "mysql"
                tConnection.sDataSource = ""
                tConnection.sServer = sServer
                tConnection.sDatabase = sReportDatabase
                tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_MYSQL
                tConnection.bTrustedConnection = False
                tConnection.bLog = True
                tConnection.bTransaction = True
                tConnection.bCreateDatabaseFile = True
                tConnection.sUserId = sUser
                tConnection.sPassword = sPassword
                dbData = New Database(tConnection, "")
        End Select

        ' A schema prefixes the table name: "rpt" gives "SELECT * FROM rpt.REPORT_BASE". A
        ' whitespace-only schema counts as no schema.
        If Not String.IsNullOrWhiteSpace(sSchema) Then
            Dim sError As String
            sError = dbData.SqlDataSet("SELECT * FROM " & sSchema & ".REPORT_BASE")
            If String.IsNullOrWhiteSpace(sError) Then
                Return True
            Else
                MessageBox.Show(oLanguage.CT("Datenbankfehler: " & sError), pbTestConnection.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim sError As String
            sError = dbData.SqlDataSet("SELECT * FROM REPORT_BASE")
            If String.IsNullOrWhiteSpace(sError) Then
                Return True
            Else
                MessageBox.Show(oLanguage.CT("Datenbankfehler: " & sError), pbTestConnection.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Together with the fullscreen handler, enforces the rule that close protection requires
    ''' fullscreen. Setting the other box fires its handler once, and its condition is already met,
    ''' so the two handlers do not loop.
    ''' </summary>
    Private Sub cbCloseprotection_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbCloseprotection.CheckedChanged
        If cbCloseprotection.Checked Then
            cbFullscreen.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecking fullscreen also drops close protection; checking fullscreen leaves close
    ''' protection as it is.
    ''' </summary>
    Private Sub cbFullscreen_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles cbFullscreen.CheckedChanged
        If Not cbFullscreen.Checked Then
            cbCloseprotection.Checked = False
        End If
    End Sub
#End Region

#Region "Report Datei"

    ''' <summary>
    ''' Holds the inputs copied off the form, so the worker thread never reads controls.
    ''' </summary>
    Private Structure CHANGE_PWD
        Dim sOld As String
        Dim sNew As String
        Dim oReport As Report
    End Structure
    ''' <summary>
    ''' sTime is later shown as the caption of the success message box.
    ''' </summary>
    Private Structure CHANGE_PWD_RESULT
        Dim bResult As Boolean
        Dim sTime As String
    End Structure
    Private Sub pbCrypt_Click(sender As System.Object, e As System.EventArgs) Handles pbCrypt.Click
        ' Masking all three fields first ensures no password stays revealed while the change runs.
        dfCryptOld.UseSystemPasswordChar = True
        dfCrypt.UseSystemPasswordChar = True
        dfCrypt2.UseSystemPasswordChar = True
        ' Only the new password and its confirmation are compared here. The old password is simply
        ' handed to ChangePassword.
        If dfCrypt.Text = dfCrypt2.Text Then
            ' Disabling the whole form blocks input, including a second RunWorkerAsync call, which
            ' would throw while the worker is busy. RunWorkerCompleted enables the form again.
            Me.Enabled = False
            Dim tInput As New CHANGE_PWD
            tInput.sOld = dfCryptOld.Text
            tInput.sNew = dfCrypt.Text
            tInput.oReport = oReport
            bgwChangePwd.RunWorkerAsync(tInput)
        Else
            MessageBox.Show(oLanguage.CT("Eingegebene Kennwörter stimmen nicht überein!"), oLanguage.CT("Report"))
        End If
    End Sub

    ''' <summary>
    ''' Shows the report's password-change error text in a modal viewer; Using disposes the viewer
    ''' after it closes.
    ''' </summary>
    Private Sub oReport_ChangePasswordError(sender As System.Object, e As TextEventArgs) Handles oReport.ChangePasswordError
        Using oErrorText As New TextViewer(oLanguage.Style, e.ToString(), oLanguage.CT("Fehler bei der Kennwortänderung"), True)
            oErrorText.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Toggles the mask on the old-password field; the timer's Tick handler masks it again.
    ''' </summary>
    Private Sub pbCryptOld_Click(sender As System.Object, e As System.EventArgs) Handles pbCryptOld.Click
        dfCryptOld.UseSystemPasswordChar = Not dfCryptOld.UseSystemPasswordChar
        oTimerCryptOld.Enabled = True
        oTimerCryptOld.Start()
    End Sub
    Private Sub pbCrypt1_Click(sender As System.Object, e As System.EventArgs) Handles pbCrypt1.Click
        dfCrypt.UseSystemPasswordChar = Not dfCrypt.UseSystemPasswordChar
        oTimerCrypt.Enabled = True
        oTimerCrypt.Start()
    End Sub

    Private Sub pbCrypt2_Click(sender As System.Object, e As System.EventArgs) Handles pbCrypt2.Click
        dfCrypt2.UseSystemPasswordChar = Not dfCrypt2.UseSystemPasswordChar
        oTimerCrypt2.Enabled = True
        oTimerCrypt2.Start()
    End Sub

    ''' <summary>
    ''' Stops the timer on its first tick, so each reveal is masked again exactly once.
    ''' </summary>
    Private Sub oTimerCrypt_Tick(sender As System.Object, e As System.EventArgs) Handles oTimerCrypt.Tick
        oTimerCrypt.Stop()
        oTimerCrypt.Enabled = False
        dfCrypt.UseSystemPasswordChar = True
    End Sub

    Private Sub oTimerCrypt2_Tick(sender As System.Object, e As System.EventArgs) Handles oTimerCrypt2.Tick
        oTimerCrypt2.Stop()
        oTimerCrypt2.Enabled = False
        dfCrypt2.UseSystemPasswordChar = True
    End Sub

    Private Sub oTimerCryptOld_Tick(sender As System.Object, e As System.EventArgs) Handles oTimerCryptOld.Tick
        oTimerCryptOld.Stop()
        oTimerCryptOld.Enabled = False
        dfCryptOld.UseSystemPasswordChar = True
    End Sub

    ''' <summary>
    ''' Handles only F1 and passes every other key to the base class. Returning True marks F1 as
    ''' handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Select Case keyData

            Case Keys.F1 'Hilfe
                Dim sPage As String = "Handbuch"
                ' Builds a language-specific resource key: a file containing " DE " gives
                ' "Handbuch_de".
                If Files.ExistFile("Language.ini") Then
                    Using oFile As New ReadWrite("Language.ini")
                        sPage += "_" & oFile.ReadFileToString().Trim().ToLower()
                    End Using
                End If

                ' Builds the resource base name from the assembly's simple name. A FullName of
                ' "App, Version=…" splits at the comma into "App", so the lookup uses "App.Text".
                Dim oResMan As New Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(0) & ".Text", Me.GetType().Assembly)
                Dim sText As String
                ' Falls back to the plain "Handbuch" resource. If neither resource exists, returns
                ' False so F1 counts as unhandled.
                Dim oText As Object = oResMan.GetObject(sPage)
                If oText IsNot Nothing Then
                    sText = oText.ToString
                Else
                    oText = oResMan.GetObject("Handbuch")
                    If oText IsNot Nothing Then
                        sText = oText.ToString
                    Else
                        Return False
                    End If
                End If

                ' The viewer is shown modelessly and is not disposed here.
                Dim oText1 As New TextViewer(oLanguage.Style, sText, oLanguage.CT("Handbuch"), True, True, True)
                ' Jumps the viewer to the manual section that matches the current tab.
                If tcMain.SelectedIndex = 2 Then 'Kennwörter
                    oText1.SearchText(oLanguage.CT("Submenü Report Starteinstellungen Reiter Kennwörter (Optional)"))
                Else
                    oText1.SearchText(oLanguage.CT("Submenü Report Starteinstellungen"))
                End If
                oText1.Show()

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select
        Return True
    End Function

    ''' <summary>
    ''' Runs on the worker thread and uses only the CHANGE_PWD copy. LastEventTime is read after
    ''' ChangePassword so it reflects that call.
    ''' </summary>
    Private Sub bgwChangePwd_DoWork(sender As System.Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwChangePwd.DoWork
        Dim tValue As CHANGE_PWD = e.Argument
        Dim tResult As New CHANGE_PWD_RESULT
        tResult.bResult = tValue.oReport.ChangePassword(tValue.sOld, tValue.sNew)
        tResult.sTime = tValue.oReport.LastEventTime
        e.Result = tResult
    End Sub

    Private Sub bgwChangePwd_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwChangePwd.RunWorkerCompleted
        Dim tResult As New CHANGE_PWD_RESULT
        ' Reading e.Result after an exception would throw, so it is read only when Error is
        ' Nothing. Otherwise bResult stays False and the failure message is shown.
        If e.Error Is Nothing Then tResult = e.Result
        If Not tResult.bResult Then
            MessageBox.Show(oLanguage.CT("Kennwort konnte nicht geändert werden!"), oLanguage.CT("Report"))
        Else
            cbCrypt.Checked = oReport.Encripted
            ' Stores the new password from dfCrypt before the fields are cleared further down;
            ' reversing that order would store an empty string.
            oReport.DataPass = dfCrypt.Text
            MessageBox.Show(oLanguage.CT("Kennwort geändert!"), tResult.sTime)
        End If
        Me.Enabled = True

        ' Runs on both outcomes, so the checkbox always matches the report's current encryption
        ' state.
        cbCrypt.Checked = oReport.Encripted
        ' The hash settings frame can be edited only while the report is not encrypted.
        If cbCrypt.Checked Then
            frHash.Enabled = False
        Else
            frHash.Enabled = True
        End If
        dfCryptOld.Text = ""
        dfCrypt.Text = ""
        dfCrypt2.Text = ""
        ' The old-password field and its reveal button are enabled only when the report already
        ' has a password to replace.
        If Not oReport.Encripted Then 'Kein Kennwort
            dfCryptOld.Enabled = False
            pbCryptOld.Enabled = False
        Else
            dfCryptOld.Enabled = True
            pbCryptOld.Enabled = True
        End If
    End Sub
#End Region

#Region "Salz"
    ''' <summary>
    ''' Saves the three hash inputs as global options. Rounds is stored as decimal text, so a value
    ''' of 1000 becomes "1000".
    ''' </summary>
    Private Sub pbSalt_Click(sender As System.Object, e As System.EventArgs) Handles pbSalt.Click
        SaveOption("Keyfile", dfKeyfile.Text)
        SaveOption("Salt", dfSalt.Text)
        SaveOption("Rounds", nudHashRounds.Value.ToString())
    End Sub

    ''' <summary>
    ''' Writes through the report's own connection, so oReport must be assigned before this is
    ''' called.
    ''' </summary>
    Private Sub SaveOption(sName As String, sValue As String)
        Functions2.SetOptions(oReport.Connection, sName, Functions2.OptionType.Option_Global, "", sValue, "")
    End Sub

    ''' <summary>
    ''' Uses the same option scope and extra arguments as SaveOption, with Nothing passed where
    ''' SaveOption passes the value.
    ''' </summary>
    Private Function LoadOption(sName As String) As String
        Return Functions2.GetOption(oReport.Connection, sName, Functions2.OptionType.Option_Global, "", Nothing, "")
    End Function

#End Region
End Class
