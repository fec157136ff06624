' Sends mail over an implicitly encrypted SMTP connection. ConnectSMTPServer opens port 465,
' completes the TLS handshake, reports the negotiated security through MailSecurity, then sends
' EHLO and authenticates with AUTH LOGIN. SendMail2, SendMail3 and SendMail4 each open their own
' connection, send MAIL FROM and one RCPT TO per To, CC and BCC address, then send the contents of
' a mail file after DATA and close the connection. In SendMail2 and SendMail4, bodies of 5116
' characters or more go out through a chain of asynchronous writes (SendCallback, then
' EndCallback) while the caller polls bDataTransmit in EndOfDataTransmit. The fields asSendData,
' sSMTPSendError, bDataTransmit and bLog carry state between the caller and those callbacks. A
' mail file is deleted once the server's final reply contains 250.
Option Strict On
Imports System.Text
Imports System.Net.Sockets
Imports System.IO
Imports System.Net.Security
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates


Partial Public Class EMail
    Implements IDisposable

    ''' <summary>
    ''' Raised at most once per connection, right after a successful handshake and before any SMTP
    ''' command, with the protocol, cipher, hash and key-exchange details of the session.
    ''' </summary>
    Public Event MailSecurity As MailSecurityEventHandler


#Region "Connect zum Mailserver"
#Region "SMTP Send Part"
    'open Connection to the Mailserver
    Private Function ConnectSMTPServer(ByVal bSSL As Boolean) As Boolean
        ' Handles only port 465; for any other port nothing is opened and the method goes straight
        ' to the disconnect block and returns False. bSSL is not read. The method returns True
        ' only when the final AUTH reply contains 235; every other outcome ends at the shared
        ' disconnect block below.
        Dim sReply As String = ""
        ' On port 465 the channel is encrypted from the first byte, so the TLS handshake comes
        ' before any SMTP command.
        If tMailClient.nSMTPPort = 465 Then

            'ssl Smtp (465)
            oTCPClient = New TcpClient
            ' Limits each blocking socket read or write to 2.5 seconds, so a server that stops
            ' answering makes the call fail instead of waiting forever.
            oTCPClient.SendTimeout = 2500
            oTCPClient.ReceiveTimeout = 2500
            Try
                oTCPClient.Connect(tMailClient.sSMTPServer, 465)

                ' With leaveInnerStreamOpen set to False, closing the SslStream also closes the
                ' underlying network stream.
                oSslStream = New SslStream(oTCPClient.GetStream(), False)
                oSslStream.ReadTimeout = 2500
                oSslStream.WriteTimeout = 2500

                ' The handshake checks the server certificate against this host name; a failed
                ' handshake closes the connection and throws out of this function.
                oSslStream.AuthenticateAsClient(tMailClient.sSMTPServer)
            Catch
                ' Closes the socket before rethrowing, so a failed connect or handshake leaves no
                ' open socket behind. The exception then leaves the calling SendMail method,
                ' because the ConnectSMTPServer call there is not inside a Try.
                oTCPClient.Close()
                Throw
            End Try


            'Only For the Event
            Dim oMailSecurityEventArgs As New cynedex.MailSecurityEventArgs
            ' These values are only reported to handlers; nothing later in this file reads them.
            oMailSecurityEventArgs.MailClient = tMailClient.sSMTPServer
            oMailSecurityEventArgs.SmtpOrPop = True
            oMailSecurityEventArgs.Encrypted = oSslStream.IsEncrypted
            oMailSecurityEventArgs.SslProtocol = oSslStream.SslProtocol.ToString
            oMailSecurityEventArgs.KeyExchange = oSslStream.KeyExchangeAlgorithm.ToString
            oMailSecurityEventArgs.KeyExchangeStrength = oSslStream.KeyExchangeStrength
            oMailSecurityEventArgs.CipherAlgorithm = oSslStream.CipherAlgorithm.ToString
            oMailSecurityEventArgs.CiphterStrength = oSslStream.CipherStrength
            oMailSecurityEventArgs.HashAlgorithm = oSslStream.HashAlgorithm.ToString
            oMailSecurityEventArgs.HashStrength = oSslStream.HashStrength

            ' Handlers run synchronously here, before EHLO is sent.
            RaiseEvent MailSecurity(Me, oMailSecurityEventArgs)

            ' Server replies are read through this reader, which sits on the encrypted stream and
            ' decodes with oPop3ImapEncoding.
            oStreamReader = New StreamReader(oSslStream, oPop3ImapEncoding)


            ' Records that the class now holds an SMTP connection over TLS.
            oClassStat = STAT.SMTPSSL

            ' The EHLO argument is the server's host name taken from tMailClient. The flush and
            ' the one-second pause give the server time to send its multi-line capability reply.
            WriteToServer("EHLO " & tMailClient.sSMTPServer & ControlChars.CrLf)
            oSslStream.Flush()
            System.Threading.Thread.Sleep(1000)


            ' Polls up to 10000 times for the first non-empty line. If every read comes back
            ' empty, sReply keeps that last empty value.
            For n As Integer = 1 To 10000
                sReply = ReadLineFromServer()
                If Not String.IsNullOrEmpty(sReply) Then
                    Exit For
                End If
            Next

            'Loop intil the Server replay 250 or end        
            Do Until sReply Is Nothing OrElse String.IsNullOrEmpty(sReply) OrElse sReply = "."
                ' Drains the remaining EHLO lines until a read returns nothing, an empty line or
                ' ".". This keeps leftover capability lines from being taken as the reply to AUTH
                ' LOGIN.
                sReply = ReadLineFromServer()
            Loop

            ' In AUTH LOGIN the server answers with a prompt, and the client replies to each
            ' prompt with a base64-encoded credential on its own line.
            WriteToServer("AUTH LOGIN" & ControlChars.CrLf)

            For n As Integer = 1 To 10000
                sReply = ReadLineFromServer()
                If Not String.IsNullOrEmpty(sReply) Then
                    Exit For
                End If
            Next

            ' The reply must contain this fixed base64 token before the login is sent. Any other
            ' prompt skips authentication, and the method returns False.
            If sReply.IndexOf("VXNlcm5hbWU6") > -1 Then

                ' Sends the login as base64, which is the form AUTH LOGIN expects.
                WriteToServer(Crypt.Base64Encode(tMailClient.sSMTPLogin) & ControlChars.CrLf)

                For n As Integer = 1 To 10000
                    sReply = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sReply) Then
                        Exit For
                    End If
                Next

                ' The second prompt must contain this token before the password is sent.
                If sReply.IndexOf("UGFzc3dvcmQ6") > -1 Then

                    WriteToServer(Crypt.Base64Encode(tMailClient.sSMTPPassword) & ControlChars.CrLf)

                    For n As Integer = 1 To 10000
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next

                    'Bad Syntaxerror = 500
                    'Bad login Or password = 535
                    'OK = Login end with 235 
                    If sReply.IndexOf("235") > -1 Then
                        ' This is the only place where bConnect becomes True.
                        bConnect = True
                        Return True
                    End If
                End If
            End If
        End If
        ' Every failure path reaches this point. Disconnect errors are swallowed, so the caller
        ' gets False rather than an exception.
        Try
            DisconnectServer()
        Catch
        End Try
        Me.bConnect = False
        Return False

    End Function


    ''' <summary>
    ''' Connects, picks a file from the sFilePath folder, and sends it synchronously in
    ''' 5120-character pieces. Unlike SendMail2 and SendMail4, addresses are sent exactly as given,
    ''' without IdnMapping. The method returns True only if the final reply contains 250, in which
    ''' case the file has been deleted.
    ''' </summary>
    Private Function SendMail3(ByRef oMail As EMail.Mail, ByVal sFilePath As String, ByVal dtTime As DateTime) As Boolean
        Dim bSendMail As Boolean = False

        If ConnectSMTPServer(True) Then
            Dim oIdnMapping As New System.Globalization.IdnMapping
            Dim sReply As String = ""

            ' When the sender address is blank, MAIL FROM is skipped. Replies here are read up to
            ' 500 times and are not checked.
            If Not String.IsNullOrWhiteSpace(Me.tMailClient.sSMTPMailAdress) Then
                WriteToServer("MAIL FROM:<" & Me.tMailClient.sSMTPMailAdress & ">" & ControlChars.CrLf)
                For n As Integer = 1 To 500
                    sReply = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sReply) Then
                        Exit For
                    End If
                Next
            End If

            If Not String.IsNullOrWhiteSpace(Me.sEMailTo) Then
                ' Commas are turned into semicolons before splitting, so "a@x, b@y;c@z" produces
                ' three RCPT TO commands with trimmed addresses. A trailing separator produces an
                ' empty entry, which is still sent.
                For Each sEmailAdress As String In Me.sEMailTo.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & sEmailAdress.Trim & ">" & ControlChars.CrLf)
                    ' The reply is read but not checked, so a rejected recipient does not stop the
                    ' send.
                    For n As Integer = 1 To 500
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If


            ' CC addresses are also just envelope recipients. Any header lines come from the file
            ' content, not from here.
            If Not String.IsNullOrWhiteSpace(Me.sCC) Then
                For Each sCCAdress As String In Me.sCC.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & sCCAdress.Trim & ">" & ControlChars.CrLf)
                    For n As Integer = 1 To 500
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If

            ' BCC addresses appear only in RCPT TO commands, never in text written by this method.
            If Not String.IsNullOrWhiteSpace(Me.sBCC) Then
                For Each sBCCAdress As String In Me.sBCC.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & sBCCAdress.Trim & ">" & ControlChars.CrLf)
                    For n As Integer = 1 To 500
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If

            ' Picks the file with the earliest CreationTime at or after dtTime. The first file
            ' that qualifies makes oFileInfoToSend.CreationTime throw while it is still Nothing,
            ' and the Catch takes that file. Example: with dtTime 10:00 and files from 09:59,
            ' 10:02 and 10:01, the 09:59 file is skipped by AndAlso, 10:02 is taken in the Catch,
            ' and 10:01 replaces it because it is earlier.
            Dim oFileInfoToSend As FileInfo = Nothing
            For Each oFile As FileInfo In (New DirectoryInfo(sFilePath)).GetFiles
                Try
                    If oFile.CreationTime >= dtTime AndAlso (oFile.CreationTime < oFileInfoToSend.CreationTime Or oFile Is Nothing) Then
                        oFileInfoToSend = oFile
                    End If
                Catch
                    If oFile.CreationTime >= dtTime Then
                        oFileInfoToSend = oFile
                    End If
                End Try
            Next


            Try
                ' If no file qualified, oFileInfoToSend is Nothing and this line throws. The Catch
                ' below then records the message and nothing is sent.
                oMail.sRawData = File.ReadAllText(oFileInfoToSend.FullName)

                WriteToServer("DATA" & ControlChars.CrLf)

                For n As Integer = 1 To 500
                    sReply = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sReply) Then
                        Exit For
                    End If
                Next
                ' 354 means the server accepts message content. Any other reply skips the
                ' transfer, leaves bSendMail False and records no error.
                If sReply.IndexOf("354") > -1 Then

                    ' Saves the current write timeout and bLog so they can be restored after the
                    ' transfer. Meanwhile each write may take up to nSMTPTimeout seconds.
                    Dim oTime As Integer = Me.oSslStream.WriteTimeout
                    Dim bLog As Boolean = Me.bLog
                    Me.oSslStream.WriteTimeout = tMailClient.nSMTPTimeout * 1000
                    ' Example: 12000 characters are written from offsets 0, 5120 and 10240; the
                    ' last write takes the remaining 1760 characters. nTotalSend ends at 15360,
                    ' which stops the loop.
                    Dim nTotalLength As Integer = oMail.sRawData.Length
                    Dim nBufferLength As Integer = 5120
                    Dim nTotalSend As Integer = 0
                    While nTotalSend < nTotalLength
                        Try
                            If nTotalLength - nTotalSend <= nBufferLength Then
                                WriteToServer(oMail.sRawData.Substring(nTotalSend))
                            Else
                                WriteToServer(oMail.sRawData.Substring(nTotalSend, nBufferLength))
                            End If
                            nTotalSend += nBufferLength
                            bSendMail = True
                        Catch eX As Exception
                            bSendMail = False
                            oMail.sError = eX.Message.ToString()
                            Exit While
                        End Try
                        System.Threading.Thread.Sleep(250)
                    End While
                    ' Leaves the Try after a partial transfer, so no terminator is sent and the
                    ' file stays in place.
                    If nTotalSend < nTotalLength Then Exit Try
                    bSendMail = False
                    ' The leading CRLF puts the terminating dot on its own line even when the file
                    ' content does not end with a line break.
                    WriteToServer(ControlChars.CrLf & "." & ControlChars.CrLf)
                    sReply = ""
                    ' Keeps reading, without a count limit, until a non-empty reply line arrives.
                    Do Until Not String.IsNullOrEmpty(sReply)
                        sReply = Me.ReadLineFromServer()
                    Loop
                    Me.oSslStream.WriteTimeout = oTime
                    Me.bLog = bLog
                    ' A reply containing 250 means the server accepted the message; only then is
                    ' the file deleted and True returned.
                    If sReply.IndexOf("250") > -1 Then
                        Files.DeleteFile(oFileInfoToSend.FullName)
                        bSendMail = True
                    End If
                End If


            Catch eX As Exception
                oMail.sError = eX.Message.ToString()
                ' The spooled file is kept on failure and deleted here only after a successful send.
                If bSendMail Then Files.DeleteFile(oFileInfoToSend.FullName)
            End Try

            Try
                ' Disconnect failures are ignored so that they cannot change the result.
                DisconnectServer()
            Catch eX As Exception
            End Try

        End If
        Return bSendMail
    End Function

    ''' <summary>
    ''' Follows the same steps as SendMail3 but converts addresses with IdnMapping and flushes after
    ''' each command. It can also copy the file to sSMTPSelfCopyPath and sends large bodies
    ''' asynchronously. When the connection fails, oMail.sError is set to "Connection Error".
    ''' </summary>
    Private Function SendMail4(ByRef oMail As EMail.Mail, ByVal sFilePath As String, ByVal dtTime As DateTime, ByVal sSMTPSelfCopyPath As String) As Boolean

        Dim bSendMail As Boolean = False

        If ConnectSMTPServer(True) Then
            Dim oIdnMapping As New System.Globalization.IdnMapping
            Dim sReply As String = ""
            If Not String.IsNullOrWhiteSpace(Me.tMailClient.sSMTPMailAdress) Then
                ' The whole address string goes through IdnMapping.GetAscii, so non-ASCII labels
                ' are sent in their ASCII-compatible form.
                WriteToServer("MAIL FROM:<" & oIdnMapping.GetAscii(Me.tMailClient.sSMTPMailAdress) & ">" & ControlChars.CrLf)
                oSslStream.Flush()

                'read first the cointiunue 250
                For n As Integer = 1 To 10000
                    sReply = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sReply) Then
                        Exit For
                    End If
                Next
            End If

            If Not String.IsNullOrWhiteSpace(Me.sEMailTo) Then
                For Each sEmailAdress As String In Me.sEMailTo.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & oIdnMapping.GetAscii(sEmailAdress.Trim) & ">" & ControlChars.CrLf)
                    oSslStream.Flush()

                    'read first the cointiunue 250
                    For n As Integer = 1 To 10000
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If


            If Not String.IsNullOrWhiteSpace(Me.sCC) Then
                For Each sCCAdress As String In Me.sCC.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & oIdnMapping.GetAscii(sCCAdress.Trim) & ">" & ControlChars.CrLf)
                    oSslStream.Flush()

                    'read first the cointiunue 250
                    For n As Integer = 1 To 10000
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If

            If Not String.IsNullOrWhiteSpace(Me.sBCC) Then
                For Each sBCCAdress As String In Me.sBCC.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & oIdnMapping.GetAscii(sBCCAdress.Trim) & ">" & ControlChars.CrLf)
                    oSslStream.Flush()

                    'read first the cointiunue 250
                    For n As Integer = 1 To 10000
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If

            Dim oFileInfoToSend As FileInfo = Nothing

            Dim aFiles() As FileInfo = (New DirectoryInfo(sFilePath)).GetFiles
            ' When the folder holds exactly one file, that file is sent whatever its CreationTime.
            ' Otherwise the earliest file at or after dtTime is chosen, exactly as in SendMail3.
            If aFiles IsNot Nothing AndAlso aFiles.Length = 1 Then
                oFileInfoToSend = aFiles(0)
            ElseIf aFiles IsNot Nothing Then
                For Each oFile As FileInfo In aFiles
                    Try
                        If oFile.CreationTime >= dtTime AndAlso (oFile.CreationTime < oFileInfoToSend.CreationTime Or oFile Is Nothing) Then
                            oFileInfoToSend = oFile
                        End If
                    Catch
                        If oFile.CreationTime >= dtTime Then
                            oFileInfoToSend = oFile
                        End If
                    End Try
                Next
            End If

            Try
                ' File.Copy does not overwrite, so an existing copy makes it throw. All copy
                ' errors are ignored, and the send goes on.
                If Not String.IsNullOrWhiteSpace(sSMTPSelfCopyPath) Then
                    File.Copy(oFileInfoToSend.FullName, Path.Combine(sSMTPSelfCopyPath, cynedex.Files.GetFileNameWithExtension(oFileInfoToSend.FullName)))
                End If
            Catch
                'ignorieren
            End Try

            Try
                ' If the original file cannot be read, the copy in sSMTPSelfCopyPath is read
                ' instead. If that read fails too, the outer Catch records the error.
                Try
                    'Muss wieder durch Dateiinhalt erstetzt werden da der String OOM aufwendet
                    oMail.sRawData = File.ReadAllText(oFileInfoToSend.FullName)
                Catch ex As Exception
                    'Wenn die Datei zwischenzeitlich gelöscht wird.
                    oMail.sRawData = File.ReadAllText(Path.Combine(sSMTPSelfCopyPath, cynedex.Files.GetFileNameWithExtension(oFileInfoToSend.FullName)))
                End Try

                WriteToServer("DATA" & ControlChars.CrLf)

                oSslStream.Flush()

                'read first the cointiunue 250
                For n As Integer = 1 To 10000
                    sReply = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sReply) Then
                        Exit For
                    End If
                Next

                If sReply.IndexOf("354") > -1 Then

                    ' Carries state through the asynchronous chain: the saved bLog and write
                    ' timeout, a chunk size of 1024, nWritten (the end offset of the chunk in
                    ' flight, so 1024 for the first one), the total length, and the file that
                    ' EndCallback deletes.
                    Dim oCallback =
                        New SMTPCallbackData With {.bLog = Me.bLog,
                                                   .nTime = Me.oSslStream.WriteTimeout,
                                                   .nBuffer = 1024,
                                                   .nWritten = 1024,
                                                   .nMax = oMail.sRawData.Length,
                                                   .sFile = oFileInfoToSend.FullName,
                                                   .sError = ""
                   }

                    ' Cleared so that EndOfDataTransmit sees only errors from this transfer.
                    Me.sSMTPSendError = ""

                    ' Logging is switched off during the transfer. It is restored from
                    ' oCallback.bLog once the transfer ends.
                    Me.bLog = False
                    Me.oSslStream.WriteTimeout = tMailClient.nSMTPTimeout * 1000



                    ' Bodies of 5116 characters or more go through the asynchronous chunk chain;
                    ' shorter ones are written in one call together with the terminator.
                    If oMail.sRawData.Length >= 5116 Then
                        oSslStream.Flush()
                        ' Set before BeginWrite so that EndOfDataTransmit cannot return before the
                        ' callbacks have run.
                        Me.bDataTransmit = True
                        ' ASCII encoding gives one byte per character (non-ASCII characters become
                        ' "?"), so nMax, taken from the string length, equals the array length.
                        Me.asSendData = System.Text.Encoding.ASCII.GetBytes(oMail.sRawData.ToCharArray)
                        Me.oSslStream.BeginWrite(Me.asSendData, 0, oCallback.nBuffer, AddressOf SendCallback, oCallback)
                        ' Waits for the transfer to finish before the disconnect below. The server's
                        ' answer arrives in EndCallback, which deletes the file or sets
                        ' sSMTPSendError.
                        bSendMail = EndOfDataTransmit(oMail)
                    Else
                        ' The short path sends the body and the terminating dot line in a single
                        ' write.
                        WriteToServer(oMail.sRawData & ControlChars.CrLf & "." & ControlChars.CrLf)
                        oSslStream.Flush()
                        sReply = ""
                        'Loop intil the Server replay 250 or end        
                        Do Until Not String.IsNullOrEmpty(sReply)
                            sReply = Me.ReadLineFromServer()
                        Loop

                        Me.oSslStream.WriteTimeout = oCallback.nTime
                        Me.bLog = oCallback.bLog
                        ' On any reply other than 250, the server's text becomes oMail.sError and
                        ' the file is kept.
                        If sReply.IndexOf("250") > -1 Then
                            Files.DeleteFile(oFileInfoToSend.FullName)
                            bSendMail = True
                        Else
                            oMail.sError = sReply
                        End If
                    End If

                End If

            Catch eX As Exception
                oMail.sError = eX.Message.ToString()
                ' Unlike SendMail3, any exception during the DATA phase also deletes the mail
                ' file.
                Files.DeleteFile(oFileInfoToSend.FullName)
            End Try

            Try
                DisconnectServer()
            Catch eX As Exception
            End Try

        Else
            ' Reached only when ConnectSMTPServer returned False without throwing.
            oMail.sError = "Connection Error"

        End If
        Return bSendMail

    End Function

    ''' <summary>
    ''' Sends the named file sMailFile instead of searching a folder; dtTime is not read. The
    ''' remaining steps match SendMail4: IDN-converted envelope, optional self copy, and a
    ''' synchronous or asynchronous body depending on length.
    ''' </summary>
    Private Function SendMail2(ByRef oMail As EMail.Mail, ByVal sMailFile As String, ByVal dtTime As DateTime, ByVal sSMTPSelfCopyPath As String) As Boolean
        Dim bSendMail As Boolean = False

        If ConnectSMTPServer(True) Then
            Dim oIdnMapping As New System.Globalization.IdnMapping
            Dim sReply As String = ""

            If Not String.IsNullOrWhiteSpace(Me.tMailClient.sSMTPMailAdress) Then
                WriteToServer("MAIL FROM:<" & oIdnMapping.GetAscii(Me.tMailClient.sSMTPMailAdress) & ">" & ControlChars.CrLf)
                oSslStream.Flush()

                'read first the cointiunue 250
                For n As Integer = 1 To 10000
                    sReply = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sReply) Then
                        Exit For
                    End If
                Next
            End If

            If Not String.IsNullOrWhiteSpace(Me.sEMailTo) Then
                For Each sEmailAdress As String In Me.sEMailTo.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & oIdnMapping.GetAscii(sEmailAdress.Trim) & ">" & ControlChars.CrLf)
                    oSslStream.Flush()

                    'read first the cointiunue 250
                    For n As Integer = 1 To 10000
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If


            If Not String.IsNullOrWhiteSpace(Me.sCC) Then
                For Each sCCAdress As String In Me.sCC.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & oIdnMapping.GetAscii(sCCAdress.Trim) & ">" & ControlChars.CrLf)
                    oSslStream.Flush()

                    'read first the cointiunue 250
                    For n As Integer = 1 To 10000
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If

            If Not String.IsNullOrWhiteSpace(Me.sBCC) Then
                For Each sBCCAdress As String In Me.sBCC.Replace(",", ";").Split(";"c)
                    WriteToServer("RCPT TO:<" & oIdnMapping.GetAscii(sBCCAdress.Trim) & ">" & ControlChars.CrLf)
                    oSslStream.Flush()

                    'read first the cointiunue 250
                    For n As Integer = 1 To 10000
                        sReply = ReadLineFromServer()
                        If Not String.IsNullOrEmpty(sReply) Then
                            Exit For
                        End If
                    Next
                Next
            End If

            Try
                If Not String.IsNullOrWhiteSpace(sSMTPSelfCopyPath) Then
                    ' Any copy failure is ignored, and the send goes on.
                    Files.CopyFile(sMailFile, Path.Combine(sSMTPSelfCopyPath, Files.GetFileNameWithExtension(sMailFile)), False)
                End If
            Catch
                'ignorieren
            End Try


            Try

                'Muss wieder durch Dateiinhalt erstetzt werden da der String OOM aufwendet
                oMail.sRawData = File.ReadAllText(sMailFile)

                WriteToServer("DATA" & ControlChars.CrLf)

                oSslStream.Flush()

                'read first the cointiunue 250
                For n As Integer = 1 To 10000
                    sReply = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sReply) Then
                        Exit For
                    End If
                Next

                If sReply.IndexOf("354") > -1 Then

                    Dim oCallback =
                        New SMTPCallbackData With {.bLog = Me.bLog,
                                                   .nTime = Me.oSslStream.WriteTimeout,
                                                   .nBuffer = 1024,
                                                   .nWritten = 1024,
                                                   .nMax = oMail.sRawData.Length,
                                                   .sFile = sMailFile,
                                                   .sError = ""
                   }

                    Me.sSMTPSendError = ""

                    Me.bLog = False
                    Me.oSslStream.WriteTimeout = tMailClient.nSMTPTimeout * 1000


                    ' Uses the same 5116-character split between the single write and the
                    ' asynchronous chain as SendMail4.
                    If oMail.sRawData.Length >= 5116 Then
                        oSslStream.Flush()
                        Me.bDataTransmit = True
                        Me.asSendData = System.Text.Encoding.ASCII.GetBytes(oMail.sRawData.ToCharArray)
                        Me.oSslStream.BeginWrite(Me.asSendData, 0, oCallback.nBuffer, AddressOf SendCallback, oCallback)
                        bSendMail = EndOfDataTransmit(oMail)
                    Else
                        WriteToServer(oMail.sRawData & ControlChars.CrLf & "." & ControlChars.CrLf)
                        oSslStream.Flush()
                        sReply = ""
                        'Loop intil the Server replay 250 or end        
                        Do Until Not String.IsNullOrEmpty(sReply)
                            sReply = Me.ReadLineFromServer()
                        Loop

                        Me.oSslStream.WriteTimeout = oCallback.nTime
                        Me.bLog = oCallback.bLog
                        If sReply.IndexOf("250") > -1 Then
                            Files.DeleteFile(sMailFile)
                            bSendMail = True
                        Else
                            oMail.sError = sReply
                        End If
                    End If

                End If

            Catch eX As Exception
                oMail.sError = eX.Message.ToString()
                ' Any exception in the DATA phase deletes sMailFile, and the message goes into
                ' oMail.sError.
                Files.DeleteFile(sMailFile)
            End Try

            Try
                DisconnectServer()
            Catch eX As Exception
            End Try

        Else
            oMail.sError = "Connection Error"

        End If
        ' Leaves the flag cleared after every normal return, including paths that never started
        ' the asynchronous transfer.
        Me.bDataTransmit = False

        Return bSendMail
    End Function


    ''' <summary>
    ''' Waits until SendCallback or EndCallback has ended the transfer. True when the server took
    ''' the mail; otherwise its reply or the write error goes into oMail.sError.
    ''' </summary>
    Private Function EndOfDataTransmit(ByRef oMail As EMail.Mail) As Boolean
        ' Polls every 100 ms with no time limit. It relies on every path through SendCallback and
        ' EndCallback that ends the chain clearing bDataTransmit.
        Do While Me.bDataTransmit
            System.Threading.Thread.Sleep(100)
        Loop
        If String.IsNullOrEmpty(Me.sSMTPSendError) Then Return True
        oMail.sError = Me.sSMTPSendError
        Return False
    End Function

    ''' <summary>
    ''' Finishes the previous write, then starts the next one. Full 1024-byte chunks chain back to
    ''' this method, and the final remainder goes to EndCallback. Example with nMax 6000: writes
    ''' start at 0, 1024, 2048, 3072 and 4096, with reported percents of 34, 51, 68 and 85. Once 880
    ''' bytes remain, 99 is reported and offset 5120 is written with EndCallback.
    ''' </summary>
    Private Sub SendCallback(ByVal ar As IAsyncResult)
        Dim oCallbackState As Object = ar.AsyncState
        Dim oCallback As SMTPCallbackData
        If oCallbackState Is Nothing Then
            oCallback = New SMTPCallbackData()
        Else
            oCallback = CType(oCallbackState, SMTPCallbackData)
        End If

        Dim oE As New SMTPSentPercentEventArgs
        Try
            Me.oSslStream.EndWrite(ar)

            ' nWritten always holds the end offset of the chunk that just completed, so the
            ' remainder is nMax minus nWritten.
            If oCallback.nMax - oCallback.nWritten <= oCallback.nBuffer Then
                oE.Percent = 99
                RaiseEvent SMTPSentPercent(Me, oE)

                Me.oSslStream.BeginWrite(Me.asSendData, oCallback.nWritten, oCallback.nMax - oCallback.nWritten, AddressOf EndCallback, oCallback)
            Else
                oCallback.nWritten += oCallback.nBuffer
                ' Example: 2048 of 6000 bytes gives 34.13, which Convert.ToInt32 rounds to 34.
                oE.Percent = Convert.ToInt32(CType(oCallback.nWritten, Double) / CType(oCallback.nMax, Double) * 100)
                RaiseEvent SMTPSentPercent(Me, oE)

                ' The offset nWritten - nBuffer is the start of the chunk whose end nWritten now
                ' marks.
                Me.oSslStream.BeginWrite(Me.asSendData, oCallback.nWritten - oCallback.nBuffer, oCallback.nBuffer, AddressOf SendCallback, oCallback)
            End If
        Catch eX As Exception
            ' A failed write or BeginWrite stores the message and clears the flag, which releases
            ' EndOfDataTransmit with a False result.
            Me.bLog = oCallback.bLog
            Me.sSMTPSendError = eX.Message
            Me.bDataTransmit = False
        End Try


    End Sub

    ''' <summary>
    ''' Completes the last write, then sends the terminating dot line and reads the server's reply.
    ''' It restores the timeout and logging, deletes the file on 250 or stores the reply as the
    ''' error, and finally releases the waiting caller.
    ''' </summary>
    Private Sub EndCallback(ByVal ar As IAsyncResult)
        Dim oCallbackState As Object = ar.AsyncState
        Dim oCallback As SMTPCallbackData
        If oCallbackState Is Nothing Then
            oCallback = New SMTPCallbackData()
        Else
            oCallback = CType(oCallbackState, SMTPCallbackData)
        End If

        ' Replaces the payload array with a one-byte array, so the large byte copy of the message
        ' is no longer held by the field.
        Me.asSendData = New Byte(0) {}

        Try
            ' If the final write fails, the method records the error and returns before the
            ' terminator is sent.
            Me.oSslStream.EndWrite(ar)
        Catch eX As Exception
            Me.bLog = oCallback.bLog
            Me.sSMTPSendError = eX.Message
            Me.bDataTransmit = False
            Return
        End Try

        Me.oSslStream.Flush()

        System.Threading.Thread.Sleep(100)

        Try
            ' Errors while writing the terminator are swallowed; the reply is still read
            ' afterwards.
            WriteToServer(ControlChars.CrLf & "." & ControlChars.CrLf)
        Catch
        End Try

        ' The short pauses around the flush give the server time to process the end of the data
        ' before the reply is read.
        System.Threading.Thread.Sleep(100)
        Me.oSslStream.Flush()
        System.Threading.Thread.Sleep(100)
        Dim sReply As String = ""
        'Loop intil the Server replay 250 or end        
        Do Until Not String.IsNullOrEmpty(sReply)
            ' Reads until a non-empty reply line arrives, with no count limit.
            sReply = Me.ReadLineFromServer()
        Loop

        ' Restores the write timeout and logging state that the caller saved before the transfer.
        Me.oSslStream.WriteTimeout = oCallback.nTime
        Me.bLog = oCallback.bLog
        If sReply.IndexOf("250") > -1 Then
            Files.DeleteFile(oCallback.sFile)
        Else
            Me.sSMTPSendError = sReply
        End If
        ' Must stay last: EndOfDataTransmit reads sSMTPSendError as soon as this becomes False, so
        ' clearing it earlier could let the caller return True before an error is stored.
        Me.bDataTransmit = False

    End Sub

#End Region
#End Region
End Class
