' Builds a settings dialog that fills its controls from startup parameters and stored options,
' then writes the chosen settings back as command-line switches in ReportViewer.ini. The
' constructor takes values from a positional string array: indexes 0, 1, 2 and 15 are display
' flags, 4 and 12 describe a local database file, and 5 and 7 to 14 describe a server connection.
' The change handlers keep the file and server controls consistent with each other. The save
' handler turns that control state into one switch per line, and the test handler uses the same
' state to open a connection with a password asked for at run time.
Imports System.Text

Partial Public Class ReportIni
    Inherits System.Windows.Forms.Form

    Dim oLanguage As New Language
    Dim tConnection As New DB_Connection
    Private WithEvents oReport As Report
    Private WithEvents oTimerCryptOld As New System.Windows.Forms.Timer
    Private WithEvents oTimerCrypt As New System.Windows.Forms.Timer
    Private WithEvents oTimerCrypt2 As New System.Windows.Forms.Timer
    Private WithEvents bgwChangePwd As New System.ComponentModel.BackgroundWorker


    ''' <summary>
    ''' asParams must have at least 16 elements because indexes up to 15 are read directly. A
    ''' Nothing element leaves its control at the designer default, and non-Nothing flag elements
    ''' must convert with CType to Boolean.
    ''' </summary>
    Public Sub New(ByVal asParams As String(), _
                   ByVal oReport As Report, _
                   ByVal bChangePassword As Boolean, _
                   ByVal oStyle As Language.ControlStyle)

        InitializeComponent()

        ' The style has to be set before FormChangeLanguage and the CT calls so that translated
        ' texts and colours match the caller's style.
        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")

        coStyle.Items.Add(oLanguage.CT("Standard"))
        coStyle.Items.Add(oLanguage.CT("Dunkel"))
        coStyle.Items.Add(oLanguage.CT("Hell"))
        ' Pink is shown as the translated "Hell" entry, and any other style falls back to
        ' "Standard". pbSaveIni_Click maps these texts back to style numbers.
        Select Case oLanguage.Style
            Case Language.ControlStyle.Dark
                coStyle.Text = oLanguage.CT("Dunkel")
            Case Language.ControlStyle.Pink
                coStyle.Text = oLanguage.CT("Hell")
            Case Else
                coStyle.Text = oLanguage.CT("Standard")
        End Select

        Me.oReport = oReport
        oTimerCrypt.Interval = 30000
        oTimerCrypt2.Interval = 30000
        oTimerCryptOld.Interval = 30000

        ' The encryption tab is shown only when the caller allows a password change.
        If Not bChangePassword Then
            tcCrypt.Enabled = False
            tcCrypt.Visible = False
        End If

        ' For an encrypted report the hash settings are locked. For an unencrypted one there is no
        ' old password to enter, so the old-password field and its button are disabled.
        cbCrypt.Checked = oReport.Encripted
        If cbCrypt.Checked Then
            frHash.Enabled = False
        End If
        If Not oReport.Encripted Then
            dfCryptOld.Enabled = False
            pbCryptOld.Enabled = False
        End If


        ' SQL Server is always offered. The other providers are offered only when their assembly
        ' sits in the base directory, so item indexes differ between installations and the code
        ' matches items by text.
        coDatabaseType.Items.Add("SQL Server")
        If ExistFile(System.IO.Path.Combine(GetBaseDirectory, "Npgsql.dll")) Then
            coDatabaseType.Items.Add("PostgreSQL")
        End If
        If ExistFile(System.IO.Path.Combine(GetBaseDirectory, "MySql.Data.dll")) Then
            coDatabaseType.Items.Add("MySQL")
        End If

        ' This always selects SQL Server first, which raises coDatabaseType_SelectedIndexChanged
        ' and loads bTrustedConnectionStore into the trusted-connection box.
        coDatabaseType.SelectedItem = coDatabaseType.Items(0).ToString


        If Not asParams(0) Is Nothing Then
            cbFullscreen.Checked = CType(asParams(0), Boolean)
        End If
        If Not asParams(1) Is Nothing Then
            cbCloseprotection.Checked = CType(asParams(1), Boolean)
        End If
        If Not asParams(2) Is Nothing Then
            cbAutozoom.Checked = CType(asParams(2), Boolean)
        End If
        If Not asParams(15) Is Nothing Then
            cbReducedLogging.Checked = CType(asParams(15), Boolean)
        End If

        ' The USB file is guessed from files in the base directory. The three loops run in order
        ' and each overwrites dfUsb, so an .accdb beats an .mdb, which beats a .db3. For example,
        ' with report.db3 and report.mdb present, dfUsb ends as report.mdb.
        Dim asFiles As String() = GetFilesInDirectory(GetBaseDirectory, False, False, "", Directorys.eFileSort.None)
        For Each sDir As String In asFiles
            ' language.db3 is skipped so that the language database is never taken for the report
            ' database.
            If sDir.ToLower.EndsWith(".db3") AndAlso Not sDir.ToLower.EndsWith("language.db3") Then
                dfUsb.Text = sDir
                Exit For
            End If
        Next
        For Each sDir As String In asFiles
            If sDir.ToLower.EndsWith(".mdb") Then
                dfUsb.Text = sDir
                Exit For
            End If
        Next
        For Each sDir As String In asFiles
            If sDir.ToLower.EndsWith(".accdb") Then
                dfUsb.Text = sDir
                Exit For
            End If
        Next


        ' A non-blank path in index 4 that exists on disk selects file mode. A path that does not
        ' exist falls through to the server check below.
        If Not asParams(4) Is Nothing AndAlso _
            Not asParams(4).Trim.Length = 0 AndAlso _
            ExistFile(asParams(4).Trim) Then

            rbDataSource.Checked = True
            If Not asParams(12) Is Nothing Then
                ' Index 12 is stored inverted: "True" unchecks the USB option, so the explicit
                ' path is kept.
                cbUsb.Checked = Not CType(asParams(12), Boolean)
            End If

            If Not cbUsb.Checked Then
                dfDatabaseFile.Text = asParams(4).Trim
                lbUsb.Enabled = False
                dfUsb.Enabled = False
            Else
                lbDatabaseFile.Enabled = False
                dfDatabaseFile.Enabled = False
            End If

        ElseIf Not asParams(5) Is Nothing AndAlso _
        Not asParams(5).Trim.Length = 0 Then
            ' Server mode is chosen only when no usable file path was given and index 5 holds a
            ' non-blank database name. Otherwise neither radio button is set here.
            rbDatabase.Checked = True
            If Not asParams(7) Is Nothing Then
                dfServerName.Text = asParams(7)
            End If 'server
            dfDatabase.Text = asParams(5) 'database
            If Not asParams(8) Is Nothing Then
                dfSchema.Text = asParams(8)
            End If 'schema
            If Not asParams(9) Is Nothing Then
                dfUser.Text = asParams(9)
            End If 'user
            If Not asParams(10) Is Nothing Then
                cbTrustedConnection.Checked = CType(asParams(10), Boolean)
            End If 'trusted_connection
            If Not asParams(13) Is Nothing Then
                cbEncrypt.Checked = CType(asParams(13), Boolean)
            End If 'encrypt
            If Not asParams(14) Is Nothing Then
                cbTrustServerCertificate.Checked = CType(asParams(14), Boolean)
            End If 'trustservercertificate
            Dim sDatabaseType As String = ""
            If Not asParams(11) Is Nothing Then
                sDatabaseType = asParams(11)
            End If 'database_type
            ' The type string is matched case-insensitively by substring. For example,
            ' "db_PostgreSQL" selects the PostgreSQL item, but only if Npgsql.dll added that item.
            ' If it did not, the selection stays on SQL Server.
            For i As Integer = 0 To coDatabaseType.Items.Count - 1
                If sDatabaseType.ToUpper.Contains("DB_SQL_SERVER") AndAlso coDatabaseType.Items(i).ToString = "SQL Server" Then
                    coDatabaseType.SelectedIndex = i
                    ' The trusted flag is remembered here so that switching back to SQL Server
                    ' later restores it.
                    If Not asParams(10) Is Nothing Then bTrustedConnectionStore = CType(asParams(10), Boolean)
                    Exit For
                ElseIf sDatabaseType.ToUpper.Contains("DB_POSTGRESQL") AndAlso coDatabaseType.Items(i).ToString = "PostgreSQL" Then
                    coDatabaseType.SelectedIndex = i
                    Exit For
                ElseIf sDatabaseType.ToUpper.Contains("DB_MYSQL") AndAlso coDatabaseType.Items(i).ToString = "MySQL" Then
                    coDatabaseType.SelectedIndex = i
                    Exit For
                End If
            Next
        End If

        dfKeyfile.Text = LoadOption("Keyfile")

        dfSalt.Text = LoadOption("Salt")
        Dim nRounds As Integer = 0
        ' A missing or non-numeric Rounds option leaves the rounds control at its designer value.
        If Integer.TryParse(LoadOption("Rounds"), nRounds) Then nudHashRounds.Value = nRounds

    End Sub

    ''' <summary>
    ''' Only SQL Server supports a trusted connection, so the other providers clear and lock the
    ''' box. Returning to SQL Server restores the value remembered in bTrustedConnectionStore
    ''' instead of keeping the cleared state.
    ''' </summary>
    Private Sub coDatabaseType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coDatabaseType.SelectedIndexChanged
        Select Case coDatabaseType.Items(coDatabaseType.SelectedIndex).ToString
            Case "SQL Server"
                cbTrustedConnection.Enabled = True
                cbTrustedConnection.Checked = bTrustedConnectionStore
            Case "PostgreSQL"
                cbTrustedConnection.Checked = False
                cbTrustedConnection.Enabled = False
            Case "MySQL"
                cbTrustedConnection.Checked = False
                cbTrustedConnection.Enabled = False
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' The two radio buttons are exclusive, so only one group of settings is editable at a time.
    ''' </summary>
    Private Sub rbDataSource_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDataSource.CheckedChanged
        If rbDataSource.Checked Then
            frDatabase.Enabled = False
            frDataSource.Enabled = True
        Else
            frDatabase.Enabled = True
            frDataSource.Enabled = False
        End If
    End Sub

    Private Sub pbDatabaseFileDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDatabaseFileDelete.Click
        dfDatabaseFile.Text = ""
    End Sub

    Private Sub pbDeleteIni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDeleteIni.Click
        ' The file is deleted from the base directory, the same place pbSaveIni_Click writes it.
        ' DeleteFile's Boolean result chooses the message.
        If DeleteFile(System.IO.Path.Combine(GetBaseDirectory, "ReportViewer.ini")) Then
            MessageBox.Show(System.IO.Path.Combine(GetBaseDirectory, "ReportViewer.ini") & " " & oLanguage.CT("gelöscht!"), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show(System.IO.Path.Combine(GetBaseDirectory, "ReportViewer.ini") & " " & oLanguage.CT("konnte nicht gelöscht werden!"), oLanguage.CT("Dateifehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub DatabaseFileSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbDatabaseFileSearch.Click
        Using FF2 As New OpenFileDialog()
            FF2.Filter = oLanguage.CT("Report Datenbanken") & " (*.mdb;*.accdb;*.db3)|*.mdb;*.accdb;*.db3|Access (*.mdb)|*.mdb|Access " & oLanguage.CT("neues Format") & " (*.accdb)|*.accdb|SQLite (*.db3)|*.db3"
            If FF2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                dfDatabaseFile.Text = FF2.FileName
                ' Unchecking USB after a file is picked means the chosen path is the one that gets
                ' saved and tested.
                cbUsb.Checked = False
            End If
        End Using
    End Sub

    Private Sub pbKeyfileSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbKeyfileSearch.Click
        Using FF2 As New OpenFileDialog()
            FF2.Filter = oLanguage.CT("Schlüsseldatei") & " (*.*)|*.*"
            If FF2.ShowDialog() = Windows.Forms.DialogResult.OK Then
                dfKeyfile.Text = FF2.FileName
            End If
        End Using
    End Sub

    Private Sub pbKeyfileDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbKeyfileDelete.Click
        dfKeyfile.Text = ""
    End Sub

    ''' <summary>
    ''' The explicit path and the USB file are alternatives, so exactly one of the two inputs is
    ''' enabled.
    ''' </summary>
    Private Sub cbUsb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbUsb.CheckedChanged
        If cbUsb.Checked Then
            lbDatabaseFile.Enabled = False
            dfDatabaseFile.Enabled = False
            pbDatabaseFileDelete.Enabled = False
            lbUsb.Enabled = True
            dfUsb.Enabled = True
        Else
            lbDatabaseFile.Enabled = True
            dfDatabaseFile.Enabled = True
            pbDatabaseFileDelete.Enabled = True
            lbUsb.Enabled = False
            dfUsb.Enabled = False
        End If
    End Sub

    Private Sub cbTrustedConnection_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTrustedConnection.CheckedChanged
        If cbTrustedConnection.Checked Then
            ' A trusted connection uses no user name. Clearing it also means saving writes no
            ' -user or -pass, and testing does not ask for a password.
            dfUser.Text = ""
            lbUser.Enabled = False
            dfUser.Enabled = False
            lbPass.Enabled = False
        Else
            lbUser.Enabled = True
            dfUser.Enabled = True
            lbPass.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each checked option becomes one switch line. The password itself is never written, only the
    ''' -pass flag.
    ''' </summary>
    Private Sub pbSaveIni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSaveIni.Click
        Dim sIni As New StringBuilder
        If cbFullscreen.Checked Then sIni.AppendLine("-fullscreen")
        If cbCloseprotection.Checked Then sIni.AppendLine("-closeprotection")
        If cbAutozoom.Checked Then sIni.AppendLine("-autozoom")
        If cbReducedLogging.Checked Then sIni.AppendLine("-reducedlogging")
        If rbDataSource.Checked Then
            ' In USB mode no -dbpath is written.
            If Not cbUsb.Checked Then sIni.AppendLine("-dbpath" & " " & dfDatabaseFile.Text.Trim)
            If cbAccessPass.Checked Then sIni.AppendLine("-pass")
        Else
            Select Case coDatabaseType.Items(coDatabaseType.SelectedIndex).ToString
                Case "SQL Server"
                    sIni.AppendLine("-sqlserver")
                Case "PostgreSQL"
                    sIni.AppendLine("-postresql")
                Case "MySQL"
                    sIni.AppendLine("-mysql")
                Case Else

            End Select
            ' -server is written even when the server name is blank.
            sIni.AppendLine("-server" & " " & dfServerName.Text.Trim)
            If String.IsNullOrWhiteSpace(dfDatabase.Text) Then
                ' A blank database name is saved as "report", the same default
                ' pbTestConnection_Click uses.
                sIni.AppendLine("-database" & " " & "report")
            Else
                sIni.AppendLine("-database" & " " & dfDatabase.Text.Trim)
            End If
            If Not String.IsNullOrWhiteSpace(dfSchema.Text) Then sIni.AppendLine("-schema" & " " & dfSchema.Text.Trim)
            If Not String.IsNullOrWhiteSpace(dfUser.Text) Then
                sIni.AppendLine("-user" & " " & dfUser.Text.Trim)
                sIni.AppendLine("-pass")
            End If
            ' The encrypt and certificate switches are written only for SQL Server, even if the
            ' boxes are checked for another provider.
            If coDatabaseType.Items(coDatabaseType.SelectedIndex).ToString = "SQL Server" Then
                If cbEncrypt.Checked Then
                    sIni.AppendLine("-encrypt")
                End If
                If cbTrustServerCertificate.Checked Then
                    sIni.AppendLine("-trustservercertificate")
                End If
            End If
        End If
        ' The comparison uses the same translated texts that the constructor put into coStyle, so
        ' "Standard" writes no -style line.
        Select Case coStyle.Text
            Case oLanguage.CT("Dunkel")
                sIni.AppendLine("-style" & " " & "1")
            Case oLanguage.CT("Hell")
                sIni.AppendLine("-style" & " " & "2")
            Case Else
        End Select

        ' Nothing is written when no switch was produced. For example, USB file mode with no
        ' options and the standard style gives an empty builder, and any existing file is left as
        ' it is.
        If Not String.IsNullOrWhiteSpace(sIni.ToString) Then
            Using oReadWrite As New ReadWrite(System.IO.Path.Combine(GetBaseDirectory, "ReportViewer.ini"))
                If oReadWrite.WriteToFile(sIni.ToString) Then
                    MessageBox.Show(System.IO.Path.Combine(GetBaseDirectory, "ReportViewer.ini") & " " & oLanguage.CT("gespeichert!") & Environment.NewLine & oLanguage.CT("Änderungen werden erst nach Neustart des Progamms aktiv!"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show(System.IO.Path.Combine(GetBaseDirectory, "ReportViewer.ini") & " " & oLanguage.CT("konnte nicht gespeichert werden!"), oLanguage.CT("Dateifehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End Using
        End If

    End Sub

    Private Sub pbTestConnection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbTestConnection.Click

        Dim sPass As String = ""
        If rbDataSource.Checked Then
            ' In file mode, a password is asked for only when the file is marked as
            ' password-protected, and the dialog's return value is used as that password.
            If cbAccessPass.Checked Then
                Using oLogin As New Login2(oLanguage.Style)
                    sPass = oLogin.ShowDialog
                End Using
            End If
            ' An explicit file path takes precedence. Otherwise the USB file is tested, which may
            ' be an empty string if no file was found in the base directory.
            If Not String.IsNullOrWhiteSpace(dfDatabaseFile.Text) Then
                If InitConnection(dfDatabaseFile.Text.Trim, sPass) Then
                    MessageBox.Show(oLanguage.CT("Datenbanktest erfolgreich!"), pbTestConnection.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            ElseIf InitConnection(dfUsb.Text.Trim, sPass) Then
                MessageBox.Show(oLanguage.CT("Datenbanktest erfolgreich!"), pbTestConnection.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' On a server, a password is asked for only when a user name is entered, so trusted
            ' connections skip the prompt.
            If Not String.IsNullOrWhiteSpace(dfUser.Text) Then
                Using oLogin As New Login2(oLanguage.Style)
                    sPass = oLogin.ShowDialog
                End Using
            End If
            Dim sDatabaseType As String = ""
            Select Case coDatabaseType.Items(coDatabaseType.SelectedIndex).ToString
                Case "SQL Server"
                    sDatabaseType = "sqlserver"
                Case "PostgreSQL"
                    sDatabaseType = "postgresql"
                Case "MySQL"
                    sDatabaseType = "mysql"
                Case Else

            End Select
            ' The "report" default is also written back into the text box, so a later save sees
            ' the same name.
            If String.IsNullOrWhiteSpace(dfDatabase.Text) Then dfDatabase.Text = "report"
            ' The lower-case type keys here differ from the switch names used when saving. When
            ' InitConnection returns False no success message is shown.
            If InitConnection(sDatabaseType, dfServerName.Text.Trim, dfUser.Text.Trim, sPass, cbTrustedConnection.Checked, dfDatabase.Text.Trim, dfSchema.Text.Trim) Then
                MessageBox.Show(oLanguage.CT("Datenbanktest erfolgreich!"), pbTestConnection.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If


    End Sub

End Class
