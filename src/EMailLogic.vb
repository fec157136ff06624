' Part of the EMail class: value structures for a single message, an account's receive, send and
' encryption settings, one MIME part, attachment raw data and SMTP progress bookkeeping, plus a
' few shared helpers. One helper reads the GnuPG install directory from the registry. Two reader
' routines drain a child process's output and error pipes into instance fields under a lock on the
' object. A validator checks address syntax by trying to build a MailAddress, and the standard
' Dispose pattern closes the TCP client and streams. After the class come EventArgs subclasses
' that carry flags, text, numbers, CSV import results and TLS connection details to event
' handlers.
Option Strict Off
Option Explicit On

Imports System.Net.Security
Imports System.Net.Sockets
Imports System.IO
Imports System.Net.Mail
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Runtime.CompilerServices
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Math
Imports SevenZip
Imports System.Data
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing


Partial Public Class EMail
    Implements IDisposable

    ''' <summary>
    ''' One message as held in memory: header values kept as strings, several body forms (plain,
    ''' encrypted, HTML, decoded HTML) and lists for inline data, attachments and sub-parts. Because
    ''' this is a Structure, the List and DataSet fields start as Nothing until assigned. Assigning
    ''' a Mail to another variable copies the fields, but both copies then point to the same lists.
    ''' </summary>
    Public Structure Mail
        Dim sHeader                 As String               'Headerdaten
        Dim sID                     As String               'Mail ID
        Dim nUID                    As Integer              'Mail UID
        Dim sReturnPath             As String               'Return Path
        Dim sFrom                   As String               'Absender
        Dim sTo                     As String               'Empfänger
        Dim sCC                     As String               'CC
        Dim sBCC                    As String               'BCC
        Dim sDkim                   As String               'Dkim Signatur
        Dim sDate                   As String               'Datum
        Dim sReceivedDate           As String               'Datum ReceivedDate
        Dim nPriority               As Integer              'Priority
        Dim sReturnReceiptTo        As String               'Return receipt to
        Dim sXConfirmReadingTo      As String               'X-Confirm-Reading-To
        Dim sXMailer                As String               'X-Mailer
        Dim sSubject                As String               'Betreff
        Dim sBody                   As String               'Mailtext
        Dim sBodyEncrypt            As String               'Mailtext Verschlüsselt
        Dim sSignature              As String               'Mailsignature
        Dim sBodyHTML               As String               'Mailtext HTML
        Dim sDecodeBodyHTML         As String               'Mailtext HTML decodiert
        Dim sBodyHTMLCodePage       As String               'Mailtext HTML Codepage
        Dim lstBodyHTMLInline       As List(Of Object)      'Mailtext HTML Inline Daten
        Dim lstAttachments          As List(Of Object)      'Attachments Daten
        Dim lstMails                As List(Of Object)      'Mailkörper
        Dim lstMailsDecrypt         As List(Of Object)      'Mailkörper
        Dim sRawData                As String               'Key Mail
        Dim lstContent              As List(Of Object)      'Contentdaten Boundary
        Dim dbHeader                As DataSet

        ''' <summary>
        ''' These three fields record where the message sits on the server, its size there and a
        ''' hash, apart from the message content itself.
        ''' </summary>
        Dim nServerNumber           As Integer              'Number on Server
        Dim nServerSize             As Integer              'mailsize on server
        Dim sHash                   As String               'Mailhash

        Dim bNew                    As Boolean              'true=Neue Mail von POP3, false=Pop3 Kopfdaten von Server
        Dim sError                  As String               'Mailerror
        Dim bPossibleSpam           As Boolean              'Verdacht auf SPAM

        ''' <summary>
        ''' These ShortMail fields use the same names and types as those in MailClient, so values
        ''' can be moved between the two field by field.
        ''' </summary>
        Dim sShortMailID            As String
        Dim sShortMailReturnID      As String
        Dim nShortMailCrypter       As Integer
        Dim nShortMailAttachment    As Integer
        Dim sShortMailGroup         As String
        Dim sShortMailMessage       As String
        Dim sShortMailValue         As String

        Dim sFileName               As String               'Mailfilename
    End Structure

    ''' <summary>
    ''' Settings for one mail account, grouped as receive server, send server, encryption and
    ''' ShortMail values. Passwords are held here as plain String fields.
    ''' </summary>
    Public Structure MailClient

        ' Empfangsserver
        Dim sPOP3Server             As String
        Dim bPOP3IMAP               As Boolean
        Dim sImapFolder             As String
        Dim sImapSearch             As String
        Dim nPOP3Port               As Integer
        Dim sPOP3Login              As String
        Dim sPOP3Password           As String
        Dim bPOP3APOP               As Boolean          'false=Normal, true=APOP
        Dim bPOP3Ssl                As Boolean          'false=nicht SSL, true=SSL
        Dim nPOP3Timeout            As Integer
        Dim bPOP3DeleteMails        As Boolean
        Dim sPOP3Folder             As String
        Dim nPOP3ImportType         As Integer

        ' Sendeserver
        Dim sSMTPMailAdress         As String
        Dim sSMTPUser               As String
        Dim sSMTPServer             As String
        Dim nSMTPPort               As Integer
        Dim sSMTPLogin              As String
        Dim sSMTPUserDomain         As String
        Dim sSMTPPassword           As String
        Dim bSMTPUserProfile        As Boolean
        Dim nSMTPTimeout            As Integer
        Dim bSMTPSsl                As Boolean          'false=nicht SSL, true=SSL
        Dim bSMTPReadingTo          As Boolean          'true=ReadingTo aktiv, false=ReadingTo inaktiv
        Dim bSMTPReceiptTo          As Boolean          'true=ReceiptTo aktiv, false=ReceiptTo inaktiv
        Dim bZipAttachments         As Boolean          'true= Zip Attachments, false= Do not Zip Attachments
        Dim bSMTPSelfCopy           As Boolean          'true=Selfkopie aktiv, false=Selfkopie inaktiv
        Dim sSMTPApplication        As String
        Dim sSMTPFolder             As String
        Dim sSMTPSendFolder         As String
        Dim sSMTPSelfCopyPath       As String

        'Crypter
        Dim nCrypter                As Integer
        Dim sCrypterPath            As String
        Dim bCryptBody              As Boolean
        Dim bSignBody               As Boolean
        Dim bCryptAttachment        As Boolean
        Dim bSignAttachment         As Boolean
        Dim sBodyCertificate        As String
        Dim sAttachmentCertificate  As String
        Dim sSignCertificate        As String
        Dim sSignCertificatePassword As String

        'ShortMail
        Dim sShortMailID            As String
        Dim sShortMailReturnID      As String
        Dim nShortMailCrypter       As Integer
        Dim nShortMailAttachment    As Integer
        Dim sShortMailGroup         As String
        Dim sShortMailMessage       As String
        Dim sShortMailValue         As String

        'Globals
        Dim nNewMailsAutomatic      As Integer
        Dim nInterval               As Integer

    End Structure

    ''' <summary>
    ''' Handler signatures for log lines, connection security details and send progress. Each pairs
    ''' with the matching EventArgs class declared after EMail.
    ''' </summary>
    Public Delegate Sub MailLogEventHandler(ByVal sender As Object, ByVal e As MailLogEventArgs)

    Public Delegate Sub MailSecurityEventHandler(ByVal sender As Object, ByVal e As MailSecurityEventArgs)

    Public Delegate Sub SMTPSentPercentEventHandler(ByVal sender As Object, ByVal e As SMTPSentPercentEventArgs)

    ''' <summary>
    ''' Describes one MIME part: its type, charset, encoding, disposition and file name. It also
    ''' keeps part numbers linking to the previous and next parts, and start and end positions into
    ''' the message text.
    ''' </summary>
    Public Structure Content
        Dim bContent                    As Boolean
        Dim sContentTyp                 As String
        Dim sCharset                    As String
        Dim sContentID                  As String
        Dim sContentTransferEncoding    As String
        Dim sContentDescription         As String
        Dim sContentDisposition         As String
        Dim sFileName                   As String
        Dim sLocation                   As String
        Dim sPartNumber                 As String
        Dim sLastPartNumber             As String
        Dim sNextPartNumber             As String
        Dim nStartPosition              As Integer
        Dim nEndPosition                As Integer
    End Structure

    ''' <summary>
    ''' Attachment content can be held both as bytes and as a string, with its content type and file
    ''' name. nWarningLevel grades the warning that bWarning switches on.
    ''' </summary>
    Public Structure RawData
        Dim sContentType    As String
        Dim anRawData()     As Byte
        Dim sRawData        As String
        Dim sFileName       As String
        Dim bWarning        As Boolean      'true=Warning. false=no Warning
        Dim nWarningLevel   As Integer      '0=no warning, 1=Hippa, 2=clinical, 3=patient identifiable
    End Structure

    ''' <summary>
    ''' Progress bookkeeping for a send: a maximum, a buffer size and the count written so far. It
    ''' also holds a log switch, a time value, a file name and an error text.
    ''' </summary>
    Private Structure SMTPCallbackData
        Dim nMax        As Integer
        Dim nBuffer     As Integer
        Dim nWritten    As Integer
        Dim bLog        As Boolean
        Dim nTime       As Integer
        Dim sFile       As String
        Dim sError      As String
    End Structure

    ''' <summary>
    ''' Plain and SSL variants are paired: each SSL member is the plain member plus one. For
    ''' example, IMAP = 2 and IMAPSSL = 3 differ only in the lowest bit.
    ''' </summary>
    Private Enum STAT As Integer
        POP3 = 0
        POP3SSL = 1
        IMAP = 2
        IMAPSSL = 3
        SMTP = 4
        SMTPSSL = 5
    End Enum

#Region " Klassenvariabeln"

#Region " POP3 Variabeln"

#End Region

#End Region

    ''' <summary>
    ''' Opens the GnuPG key under HKEY_LOCAL_MACHINE read-only. If the key is absent, OpenSubKey
    ''' returns Nothing and the chained GetValue throws. If the value is absent, ToString on Nothing
    ''' throws. Both cases land in the Catch, so callers get an empty string instead of an exception
    ''' whenever GnuPG is not registered.
    ''' </summary>
    Private Shared Function GetGnuPGPath() As String
        Dim sPath As String
        Try
            sPath = Registry.LocalMachine.OpenSubKey("SOFTWARE\GNU\GnuPG", False).GetValue("Install Directory").ToString()
        Catch ex As Exception
            sPath = ""
        End Try
        Return sPath
    End Function

    ''' <summary>
    ''' ReadToEnd blocks until the process closes its standard output. Calling this and
    ''' StandardErrorReader one after the other on one thread can therefore stall if the process
    ''' fills the other pipe first.
    ''' </summary>
    Private Sub StandardOutputReader()
        Dim sText As String = oProcess.StandardOutput.ReadToEnd()
        SyncLock Me
            ' Every "gpg: " prefix is removed, not only the first, so "gpg: done" becomes "done".
            ' The lock on Me orders this write against other code that locks the same instance.
            sOutput = sText.Replace("gpg: ", "")
        End SyncLock
    End Sub

    ''' <summary>
    ''' Mirror of StandardOutputReader for the error pipe. It fills sError with the same prefix
    ''' stripping and the same lock.
    ''' </summary>
    Private Sub StandardErrorReader()
        Dim sText As String = oProcess.StandardError.ReadToEnd()
        SyncLock Me
            sError = sText.Replace("gpg: ", "")
        End SyncLock
    End Sub

    Public Shared Function ValidateEMailAddress(ByVal sEmailAddress As String) As Boolean
        Dim bValid As Boolean
        Try
            Dim oMailAddress As New MailAddress(sEmailAddress)
            bValid = True
        Catch ex As Exception
            bValid = False
        End Try
        Return bValid
    End Function

    ''' <summary>
    ''' Standard dispose pattern. Connection objects are released only when called with True from
    ''' Dispose, not from a finalizer path. The client is closed before the streams, and the ?.
    ''' operator skips streams that were never created.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal bDisposing As Boolean)
        If Not bDisposed Then
            If bDisposing Then
                If oTCPClient IsNot Nothing Then
                    oTCPClient.Close()
                    oTCPClient = Nothing
                End If
                oNetworkStream?.Dispose()
                oStreamReader?.Dispose()
                oSslStream?.Dispose()
            End If
        End If
        ' The flag is set even when bDisposing is False, so any later call skips the release block
        ' entirely.
        bDisposed = True
    End Sub

    ''' <summary>
    ''' Releases resources now, then tells the garbage collector that no finalizer run is needed for
    ''' this object.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class

''' <summary>
''' Carries one flag to a handler; the handler decides what True means.
''' </summary>
Public Class BoolEventArgs : Inherits EventArgs
    ''' <summary>
    ''' event by boolean
    ''' </summary>
    ''' <value>true or false</value>
    ''' <returns>depends on caller</returns>
    ''' <remarks>default value is false</remarks>
    Public Property bBoolean As Boolean = False
