' A password-administration dialog with two modes chosen by the constructor: a self-service mode
' where the user in the read-only dfUser box changes their own password, and an administrator mode
' where a combo box filled from the password file lets any account's password be set and accounts
' be added or deleted. Whether dfUser is visible, which only the administrator constructor turns
' off, decides which branch pbOk_Click takes. Every account operation goes through WadCrypt with
' the sPasswordFile path kept from construction and branches on its integer result: 1 means
' success and -1 a missing password file. When bNoDb is True the OK, add and delete handlers do
' nothing, leaving only Cancel, F1 help and the F12 screenshot.
Imports System.Windows.Forms
Imports Correspondence.FolderMonitor
Imports cynedex.Language

Public Class WadChangePWDAdmin
    Private oLanguage As New Language
    ''' <summary>
    ''' Path handed to every WadCrypt call; F12 also uses its folder as the screenshot's starting
    ''' directory.
    ''' </summary>
    Private sPasswordFile As String = ""
    ''' <summary>
    ''' Set only by the administrator constructor; after an add or delete reloads the combo list,
    ''' this name is put back as the combo text.
    ''' </summary>
    Private sUser As String = ""
    ''' <summary>
    ''' Passed to GetUserList and also chooses which set of protected names blocks the delete
    ''' button.
    ''' </summary>
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' When True, the OK, delete and add handlers return at once without touching the password
    ''' file.
    ''' </summary>
    Private bNoDb As Boolean

