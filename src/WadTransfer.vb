''' <summary>
''' Sends a data file to a recipient according to a transfer mode. With no mode, the file path is
''' only shown in a message box. In e-mail mode, the file is attached to a mail built from the
''' public text properties and from SMTP settings read out of the options dictionary. The
''' constructor stores the options, reads the optional Style value used by the login dialog and
''' blanks the text properties. SendData reads all of these on each call and reports a failed mail
''' by returning False, with the error text left in EMailError.
''' </summary>
Public Class WadTransfer
    ''' <summary>
    ''' Setting values are converted per key only when a mail is sent, so a value of an unsuitable
    ''' type surfaces as a conversion error at that point.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Passed to Login2 and stays 0 unless the options contain a Style entry.
    ''' </summary>
    Private nStyle As Integer = 0

    Public Enum TransferMode
        None = 0
        EMail = 1
        FTP = 2
    End Enum

    Public Property SendTo As String
    Public Property SmtpSendFolder As String
    Public Property Subject As String
    Public Property Message As String
    Public Property FtpServer As String
    Public Property FtpUser As String
    Public Property FtpPassword As String
    Public Property FtpKeyFile As String
    Public Property FtpDirectory As String
    Public Property FtpError As String
    ''' <summary>
    ''' Set only when a send fails and never cleared by SendData, so after a successful call it can
    ''' still hold the text from an earlier failure.
    ''' </summary>
    Public Property EMailError As String


    Public Sub New(ByVal oOptions As Dictionary(Of String, Object))
        Me.oOptions = If(oOptions, New Dictionary(Of String, Object))
        ' Convert.ToInt32 accepts both 3 and "3" for Style and gives 3 either way.
        If Not oOptions Is Nothing AndAlso oOptions.ContainsKey("Style") Then nStyle = Convert.ToInt32(oOptions("Style"))
        SendTo = ""
        SmtpSendFolder = ""
        Subject = ""
        Message = ""
        FtpError = ""
    End Sub


    ''' <summary>
    ''' Returns False only when the mail component reports a non-blank error text.
    ''' </summary>
    Public Function SendData(ByVal sDataFile As String, Optional ByVal eTransferMode As TransferMode = Nothing) As Boolean
        If sDataFile Is Nothing Then sDataFile = ""
        ' Nothing becomes 0 for this enum, so this test matches only an omitted or explicit None
        ' and leaves other modes unchanged.
        If eTransferMode = Nothing Then
            eTransferMode = TransferMode.None
        End If

        Select Case eTransferMode
            Case TransferMode.None
                ' Nothing is sent here, and a Nothing path has already been turned into an empty
                ' string.
                MessageBox.Show(sDataFile)

            Case TransferMode.EMail
                Using oMail As New EMail
                    Dim oMailAnswer As New EMail.Mail
                    Dim oMailClientSetting As New EMail.MailClient
                    Dim bSMTPSendToFolder As Boolean = False
                    Dim sPassword As String = ""
                    ' The Language object is disposed right after use, and the default language's
                    ' text for this key becomes the first argument to Login2.
                    Using oLanguage As New Language
                        oLanguage.LanguageName = oLanguage.GetDefaultLanguage
                        sPassword = oLanguage.CT("SMTP Kennwort")
                    End Using
                    ' A blank or whitespace-only send folder falls back to the system temp path.
                    If String.IsNullOrWhiteSpace(Me.SmtpSendFolder) Then
                        oMailClientSetting.sSMTPSendFolder = Directorys.GetSystemPath(Directorys.eSystemPath.Temp, True)
                    Else
                        oMailClientSetting.sSMTPSendFolder = Me.SmtpSendFolder
                    End If
                    ' When SMTPSendToFolder is true, SMTPFolder comes from the options or is
                    ' empty; when the key is absent, direct SMTP sending is used.
                    If oOptions.ContainsKey("SMTPSendToFolder") Then
                        bSMTPSendToFolder = oOptions("SMTPSendToFolder")
                        If bSMTPSendToFolder Then
                            If oOptions.ContainsKey("SMTPFolder") Then
                                oMailClientSetting.sSMTPFolder = oOptions("SMTPFolder").ToString
                            Else
                                oMailClientSetting.sSMTPFolder = ""
                            End If
                        End If
                    Else
                        bSMTPSendToFolder = False
                    End If
                    ' Only direct sending asks for a password: the modal dialog's return value is
                    ' stored as the password, and SSL defaults to True; folder mode uses no
                    ' password and no SSL.
                    If bSMTPSendToFolder = False Then
                        Dim oFrmLogin As New Login2(sPassword, nStyle)
                        oMailClientSetting.sSMTPPassword = oFrmLogin.ShowDialog
                        If oOptions.ContainsKey("SMTPSsl") Then
                            oMailClientSetting.bSMTPSsl = oOptions("SMTPSsl")
                        Else
                            oMailClientSetting.bSMTPSsl = True
                        End If
                    Else
                        oMailClientSetting.sSMTPPassword = ""
                        oMailClientSetting.bSMTPSsl = False
                    End If
                    If oOptions.ContainsKey("SMTPMailAdress") Then
                        oMailClientSetting.sSMTPMailAdress = oOptions("SMTPMailAdress").ToString
                    Else
                        oMailClientSetting.sSMTPMailAdress = ""
                    End If
                    If oOptions.ContainsKey("SMTPLogin") Then
                        oMailClientSetting.sSMTPLogin = oOptions("SMTPLogin").ToString
                    Else
                        oMailClientSetting.sSMTPLogin = ""
                    End If
                    If oOptions.ContainsKey("SMTPUser") Then
                        oMailClientSetting.sSMTPUser = oOptions("SMTPUser").ToString
                    Else
                        oMailClientSetting.sSMTPUser = ""
                    End If
                    If oOptions.ContainsKey("SMTPServer") Then
                        oMailClientSetting.sSMTPServer = oOptions("SMTPServer").ToString
                    Else
                        oMailClientSetting.sSMTPServer = ""
                    End If
                    ' A missing key gives port 25 and a timeout of 30000, and numeric strings are
                    ' also accepted.
                    If oOptions.ContainsKey("SMTPPort") Then
                        oMailClientSetting.nSMTPPort = Convert.ToInt32(oOptions("SMTPPort"))
                    Else
                        oMailClientSetting.nSMTPPort = 25
                    End If
                    If oOptions.ContainsKey("SMTPTimeout") Then
                        oMailClientSetting.nSMTPTimeout = Convert.ToInt32(oOptions("SMTPTimeout"))
                    Else
                        oMailClientSetting.nSMTPTimeout = 30000
                    End If
                    If oOptions.ContainsKey("SMTPSelfCopy") Then
                        oMailClientSetting.bSMTPSelfCopy = oOptions("SMTPSelfCopy")
                    Else
                        oMailClientSetting.bSMTPSelfCopy = True
                    End If
                    oMail.MailClientSettings = oMailClientSetting
                    oMail.Application = Application.ProductName & " " & Application.ProductVersion
                    oMail.MailSubject = Me.Subject
                    oMail.MailAddressTo = Me.SendTo
                    ' SelfCopy defaults to True, so the sender address goes into BCC, which is an
                    ' empty string when SMTPMailAdress is absent.
                    If oMailClientSetting.bSMTPSelfCopy Then
                        oMail.BCC = oMailClientSetting.sSMTPMailAdress
                    End If
                    oMail.MailMessage = Me.Message
                    oMail.MailAttachment = sDataFile
                    oMailAnswer = oMail.SendMail
                    ' A whitespace-only error text counts as success.
                    If Not String.IsNullOrWhiteSpace(oMailAnswer.sError) Then
                        Me.EMailError = oMailAnswer.sError
                        Return False
                    End If
                    Return True
                End Using

            Case TransferMode.FTP

        End Select

        Return True

    End Function

End Class
