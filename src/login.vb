Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Login dialog. It checks user and password against sPasswordFile through WadCrypt and closes the
''' application on cancel, on a third failed attempt or on any error. Callers read the outcome
''' through UserValidated, User or the array from ShowDialog.
''' </summary>
Public Class Login
    Private oLanguage As New Language
    ''' <summary>
    ''' Failed attempts so far, counted across unknown user and wrong password together. It is
    ''' checked before it is incremented, so failures at 0 and 1 are tolerated and the third failure
    ''' (counter 2) logs and exits.
    ''' </summary>
    Private nCounter As Integer = 0
    Private sPasswordFile As String = ""
    Private tConnection As DB_Connection
    Private bLogging As Boolean = False

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.FormChangeLanguage(Me, "")
    End Sub

    ''' <summary>
    ''' Konstruktor mit Titel
    ''' </summary>
    ''' <param name="sTitle">Titel für Meldeinformation</param>
    Public Sub New(ByRef sTitle As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.FormChangeLanguage(Me, "")

        ' Titel setzen
        Me.Text = sTitle
    End Sub

    ''' <summary>
    ''' Konstruktor mit Titel
    ''' </summary>
    ''' <param name="sTitle">Titel für Meldeinformation</param>
    ''' <param name="sPasswordFile">Kennwortdatei</param>
    Public Sub New(ByRef sTitle As String, ByRef sPasswordFile As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.FormChangeLanguage(Me, "")

        ' Kennwortdatei
        Me.sPasswordFile = sPasswordFile

        ' Titel setzen
        Me.Text = sTitle
    End Sub

    ''' <summary>
    ''' Konstruktor mit Titel
    ''' </summary>
    ''' <param name="tConnection">Datenbankconnection zum Logging</param>
    ''' <param name="sTitle">Titel für Meldeinformation</param>
    ''' <param name="sPasswordFile">Kennwortdatei</param>
    Public Sub New(ByVal tConnection As DB_Connection, ByRef sTitle As String, ByRef sPasswordFile As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.FormChangeLanguage(Me, "")

        ' Kennwortdatei
        Me.sPasswordFile = sPasswordFile

        ' Titel setzen
        Me.Text = sTitle

        ' Datenbankconnection zum Logging
        Me.tConnection = tConnection
        ' Only the constructors that take a connection turn logging on. The others leave
        ' tConnection as Nothing.
        Me.bLogging = True
    End Sub

    ''' <summary>
    ''' Konstruktor mit Stil
    ''' </summary>
    ''' <param name="nStyle">gewünschter Stil [Default, Alternative und New Alternative]</param>
    Public Sub New(ByVal nStyle As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        ' Style is set before FormChangeLanguage is called. The Integer is cast to the enum
        ' without a range check.
        oLanguage.FormChangeLanguage(Me, "")
    End Sub

    ''' <summary>
    ''' Konstruktor mit Stil
    ''' </summary>
    ''' <param name="sTitle">Titel für Meldeinformation</param>
    ''' <param name="nStyle">gewünschter Stil [Default, Alternative und New Alternative]</param>
    Public Sub New(ByRef sTitle As String, ByVal nStyle As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.FormChangeLanguage(Me, "")

        ' Titel setzen
        Me.Text = sTitle
    End Sub

    ''' <summary>
    ''' Konstruktor mit Stil
    ''' </summary>
    ''' <param name="sTitle">Titel für Meldeinformation</param>
    ''' <param name="sPasswordFile">Passwort-Datei</param>
    ''' <param name="nStyle">gewünschter Stil [Default, Alternative und New Alternative]</param>
    Public Sub New(ByRef sTitle As String, ByRef sPasswordFile As String, ByVal nStyle As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.FormChangeLanguage(Me, "")

        ' Kennwortdatei
        Me.sPasswordFile = sPasswordFile

        ' Titel setzen
        Me.Text = sTitle
    End Sub

    ''' <summary>
    ''' Konstruktor mit Stil
    ''' </summary>
    ''' <param name="tConnection">Datenbankconnection zum Logging</param>
    ''' <param name="sTitle">Titel für Meldeinformation</param>
    ''' <param name="sPasswordFile">Passwort-Datei</param>
    ''' <param name="nStyle">gewünschter Stil [Default, Alternative und New Alternative]</param>
    Public Sub New(ByVal tConnection As DB_Connection, ByRef sTitle As String, ByRef sPasswordFile As String, ByVal nStyle As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu

        ' Benutzereigendefinierte Felder
        Me.UserValidated = False

        ' Language setzen
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.FormChangeLanguage(Me, "")

        ' Kennwortdatei
        Me.sPasswordFile = sPasswordFile

        ' Titel setzen
        Me.Text = sTitle

        ' Datenbankconnection zum Logging
        Me.tConnection = tConnection
        Me.bLogging = True
    End Sub

    ''' <summary>
    ''' EnhancedSecurity für Startup-Code
    ''' </summary>
    Public Function EnhancedSecurity() As Boolean
        ' Reading Me.Handle creates the window handle if needed. With WDA_MONITOR the window
        ' content is shown only on a monitor and is left out of screen captures. Any exception
        ' yields False.
        Try
            ' Funktion
            API.SetWindowDisplayAffinity(Me.Handle, API.DW_AFFINITY.WDA_MONITOR)

            ' Ergebnis
            Return True
        Catch
            ' Ergebnis
            Return False
        End Try
    End Function

    ''' <summary>
    ''' bestätigt werden die Anmeldedaten;
    ''' falls korrekte Daten eingegeben, liest es den jeweiligen User ein und beendet die Anmeldeform
    ''' </summary>
    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        Try
            ' Kennwörter kopieren
            If Not Files.ExistFile(Me.sPasswordFile) Then
                ' Keeps the requested path, because the branch below may point sPasswordFile at
                ' the installation copy instead.
                Dim sFile As String = Me.sPasswordFile

                ' Kennwortdatei cynedexpwd.ini prüfen ob in Installationsverzeichnis vorhanden, dann kopieren
                If Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")) Then
                    ' Copies the installation file to the requested path without overwriting, then
                    ' clears read-only. This attempt then reads the installation copy itself.
                    Files.CopyFile(Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini"), Me.sPasswordFile, False)
                    Files.SetFileReadOnly(Me.sPasswordFile, False)

                    ' Päter prüfen und gegebenenfalls kopieren 
                    Me.sPasswordFile = Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")
                Else
                    ' Falls keine cynedexpwd.ini vorhanden, dann neu anlegen
                    If Not Me.dfUser.Text.Trim.ToLower = "aldatra" Then
                        ' Kennwortdatei anlegen !
                        If WadCrypt.CreatePwFile(sFile, Me.NORVIVEX) Then
                            ' NORVIVEX selects both the file variant passed to CreatePwFile and the
                            ' second user name named in the message.
                            If Me.NORVIVEX Then
                                MessageBox.Show(oLanguage.CT("Die Kennwortdatei cynedexpwd.ini wurde neu angelegt! Bitte ändern Sie umgehend die Kennwörter der Benutzer") & " " & ControlChars.Quote & "Chef" & ControlChars.Quote & " " & oLanguage.CT("und") & " " & ControlChars.Quote & "Allergy" & ControlChars.Quote & "!", oLanguage.CT("Anmeldung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Else
                                MessageBox.Show(oLanguage.CT("Die Kennwortdatei cynedexpwd.ini wurde neu angelegt! Bitte ändern Sie umgehend die Kennwörter der Benutzer") & " " & ControlChars.Quote & "Chef" & ControlChars.Quote & " " & oLanguage.CT("und") & " " & ControlChars.Quote & "Allergie" & ControlChars.Quote & "!", oLanguage.CT("Anmeldung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                        End If
                    End If
                End If
            End If
        Catch
            ' Fehler
            MessageBox.Show(oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Application.Exit returns to this handler, so the login block below still runs after
            ' this message.
            Application.Exit()
        End Try

        ' Anmeldung
        Try
            ' Anmeldung
            Dim nResult As Integer = -99
            ' Filled by WadCrypt.Login. It is shown only when the result is 0 or a negative code
            ' other than -1, -2 and -3.
            Dim sMsg As String = ""

            ' Login
            nResult = WadCrypt.Login(Me.sPasswordFile, dfUser.Text.Trim, dfPassword.Text, sMsg)

            ' Verarbeiten
            If nResult = -1 Then
                ' Anmeldefehler
                MessageBox.Show(oLanguage.CT("Kennwortdatei winalldat.pwd ist nicht existent!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit()
            ElseIf nResult = -2 Then
                ' Benutzer nicht bekannt
                If nCounter > 1 Then
                    ' Anmeldefehler
                    ' Logging
                    If Me.bLogging = True Then
                        ' Logging
                        Dim oLogging As New WadLogging(Me.tConnection)

                        ' User Logging
                        If oLogging.WriteUserLog(Me.dfUser.Text, -98) = False Then
                            ' Fehler beim Schreiben des Eintrags
                            ' Log-Tabellen erstellen
                            oLogging.CreateLogTables()

                            ' Logging
                            oLogging.WriteUserLog(Me.dfUser.Text, -98)
                        End If
                    End If

                    ' Ok
                    Application.Exit()
                End If

                ' Incr
                nCounter += 1

                ' Eigenschaften aktualisieren
                dfUser.Text = ""
                ' An unknown user clears both fields. A wrong password clears only the password.
                dfPassword.Text = ""
            ElseIf nResult = -3 Then
                ' Passwort ungültig
                If nCounter > 1 Then
                    ' Anmeldefehler
                    ' Logging
                    If Me.bLogging = True Then
                        ' Logging
                        Dim oLogging As New WadLogging(Me.tConnection)

                        ' User Logging
                        If oLogging.WriteUserLog(Me.dfUser.Text, -99) = False Then
                            ' Fehler beim Schreiben des Eintrags
                            ' Log-Tabellen erstellen
                            oLogging.CreateLogTables()

                            ' Logging
                            oLogging.WriteUserLog(Me.dfUser.Text, -99)
                        End If
                    End If

                    ' Ok
                    Application.Exit()
                End If

                ' Incr
                nCounter += 1

                ' Eigenschaften aktualisieren
                dfPassword.Text = ""
            ElseIf nResult > 0 Then
                ' Logging
                If Me.bLogging = True Then
                    ' Logging
                    Dim oLogging As New WadLogging(Me.tConnection)

                    ' Admin
                    If oLogging.WriteUserLog(Me.dfUser.Text, WadCrypt.IsUserAdmin(Me.dfUser.Text)) = False Then
                        ' Fehler beim Schreiben des Eintrags
                        ' Log-Tabellen erstellen
                        oLogging.CreateLogTables()

                        ' Logging
                        oLogging.WriteUserLog(Me.dfUser.Text, WadCrypt.IsUserAdmin(Me.dfUser.Text))
                    End If
                End If

                ' Benutzereigendefinierte Felder setzen
                Me.User = Me.dfUser.Text
                ' Must be set before Close, because ShowDialog reads it once the dialog returns.
                Me.UserValidated = True

                ' Gültig
                If Not Me.sPasswordFile = Directorys.GetBaseDirectory() AndAlso Files.ExistFile(Me.sPasswordFile) AndAlso Files.ExistFile(Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")) Then
                    ' Copies with overwrite only when the SHA-512 hashes differ, so the
                    ' installation copy follows the file that just accepted the login. When
                    ' sPasswordFile already is the installation copy, the hashes match and nothing
                    ' is copied.
                    If Not Crypt.GetSHA512HashFileHex(Me.sPasswordFile) = Crypt.GetSHA512HashFileHex(Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini")) Then
                        ' Kopieren der aktuellen Kennwortdatei in das Installationsverzeichnis
                        Files.CopyFile(Me.sPasswordFile, Path.Combine(Directorys.GetBaseDirectory(), "cynedexpwd.ini"), True)
                    End If
                End If

                ' Beenden
                Me.Close()
            Else
                ' Prüfen ob Fehlertext vorhanden
                If Not String.IsNullOrWhiteSpace(sMsg) Then
                    ' Fehler
                    MessageBox.Show(sMsg, oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Application.Exit()
                Else
                    ' Unbekannter Fehler
                    MessageBox.Show(oLanguage.CT("Unbekannter Anmeldefehler!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Application.Exit()
                End If
            End If
        Catch ex As Exception
            ' Fehler
            MessageBox.Show(ex.ToString, oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    '''beendet die Anmeldefunktion und das Programm
    ''' </summary>
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        ' Cleared so that the third element returned by ShowDialog is empty after a cancel.
        dfPassword.Text = ""
        Application.Exit()
    End Sub

    ''' <summary>
    ''' öffnet die Login-Maske und wartet bis User sich anmelden oder das Programm beendet
    ''' </summary>
    Public Overloads Function ShowDialog() As String()
        ' Werte vorhalten
        Dim sLogin(2) As String

        ' Login
        MyBase.ShowDialog()

        ' Rückgabe
        If Me.UserValidated Then
            ' Element 0 holds the IsUserAdmin result as text. Without validation it is computed
            ' for an empty user name.
            sLogin(0) = WadCrypt.IsUserAdmin(Me.dfUser.Text).ToString
        Else
            sLogin(0) = WadCrypt.IsUserAdmin(String.Empty).ToString
        End If
        ' The three elements are the admin result, the user name as typed (untrimmed, unlike the
        ' value passed to Login) and the password. Failure branches may already have cleared the
        ' user and password.
        sLogin(1) = Me.dfUser.Text
        sLogin(2) = Me.dfPassword.Text

        ' Rückgabe
        Return sLogin
    End Function

#Region "Dispose"
    ''' <summary>
    ''' Releases the Language instance created with the form.
    ''' </summary>
    Private Sub Login_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Dispose oLanguage
        oLanguage?.Dispose()
    End Sub
#End Region

#Region "Properties"
    ''' <summary>
    ''' Runtime-only values, hidden so the designer never serializes them into InitializeComponent.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property User() As String

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property UserValidated() As Boolean

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property NORVIVEX() As Boolean
#End Region
End Class