End Class


Public Class TextEventArgs : Inherits EventArgs
    ''' <summary>
    ''' event by text
    ''' </summary>
    ''' <value>text</value>
    ''' <remarks>default value is empty</remarks>
    Public Property sText As String = ""
End Class


''' <summary>
''' Same as BoolEventArgs with a second independent flag, bBoolean2, which also defaults to False.
''' </summary>
Public Class BoolBoolEventArgs : Inherits EventArgs
    ''' <summary>
    ''' event by boolean
    ''' </summary>
    ''' <value>true or false</value>
    ''' <returns>depends on caller</returns>
    ''' <remarks>default value is false</remarks>
    Public Property bBoolean As Boolean = False
    Public Property bBoolean2 As Boolean = False
End Class

''' <summary>
''' Carries one integer to a handler, defaulting to 0.
''' </summary>
Public Class IntegerEventArgs
    Inherits EventArgs
    Public Property nInteger As Integer = 0
End Class

Public Class ControlEventArgs : Inherits EventArgs
    ''' <summary>
    ''' Has no initializer, so it is Nothing until the raiser sets it.
    ''' </summary>
    Public Property oControl As Control
End Class

''' <summary>
''' The raiser sets bError to True when sending had errors; it stays False otherwise.
''' </summary>
Public Class NotSendErrorsEventArgs : Inherits EventArgs
    ''' <summary>
    ''' True: There are errors in sendong
    ''' </summary>
    ''' <value>True or False</value>
    ''' <returns>True or False</returns>
    Public Property bError As Boolean = False
