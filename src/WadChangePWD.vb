Option Strict On
''' <summary>
''' Dialog for changing a password in the file held in sPasswordFile. The constructor used decides
''' the mode, and pbOk_Click tells the modes apart by whether dfUser is visible.
''' </summary>
Public Class WadChangePWD

    Private oLanguage As New Language

    Dim sPasswordFile As String = ""
    Dim bNorvivex As Boolean = False
    Dim bNoDb As Boolean

    ''' <summary>
    ''' WadChangePWD - Alle Initialisierungen und Übersetzungen bei Bedarf vornehmen
    ''' </summary>
    ''' <param name="nStyle">Mit welchen Design soll das Formular aufgerufen werden</param>
    ''' <param name="sUser">Welcher Benutzer</param>
    ''' <param name="sPasswordFile">Welche Kennwortdatei</param>
    ''' <param name="bNorvivex">Kennwortdatei erstellt durch NORVIVEX Tool</param>
    Public Sub New(nStyle As Integer, sUser As String, ByRef sPasswordFile As String, bNorvivex As Boolean, bNoDb As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.

        ' Benutzeroberfläche initialisieren.
        InitializeComponent()

        'Erstellen des Language-Objektes  
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        ' FormChangeLanguage runs after InitializeComponent, so the controls it works on already
        ' exist.
        oLanguage.FormChangeLanguage(Me, "")

        'Initialisieren der Parameter
        Me.dfUser.Text = sUser
        ' The parameters share their names with the fields, so Me. is needed to reach the fields.
        Me.sPasswordFile = sPasswordFile
        Me.bNorvivex = bNorvivex
        Me.bNoDb = bNoDb

    End Sub

    ''' <summary>
    ''' WadChangePWD - Administrator Password change
    ''' </summary>
    ''' <param name="nStyle">Mit welchen Design soll das Formular aufgerufen werden</param>
    ''' <param name="sUser">Welcher Benutzer</param>
    ''' <param name="sPasswordFile">Welche Kennwortdatei</param>
    ''' <param name="bAdmin">Benutzer ist Administrator</param>
    ''' <param name="bNorvivex">Kennwortdatei erstellt durch NORVIVEX Tool</param>
    Public Sub New(nStyle As Integer, sUser As String, ByRef sPasswordFile As String, bAdmin As Boolean, bNorvivex As Boolean, bNoDb As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.

        ' Benutzeroberfläche initialisieren.
        InitializeComponent()

        'Erstellen des Language-Objektes  
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.FormChangeLanguage(Me, "")

        ' In admin mode dfPassword1 holds the new password rather than the old one, and pbOk_Click
        ' requires both fields to match.
        Me.lbPassword1.Text = oLanguage.CT("Neues Kennwort")
        Me.lbPassword2.Text = oLanguage.CT("Neues Kennwort bestätigen")

        'Initialisieren der Parameter
        Me.dfUser.Visible = False
        ' Hiding dfUser is what routes pbOk_Click to the admin path; coUser takes its place.
        Me.coUser.Visible = True
        'Add all users to combobox
        Me.coUser.Items.AddRange(WadCrypt.GetUserList(sPasswordFile, bNorvivex))
        ' coUser.Text is passed to ChangePassword untrimmed and may hold a typed name that is not
        ' in the list.
        Me.coUser.Text = sUser

        Me.sPasswordFile = sPasswordFile
        Me.bNorvivex = bNorvivex
        Me.bNoDb = bNoDb

    End Sub

    Private Sub pbCancel_Click(sender As System.Object, e As System.EventArgs) Handles pbCancel.Click
        'Formular schließen
        Me.Close()
    End Sub

    ''' <summary>
    ''' Ordinary mode checks the old password in dfPassword1 and then writes dfPassword2 without a
    ''' confirmation field. Admin mode writes dfPassword2 once both fields match. The form closes
    ''' after every outcome.
    ''' </summary>
    Private Sub pbOk_Click(sender As System.Object, e As System.EventArgs) Handles pbOk.Click
        Dim sExtMsg As String
        Dim nRet As Integer

        If bNoDb Then
            Me.Close()
            Return
        End If

        'check list or text combobox
        If Me.dfUser.Visible Then
            'Not Administrator
            Try

                'Anmelden des Benutzer
                sExtMsg = ""
                ' The user name is trimmed for Login but passed untrimmed to ChangePassword.
                Select Case WadCrypt.Login(sPasswordFile, dfUser.Text.Trim, dfPassword1.Text, sExtMsg)
                    Case -1
                        'Kennwortdatei nicht vorhanden
                        MessageBox.Show(oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case -2
                        'Benutzer nicht in Kennwortdatei vorhanden
                        'nicht möglich
                    Case -3
                        'Kennwort ungültig
                        MessageBox.Show(oLanguage.CT("Altes Kennwort wurde falsch eingegeben!"), oLanguage.CT("Kennwortfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' The new password is written only when Login returns 1.
                    Case 1
                        'Anmeldung möglich
                        nRet = WadCrypt.ChangePassword(sPasswordFile, dfUser.Text, dfPassword2.Text)
                        ' Results -2 and 1 show no message.
                        Select Case nRet
                            Case -2
                                'Anmeldung ungültig
                            Case 1
                                'Anmeldung ok
                            Case -1
                                'Kennwortdatei nicht vorhanden
                                MessageBox.Show(oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Case Else
                                'Unbekannter Fehler!
                                MessageBox.Show(oLanguage.CT("Unbekannter Fehler!"), oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Select
                    Case Else
                        'Unbekannter Fehler!
                        MessageBox.Show(oLanguage.CT("Unbekannter Fehler!"), oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select

            Catch ex As Exception
                ' Any exception from Login or ChangePassword is reported as a missing password
                ' file.
                MessageBox.Show(oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            Try
                'Check if password 1 and 2 are same
                If dfPassword1.Text = dfPassword2.Text Then
                    'Anmeldung möglich
                    nRet = WadCrypt.ChangePassword(sPasswordFile, coUser.Text, dfPassword2.Text)
                    ' Results -2 and 1 show no message.
                    Select Case nRet
                        Case -2
                            'Anmeldung ungültig
                        Case 1
                            'Anmeldung ok
                        Case -1
                            'Kennwortdatei nicht vorhanden
                            MessageBox.Show(oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Case Else
                            'Unbekannter Fehler!
                            MessageBox.Show(oLanguage.CT("Unbekannter Fehler!"), oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Select
                Else
                    'Password 1 and 2 not the same
                    MessageBox.Show(oLanguage.CT("Kennwortbestätigung wurde falsch eingegeben!"), oLanguage.CT("Kennwortfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Catch ex As Exception
                ' Any exception here is also reported as a missing password file.
                MessageBox.Show(oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'Formular schließen
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handle the F1 help key to load help
    ''' </summary>
    ''' <param name="msg">-</param>
    ''' <param name="keyData">-</param>
    ''' <returns>-</returns>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        'Check the keydata
        Select Case keyData
            ' The help keyword, file and navigator are set again on each F1, and the key counts as
            ' handled.
            Case Keys.F1
                'F1-Hilfetaste
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_zugangsberechtigung"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            ' The form is drawn before the save dialog opens, so the dialog does not appear in the
            ' image.
            Case Keys.F12
                Using ofdG As New SaveFileDialog
                    Dim r As Rectangle
                    Dim p As Point

                    'Screenshot
                    ofdG.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    ofdG.Filter = "PNG (*.png)|*.png"
                    ' The dashes are removed from the ISO date, which leaves only digits in the
                    ' file name.
                    ofdG.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    ' The save dialog starts in the password file's directory, or in the base
                    ' directory when no file is given.
                    If Not String.IsNullOrWhiteSpace(sPasswordFile) Then
                        ofdG.InitialDirectory = Files.GetFileDirectory(sPasswordFile)
                    Else
                        ofdG.InitialDirectory = Directorys.GetBaseDirectory()
                    End If
                    ' The bitmap uses the full form size, so the title bar and borders are
                    ' included.
                    Using bitM As New Bitmap(Me.Width, Me.Height)
                        p = New Point(0, 0)
                        r = New Rectangle(p, New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(bitM, r)
                        If ofdG.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                            'Save the image to file
                            bitM.Save(ofdG.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using

            ' Only F1 and F12 are handled here and return True; every other key goes to the base
            ' class.
            Case Else
                'All other keydata
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        'Cancel menu option
        Return True
    End Function

    ''' <summary>
    ''' oLanguage lives exactly as long as the form.
    ''' </summary>
    Private Sub WadChangePWD_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        'Speicherfreigabe
        oLanguage?.Dispose()
    End Sub

End Class
