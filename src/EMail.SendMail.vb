Imports System.IO
Imports System.Net.Mail
Imports System.Text

Partial Public Class EMail
    Implements IDisposable

    ''' <summary>
    ''' Builds the mail from the properties and writes it as an .eml file. With an SMTP folder set
    ''' the file is left there for the mail program to pick up; otherwise it is sent to the SMTP
    ''' server (SendMail4). Errors are returned in sError.
    ''' </summary>
    Public Function SendMail() As EMail.Mail
        Dim oMail As New EMail.Mail
        oMail.sError = ""
        Try
            Dim bPickup As Boolean = Not String.IsNullOrWhiteSpace(tMailClient.sSMTPFolder)
            Dim sFolder As String
            If bPickup Then
                sFolder = tMailClient.sSMTPFolder
            Else
                ' Without a pickup folder, each call writes into its own new temp folder, so the
                ' file found later and the folder deleted at the end belong only to this message.
                sFolder = Path.Combine(Path.GetTempPath(), "smtp_" & Guid.NewGuid.ToString("N"))
            End If
            Directory.CreateDirectory(sFolder)
            ' Moving the cutoff back one second keeps a file created in the same second from
            ' falling before it; files created at or after dtTime count as this call's output.
            Dim dtTime As DateTime = Date.Now.AddSeconds(-1)

            Using oMessage As New MailMessage()
                oMessage.From = New MailAddress(tMailClient.sSMTPMailAdress)
                AddAddresses(oMessage.To, sEMailTo)
                AddAddresses(oMessage.CC, sCC)
                AddAddresses(oMessage.Bcc, sBCC)
                oMessage.Subject = sSubject
                oMessage.SubjectEncoding = Encoding.UTF8
                oMessage.Body = sMessage
                oMessage.BodyEncoding = Encoding.UTF8
                If Not String.IsNullOrWhiteSpace(sAlternateMessage) Then
                    oMessage.AlternateViews.Add(AlternateView.CreateAlternateViewFromString(sAlternateMessage, Encoding.UTF8, "text/html"))
                End If
                oMessage.Priority = oPriority
                If Not String.IsNullOrWhiteSpace(tMailClient.sSMTPApplication) Then oMessage.Headers.Add("X-Mailer", tMailClient.sSMTPApplication)
                If tMailClient.bSMTPReadingTo Then oMessage.Headers.Add("Disposition-Notification-To", tMailClient.sSMTPMailAdress)
                If tMailClient.bSMTPReceiptTo Then oMessage.Headers.Add("Return-Receipt-To", tMailClient.sSMTPMailAdress)
                ' Attachments are comma-separated file paths, each trimmed; blank entries are
                ' skipped, so "a.pdf, ,b.pdf" adds two attachments.
                For Each sFile As String In If(sAttachment, "").Split(","c)
                    If Not String.IsNullOrWhiteSpace(sFile) Then oMessage.Attachments.Add(New Attachment(sFile.Trim))
                Next

                Using oClient As New SmtpClient()
                    ' With a pickup directory, Send contacts no server and only writes the message
                    ' as an .eml file into sFolder.
                    oClient.DeliveryMethod = SmtpDeliveryMethod.SpecifiedPickupDirectory
                    oClient.PickupDirectoryLocation = sFolder
                    oClient.Send(oMessage)
                End Using
            End Using

            oMail.sFrom = tMailClient.sSMTPMailAdress
            oMail.sTo = sEMailTo
            oMail.sSubject = sSubject
            If bPickup Then
                ' Takes the newest file created since dtTime, or Nothing when the folder holds
                ' none.
                oMail.sFileName = New DirectoryInfo(sFolder).GetFiles.Where(Function(o) o.CreationTime >= dtTime).OrderByDescending(Function(o) o.CreationTime).Select(Function(o) o.FullName).FirstOrDefault
            ElseIf Not SendMail4(oMail, sFolder, dtTime, tMailClient.sSMTPSelfCopyPath) AndAlso String.IsNullOrEmpty(oMail.sError) Then
                oMail.sError = "SMTP Error"
            End If
            If Not bPickup Then
                Try
                    ' Errors from deleting the temp folder are ignored, so a send result is not
                    ' replaced by a cleanup error.
                    Directory.Delete(sFolder, True)
                Catch
                End Try
            End If
        Catch ex As Exception
            ' Any failure, such as an invalid address or a missing attachment file, ends up only
            ' in sError.
            oMail.sError = ex.Message
        End Try
        Return oMail
    End Function

    Private Shared Sub AddAddresses(ByVal oList As MailAddressCollection, ByVal sAddresses As String)
        For Each sAddress As String In If(sAddresses, "").Replace(",", ";").Split(";"c)
            If Not String.IsNullOrWhiteSpace(sAddress) Then oList.Add(sAddress.Trim)
        Next
    End Sub

End Class