End Class

Public Class NewMailFileNameEventArgs : Inherits EventArgs
    ''' <summary>
    ''' Filename New Mail Received
    ''' </summary>
    ''' <value>string with filename</value>
    ''' <returns>string with filename</returns>
    Public Property MailFileName As String = ""
End Class

''' <summary>
''' One log text per event, starting as an empty string.
''' </summary>
Public Class MailLogEventArgs : Inherits EventArgs
    Public Property Log() As String = ""
End Class
Public Class SMTPSentPercentEventArgs : Inherits EventArgs

    ''' <summary>
    ''' Send progress value; starts at 0 until the sender sets it.
    ''' </summary>
    Public Property Percent() As Integer = 0

End Class

''' <summary>
''' Substance Selection
''' </summary>
Public Class SubstanceEventArgs : Inherits EventArgs

    ''' <summary>
    ''' European Article Number Substance
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>string</returns>
    Public Property sSubstance() As String = ""
    ''' <summary>
    ''' European Article Number Concentration
    ''' </summary>
    ''' <value>String</value>
    ''' <returns>string</returns>
    Public Property sConcentrationId() As String = ""
    ''' <summary>
    ''' Concentration of Substance
    ''' </summary>
    ''' <value>string</value>
    ''' <returns>string</returns>
    Public Property sConcentration() As String = ""
    ''' <summary>
    ''' Vehicle
    ''' </summary>
    ''' <value>string</value>
    ''' <returns>string</returns>
    Public Property sVehicle() As String = ""
    ''' <summary>
    ''' European Article Number Vehicle
    ''' </summary>
    ''' <value>string</value>
    ''' <returns>string</returns>
    Public Property sVehicleId() As String = ""

    ''' <summary>
    ''' Unlike the properties above, this identifier has no summary. Like them, it defaults to an
    ''' empty string.
    ''' </summary>
    Public Property sSubstanceId() As String = ""