#Region " Defaultkonstruktor "
    ''' <summary>
    ''' Self-service constructor: shows the given user name in dfUser and keeps the designer's
    ''' labels, so the first password field is the old password and the second the new one.
    ''' </summary>
    Sub New(ByVal nStyle As Integer, ByVal sUser As String, _
            ByRef sPasswordFile As String, ByVal bNorvivex As Boolean, _
            ByVal bNoDb As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The integer style is cast to Language.ControlStyle and set before FormChangeLanguage
        ' runs over the form's controls, which must already exist from InitializeComponent.
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.FormChangeLanguage(Me, "")
        Me.dfUser.Text = sUser
        Me.sPasswordFile = sPasswordFile
        Me.bNorvivex = bNorvivex
        Me.bNoDb = bNoDb
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Administrator constructor: hides dfUser and shows coUser, so pbOk_Click takes the branch
    ''' that sets a password without asking for the old one.
    ''' </summary>
    Sub New(ByVal nStyle As Integer, ByVal sUser As String, _
            ByRef sPasswordFile As String, ByVal bAdmin As Boolean, _
            ByVal bNorvivex As Boolean, ByVal bNoDb As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        oLanguage.Style = CType(nStyle, Language.ControlStyle)
        oLanguage.FormChangeLanguage(Me, "")
        ' Both fields are relabelled as new password and its confirmation, matching the admin
        ' branch, which compares them to each other.
        Me.lbPassword1.Text = oLanguage.CT("Neues Kennwort")
        Me.lbPassword2.Text = oLanguage.CT("Neues Kennwort bestätigen")
        Me.dfUser.Visible = False
        Me.coUser.Visible = True
        ' The combo is filled from the password file; the same call with the same arguments
        ' reloads it after an add or delete.
        Me.coUser.Items.AddRange(WadCrypt.GetUserList(sPasswordFile, bNorvivex))
        ' Preselects the caller's name; saving it in sUser lets later reloads restore it.
        Me.coUser.Text = sUser
        Me.sUser = sUser
        Me.sPasswordFile = sPasswordFile
        Me.bNorvivex = bNorvivex
        Me.bNoDb = bNoDb
        ' Add any initialization after the InitializeComponent() call.
    End Sub
#End Region

#Region " Closebutton "
    Private Sub pbCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub
#End Region

#Region " ProcessCmdKey "
    ''' <summary>
    ''' Intercepts F1 and F12 before normal key handling; every other key goes to the base class
    ''' unchanged.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                ' Points the form's HelpProvider at the help file and at the topic id looked up
                ' for the access-rights key.
                Me.hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_zugangsberechtigung"))
                Me.hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F12
                ' ***************************************************************************
                '   HARDCOPY
                ' ***************************************************************************
                Using SaveFileDialog As New System.Windows.Forms.SaveFileDialog()
                    SaveFileDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    SaveFileDialog.Filter = "PNG (*.png)|*.png"
                    ' Suggested name is the form title with invalid file-name characters removed,
                    ' an underscore, the Date2ISODate result with its hyphens stripped, and .png.
                    SaveFileDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(Date.Now()).Replace("-", "") & ".png"
                    ' A blank or whitespace-only password path falls back to the program's base
                    ' directory.
                    If Not String.IsNullOrWhiteSpace(Me.sPasswordFile) Then
                        SaveFileDialog.InitialDirectory = Files.GetFileDirectory(Me.sPasswordFile)
                    Else
                        SaveFileDialog.InitialDirectory = Directorys.GetBaseDirectory()
                    End If
                    ' The form is rendered at its full outer size into the bitmap before the
                    ' dialog opens; if the user cancels, the image is discarded with the bitmap.
                    Using myBitmap As New System.Drawing.Bitmap(Me.Width, Me.Height)
                        Dim rect As System.Drawing.Rectangle = New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(myBitmap, rect)
                        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
                            myBitmap.Save(SaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        ' Returning True marks F1 and F12 as handled so they are not processed further.
        Return True
    End Function
#End Region

#Region " Ändern des Kennwortes "
    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        If Not Me.bNoDb Then
            ' Self-service branch: dfPassword1 is checked as the current password through Login,
            ' and only on success is dfPassword2 written as the new one.
            If Me.dfUser.Visible Then
                Try
                    Dim iRetVal As Integer
                    Dim sMsg As String = ""
                    ' Login results handled here: -1 missing file, -3 wrong old password, 1
                    ' verified, -2 leaves silently; anything else is shown as an unknown error.
                    iRetVal = WadCrypt.Login(Me.sPasswordFile, Me.dfUser.Text.Trim, Me.dfPassword1.Text, sMsg)
                    Select Case iRetVal
                        Case -1
                            MessageBox.Show(Me.oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), Me.oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Case -3
                            MessageBox.Show(Me.oLanguage.CT("Altes Kennwort wurde falsch eingegeben!"), Me.oLanguage.CT("Kennwortfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Case 1
                            ' On success both fields are cleared; a -2 result here ends with no
                            ' message.
                            Dim iRet As Integer = WadCrypt.ChangePassword(Me.sPasswordFile, Me.dfUser.Text, Me.dfPassword2.Text)
                            Select Case iRet
                                Case -1
                                    MessageBox.Show(Me.oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), Me.oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Case -2
                                    ' ******************************************************************************************
                                    ' Der Benutzer wurde gelöscht, kann aber noch angemeldet arbeiten
                                    ' ******************************************************************************************
                                Case 1
                                    MessageBox.Show(Me.oLanguage.CT("Kennwort geändert!"), Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.dfPassword1.Text = ""
                                    Me.dfPassword2.Text = ""
                                Case Else
                                    MessageBox.Show(Me.oLanguage.CT("Unbekannter Fehler!"), Me.oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Select
                        Case -2
                            ' ******************************************************************************************
                            ' Der Benutzer wurde gelöscht, kann aber noch angemeldet arbeiten
                            ' ******************************************************************************************
                            Exit Sub
                        Case Else
                            MessageBox.Show(Me.oLanguage.CT("Unbekannter Fehler!"), Me.oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Select
                Catch
                    MessageBox.Show(Me.oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), Me.oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Admin branch: no old password is needed, but both entries must be identical
                ' before anything is written.
                Try
                    Dim iRetVal As Integer
                    If Me.dfPassword1.Text = Me.dfPassword2.Text Then
                        ' The name comes from the combo text, so a typed name that is not in the
                        ' list is passed on as well.
                        iRetVal = WadCrypt.ChangePassword(Me.sPasswordFile, Me.coUser.Text, Me.dfPassword2.Text)
                        Select Case iRetVal
                            Case -1
                                MessageBox.Show(Me.oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), Me.oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' A -2 result is answered by adding the combo name with the typed
                            ' password; for example, a typed name "neu" absent from the file leads
                            ' to AddUser for "neu", and a result of 1 shows the same success
                            ' message as a change.
                            Case -2
                                Dim iRet_Add As Integer
                                iRet_Add = WadCrypt.AddUser(Me.sPasswordFile, Me.coUser.Text, Me.dfPassword1.Text)
                                If iRet_Add = 1 Then
                                    MessageBox.Show(Me.oLanguage.CT("Kennwort geändert!"), Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Me.dfPassword1.Text = ""
                                    Me.dfPassword2.Text = ""
                                Else
                                    MessageBox.Show(Me.oLanguage.CT("Unbekannter Fehler!"), Me.oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End If
                            Case 1
                                MessageBox.Show(Me.oLanguage.CT("Kennwort geändert!"), Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Me.dfPassword1.Text = ""
                                Me.dfPassword2.Text = ""
                            Case Else
                                MessageBox.Show(Me.oLanguage.CT("Unbekannter Fehler!"), Me.oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Select
                    Else
                        ' On a mismatch nothing is written and the fields are left as typed.
                        MessageBox.Show(Me.oLanguage.CT("Kennwortbestätigung wurde falsch eingegeben!"), Me.oLanguage.CT("Kennwortfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Catch
                    MessageBox.Show(Me.oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), Me.oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
#End Region

#Region " Combofeld ändern "
    ''' <summary>
    ''' Protected accounts cannot be deleted. The names are compared lowercased and trimmed. The
    ''' third name depends on bNorvivex.
    ''' </summary>
    Private Sub coUser_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles coUser.SelectedIndexChanged
        ' The chosen name is copied into dfDeleteUser, which is what the delete button acts on.
        Me.dfDeleteUser.Text = Me.coUser.Text
        If Me.bNorvivex Then
            ' Lowercasing and trimming make " Chef" and "CHEF" match the protected name "chef"
            ' too.
            Select Case Me.dfDeleteUser.Text.ToLower.Trim
                Case "aldatra", "chef", "allergy"
                    Me.pbDeleteUser.Enabled = False
                Case Else
                    Me.pbDeleteUser.Enabled = True
            End Select
        Else
            Select Case Me.dfDeleteUser.Text.ToLower.Trim
                Case "aldatra", "chef", "allergie"
                    Me.pbDeleteUser.Enabled = False
                Case Else
                    Me.pbDeleteUser.Enabled = True
            End Select
        End If
    End Sub
#End Region

#Region " Benutzer löschen "
    ''' <summary>
    ''' Deletes the account named in dfDeleteUser after a confirmation whose default button is
    ''' Cancel.
    ''' </summary>
    Private Sub pbDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteUser.Click
        If Not Me.bNoDb Then
            If MessageBox.Show(Me.oLanguage.CT("Benutzer") & " " & Me.dfDeleteUser.Text & " " & Me.oLanguage.CT("löschen?"), _
            Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                ' Result 1 means the account was removed; -1 means the password file is missing.
                Dim iRetVal As Integer = WadCrypt.DeleteUser(Me.sPasswordFile, Me.dfDeleteUser.Text.Trim)
                Select Case iRetVal
                    Case -1
                        MessageBox.Show(Me.oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), Me.oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case 1
                        MessageBox.Show(Me.oLanguage.CT("Benutzer gelöscht!"), Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' The list is rebuilt from the file so the deleted name disappears, the
                        ' caller's name is restored and the delete field is emptied.
                        Me.coUser.Items.Clear()
                        Me.coUser.Items.AddRange(WadCrypt.GetUserList(Me.sPasswordFile, Me.bNorvivex))
                        Me.coUser.Text = Me.sUser
                        Me.dfDeleteUser.Text = ""
                    Case Else
                        MessageBox.Show(Me.oLanguage.CT("Unbekannter Fehler!"), Me.oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select
            End If
        End If
    End Sub
#End Region

#Region " Benutzer hinzufügen "
    ''' <summary>
    ''' Adds the account typed in dfAddUser after a duplicate check and a confirmation whose default
    ''' button is Cancel.
    ''' </summary>
    Private Sub pbAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAddUser.Click
        If Not Me.bNoDb Then
            ' The trimmed entry is compared exactly and case-sensitively with each combo item; a
            ' match clears both add fields and stops, so "Chef" still passes when the list holds
            ' "chef".
            For i As Integer = 0 To Me.coUser.Items.Count - 1
                If Me.dfAddUser.Text.Trim = Me.coUser.Items(i).ToString Then
                    MessageBox.Show(Me.oLanguage.CT("Benutzer existiert bereits!"), Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Me.dfAddPassword.Text = ""
                    Me.dfAddUser.Text = ""
                    Exit Sub
                End If
            Next
            If MessageBox.Show(Me.oLanguage.CT("Benutzer") & " " & Me.dfAddUser.Text & " " & Me.oLanguage.CT("anlegen?"), _
            Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
                ' The name is trimmed here, while the confirmation text above shows it as typed.
                Dim iRetVal As Integer = WadCrypt.AddUser(Me.sPasswordFile, Me.dfAddUser.Text.Trim, Me.dfAddPassword.Text)
                Select Case iRetVal
                    Case -1
                        MessageBox.Show(Me.oLanguage.CT("Kennwortdatei cynedexpwd.ini ist nicht existent!"), Me.oLanguage.CT("Anmeldefehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Case 1
                        MessageBox.Show(Me.oLanguage.CT("Benutzer hinzugefügt!"), Me.oLanguage.CT("Zugangsberechtigung"), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.dfAddPassword.Text = ""
                        Me.dfAddUser.Text = ""
                        ' After a successful add the list is reloaded from the file and the
                        ' caller's name is restored as the combo text.
                        Me.coUser.Items.Clear()
                        Me.coUser.Items.AddRange(WadCrypt.GetUserList(Me.sPasswordFile, Me.bNorvivex))
                        Me.coUser.Text = Me.sUser
                    Case Else
                        MessageBox.Show(Me.oLanguage.CT("Unbekannter Fehler!"), Me.oLanguage.CT("Unbekannter Fehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The Language object created with the form is disposed together with it; the null-conditional
    ''' call skips it when the field holds nothing.
    ''' </summary>
    Private Sub WadChangePWDAdmin_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        oLanguage?.Dispose()
    End Sub
End Class
