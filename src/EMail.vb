' Collects the settings for one mail message and its account as properties: recipients, copies,
' subject, plain and alternate bodies, attachment paths, priority, SSL flag, reading and receipt
' flags and password. Message values live in this class's own fields. Sender address, server, SSL,
' application, flags, self-copy path and passwords go straight into the per-instance MailClient
' held in tMailClient, so that object is the one place those values are read back from. Priority
' and PriorityNumber share two fields, and each setter updates both to keep the enum and the
' 1-to-5 number in step for the values they map.
Imports System.IO
Imports TCPClient1.Controls.TCPClientBase
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Text

Partial Public Class EMail
    Implements IDisposable

    Public Event SMTPSentPercent As SMTPSentPercentEventHandler

    Dim asSendData As Byte() 'Sendedaten
    Dim bDataTransmit As Boolean = False
    Dim sSMTPSendError As String = ""

    Private bDisposed As Boolean = False

    Dim sEMailTo As String = ""
    Dim sMessage As String = ""
    Dim sAlternateMessage As String = ""
    Dim sSubject As String = ""
    Dim sAttachment As String = ""
    Dim sInlineAttachment As String = ""
    ''' <summary>
    ''' Kept in step with nPriority by the Priority and PriorityNumber setters, and the defaults are
    ''' Normal and 3.
    ''' </summary>
    Dim oPriority As Net.Mail.MailPriority = Net.Mail.MailPriority.Normal
    Dim nPriority As Short = 3
    Dim oTCPClient As TcpClient
    Dim oNetworkStream As NetworkStream
    Dim oStreamReader As StreamReader
    Dim oSslStream As SslStream
    Dim sCC As String = ""
    Dim sBCC As String = ""
    ''' <summary>
    ''' Created with each EMail instance; several properties have no backing field here and read and
    ''' write this object directly.
    ''' </summary>
    Dim tMailClient As New MailClient
    Dim bConnect As Boolean = False
    Dim nIMAPCounter As Integer = 0
    Dim oProcess As Process
    Dim sOutput As String = ""
    Dim sError As String = ""
    Dim oPop3ImapEncoding As Encoding = Text.Encoding.Default

    Dim oClassStat As STAT = STAT.POP3

    Private bLog As Boolean = False

    ''' <summary>
    ''' Adds nothing to the field initializers, so a new instance starts with empty strings, Normal
    ''' priority (number 3), POP3 status and the system default encoding for POP3/IMAP.
    ''' </summary>
    Sub New()

    End Sub

    Public Property MailAddressFrom() As String
        Get
            MailAddressFrom = tMailClient.sSMTPMailAdress
        End Get
        Set(ByVal value As String)
            ' Trim removes surrounding spaces before storing, and a Nothing value throws
            ' NullReferenceException here, as it does in MailAddressTo and SmtpServer.
            tMailClient.sSMTPMailAdress = value.Trim
        End Set
    End Property

    Public Property MailAddressTo() As String
        Get
            MailAddressTo = sEMailTo
        End Get
        Set(ByVal value As String)
            sEMailTo = value.Trim
        End Set
    End Property

    Public Property MailMessage() As String
        Get
            Return sMessage
        End Get
        Set(ByVal value As String)
            sMessage = value
        End Set
    End Property

    Public Property AlternateMailMessage() As String
        Get
            Return sAlternateMessage
        End Get
        Set(ByVal value As String)
            sAlternateMessage = value
        End Set
    End Property

    Public Property MailSubject() As String
        Get
            MailSubject = sSubject
        End Get
        Set(ByVal value As String)
            sSubject = value
        End Set
    End Property

    Public Property SmtpServer() As String
        Get
            SmtpServer = tMailClient.sSMTPServer
        End Get
        Set(ByVal value As String)
            tMailClient.sSMTPServer = value.Trim
        End Set
    End Property

    Public Property MailInlineAttachment() As String
        Get
            MailInlineAttachment = sInlineAttachment
        End Get
        Set(ByVal value As String)
            sInlineAttachment = value
        End Set
    End Property

    Public Property Priority() As Net.Mail.MailPriority
        Get
            Return oPriority
        End Get
        Set(ByVal value As Net.Mail.MailPriority)
            ' Only High, Normal and Low change the number (to 1, 3 or 5); any other enum value is
            ' stored in oPriority while nPriority keeps its previous number.
            If value = Net.Mail.MailPriority.High Then
                nPriority = 1
            ElseIf value = Net.Mail.MailPriority.Normal Then
                nPriority = 3
            ElseIf value = Net.Mail.MailPriority.Low Then
                nPriority = 5
            End If
            oPriority = value
        End Set
    End Property

    Public Property PriorityNumber() As Short
        Get
            Return nPriority
        End Get
        Set(ByVal value As Short)
            ' The number is stored as given, but only 1 to 5 change the enum: 2 maps to High, so
            ' setting 2 and then Priority = High turns the number into 1, while 0 or 6 leave
            ' oPriority at its previous value.
            Select Case value
                Case 1, 2
                    oPriority = Net.Mail.MailPriority.High
                Case 3
                    oPriority = Net.Mail.MailPriority.Normal
                Case 4, 5
                    oPriority = Net.Mail.MailPriority.Low
            End Select
            nPriority = value
        End Set
    End Property


    Public Property SSL() As Boolean
        Get
            SSL = tMailClient.bSMTPSsl
        End Get
        Set(ByVal value As Boolean)
            tMailClient.bSMTPSsl = value
        End Set
    End Property

    Public Property CC() As String
        Get
            Return sCC
        End Get
        Set(ByVal value As String)
            sCC = value
        End Set
    End Property

    Public Property BCC() As String
        Get
            Return sBCC
        End Get
        Set(ByVal value As String)
            sBCC = value
        End Set
    End Property

    Public Property Application() As String
        Get
            Return tMailClient.sSMTPApplication
        End Get
        Set(ByVal value As String)
            tMailClient.sSMTPApplication = value
        End Set
    End Property

    Public Property ReadingTo() As Boolean
        Get
            Return tMailClient.bSMTPReadingTo
        End Get
        Set(ByVal value As Boolean)
            tMailClient.bSMTPReadingTo = value
        End Set
    End Property

    Public Property ReceiptTo() As Boolean
        Get
            Return tMailClient.bSMTPReceiptTo
        End Get
        Set(ByVal value As Boolean)
            tMailClient.bSMTPReceiptTo = value
        End Set
    End Property

    Public Property SMTPSelfCopyPath() As String
        Get
            Return tMailClient.sSMTPSelfCopyPath
        End Get
        Set(ByVal value As String)
            tMailClient.sSMTPSelfCopyPath = value
        End Set
    End Property

    Public Property MailAttachment() As String
        Get
            MailAttachment = sAttachment
        End Get
        Set(ByVal value As String)
            sAttachment = value
        End Set
    End Property

    Public Property Password() As String
        Get
            ' The getter always returns an empty string, so the stored password cannot be read
            ' back through this property.
            Return ""
        End Get
        Set(ByVal value As String)
            ' One value sets both the SMTP and the POP3 password on the shared MailClient.
            tMailClient.sSMTPPassword = value
            tMailClient.sPOP3Password = value
        End Set
    End Property

End Class