End Class


''' <summary>
''' Holds the delimiter, column list, column types, file and header flag describing a CSV import. It
''' also holds row counters and error results that the import can fill in.
''' </summary>
Public Class CsvEventArgs : Inherits EventArgs

#Region "Applikation Column and Header"
    Public Property sApplicationDelimiter() As String = ""
    Public Property sApplicationColumns() As String = ""
    Public Property sApplicationColumnTyps() As String = ""
    Public Property sCsvFile() As String = ""
    Public Property bHasHeader() As Boolean = False

    Public Property nRowsRead() As Integer = 0
    Public Property nRowsWrite() As Integer = 0

    Public Property bHasColumnErrors() As Boolean = False
    ''' <summary>
    ''' nColumnDiff is an integer kept beside bHasColumnErrors, with no fixed link shown between
    ''' them.
    ''' </summary>
    Public Property nColumnDiff() As Integer = 0
    Public Property bHasErrors() As Boolean = False
    ''' <summary>
    ''' As New gives each instance its own empty list, so handlers can add messages without a
    ''' Nothing check.
    ''' </summary>
    Public Property oCsvErrors() As New Collections.Generic.List(Of String)
#End Region


End Class

''' <summary>
''' Details of one mail connection's security: client name, a send-or-receive flag, whether it is
''' encrypted, and the protocol. It also pairs each algorithm name (key exchange, cipher, hash) with
''' an integer strength.
''' </summary>
Public Class MailSecurityEventArgs : Inherits EventArgs
    Public Property MailClient As String
    Public Property SmtpOrPop As Boolean
    Public Property Encrypted As Boolean
    Public Property SslProtocol As String
    ''' <summary>
    ''' Name of Algorithm Public Key
    ''' </summary>
    ''' <value>string this is the name of algorithm</value>
    ''' <returns>string this is the name of algorithm</returns>
    Public Property KeyExchange As String
    Public Property KeyExchangeStrength As Integer
    Public Property CipherAlgorithm As String
    ''' <summary>
    ''' The property name is spelled CiphterStrength, and handlers must use that exact spelling.
    ''' </summary>
    Public Property CiphterStrength As Integer

    Public Property HashAlgorithm As String
    Public Property HashStrength As Integer

End Class
