' Opens raw SMTP sessions to report what a server announces, writes a MailMessage to a file, and
' turns HTML mail bodies into plain text. The SMTP probes share the connection fields oTCPClient,
' oNetworkStream, oSslStream and oStreamReader with the state oClassStat. WriteToServer reads
' oClassStat to choose between the plain and the encrypted stream, so it has to be set before the
' first command of each session. Each probe ends in DisconnectServer, which sends a goodbye
' command and closes the sockets. When Log is on, WriteToServer and ReadLineFromServer raise
' MailLog for each line sent or received.
#Region "Imports"
Imports System.IO.Path
Imports System.Management
Imports System.Net.Mail
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Security.Authentication
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web

#End Region

Partial Public Class EMail
    Implements IDisposable

#Region "Class Variable"
    ' Event Handling
    Public Event MailLog As MailLogEventHandler

#End Region

#Region "SmtpServerInfo"
    ' Ruft Informationen des Smtp-Servers ab
    Function SMTPServerInfo() As String
        ' Connects to the configured server and port, sends EHLO and returns the lines received,
        ' joined with CRLF. A connection or read failure yields an empty or partial result instead
        ' of an exception.
        Dim sMSG As String = ""
        Dim sRead As String = ""
        Try
            ' Verbindungsaufbau zum Smtp-Server
            oClassStat = STAT.SMTP
            oTCPClient = New TcpClient()
            ' The 2.5 second timeouts bound each blocking read, so a silent server ends the reads
            ' with an exception that ReadLineFromServer turns into "".
            oTCPClient.SendTimeout = 2500
            oTCPClient.ReceiveTimeout = 2500
            oTCPClient.Connect(tMailClient.sSMTPServer, tMailClient.nSMTPPort)
            oNetworkStream = oTCPClient.GetStream()
            oStreamReader = New IO.StreamReader(oNetworkStream, oPop3ImapEncoding)

            ' EHLO Server -> Ruft die genutzten Befehle ab
            WriteToServer("EHLO " + tMailClient.sSMTPServer + ControlChars.CrLf)
            ' ReadLineFromServer returns "" both for an empty line and for a timeout or error, so
            ' this reads until the first non-empty one, stopping once a receive timeout has passed.
            Dim swRead As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
            For n As Integer = 1 To 10000
                sRead = ReadLineFromServer()
                If Not String.IsNullOrEmpty(sRead) OrElse swRead.ElapsedMilliseconds >= oTCPClient.ReceiveTimeout Then Exit For
            Next

            ' Lesen aus dem Stream bis kein Text mehr vorhanden
            While Not String.IsNullOrEmpty(sRead) AndAlso sRead <> "."
                ' The collected text starts with the greeting the server sends on connect,
                ' followed by the EHLO reply lines. The loop stops at an empty line, a "." or a
                ' failed read.
                sMSG += sRead + ControlChars.CrLf
                sRead = ReadLineFromServer()
            End While
        Catch ex As Exception
        Finally
            Try
                ' Runs on success and on failure so the socket gets closed. Its own errors are
                ' swallowed so they cannot replace the collected text.
                DisconnectServer()
            Catch ex As Exception
            End Try

        End Try

        ' Text zurcükgeben
        Return sMSG
    End Function

    ' Ruft Informationen des Smtp-Servers ab, testet auch Ports und SSL/Tls
    Function SMTPServerInfo2() As String

        ' Probes ports 25, 465 and 587 and then the configured port, in that order. Each port has
        ' its own connect, EHLO, read and disconnect block, and a failure only skips that port.
        ' The result has one line per port that answered and per STARTTLS announcement, then the
        ' last SIZE limit seen, e.g. "TCP (Port 25)", "SSL/TLS (Port 25)", "E-Mail max 34.22 MiB".
        Dim sMSG As String = ""
        Dim sRead As String = ""
        Dim sMaxMailSize As String = ""

        ' Testet den Standard Port 25
        Try
            oClassStat = STAT.SMTP
            Try
                oTCPClient = New TcpClient()
                oTCPClient.SendTimeout = 2500
                oTCPClient.ReceiveTimeout = 2500
                oTCPClient.Connect(tMailClient.sSMTPServer, 25)

                oNetworkStream = oTCPClient.GetStream()
                oStreamReader = New IO.StreamReader(oNetworkStream, oPop3ImapEncoding)

                ' EHLO Server -> Ruft die genutzten Befehle ab
                WriteToServer("EHLO " + tMailClient.sSMTPServer + ControlChars.CrLf)
                sRead = ""
                Dim swRead As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
                For n As Integer = 1 To 10000
                    sRead = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sRead) OrElse swRead.ElapsedMilliseconds >= oTCPClient.ReceiveTimeout Then Exit For
                Next
                ' A port counts as reachable only when a non-empty line other than "." arrives
                ' before the read timeout has passed.
                If Not (String.IsNullOrEmpty(sRead) OrElse sRead = ".") Then
                    sMSG += "TCP (Port 25)" + ControlChars.CrLf
                End If
                ' Lesen aus dem Stream bis kein Text mehr vorhanden
                While Not String.IsNullOrEmpty(sRead) AndAlso sRead <> "."

                    ' STARTTLS in the EHLO reply means the plain port can switch to TLS, so it is
                    ' reported as an SSL/TLS entry for the same port.
                    If sRead.IndexOf("STARTTLS") > -1 Then
                        sMSG += "SSL/TLS (Port 25)" + ControlChars.CrLf
                    End If
                    If sRead.IndexOf("SIZE ") > -1 Then
                        Try
                            ' Takes everything after "SIZE " as the byte limit. "250-SIZE
                            ' 35882577" gives 35882577, which divided by 1024 twice and rounded to
                            ' two places is 34.22. A missing number, text or a value beyond Int32
                            ' throws and is ignored, and a later SIZE line overwrites an earlier
                            ' one.
                            Dim size As Integer = Convert.ToInt32(sRead.Substring((sRead.IndexOf("SIZE ") + 5)).Trim())
                            sMaxMailSize = "E-Mail max " + Math.Round(size / 1024 / 1024, 2, MidpointRounding.ToEven).ToString() + " MiB" + ControlChars.CrLf
                        Catch
                        End Try
                    End If

                    sRead = ReadLineFromServer()
                End While
            Catch ex As Exception
            Finally
                Try
                    DisconnectServer()
                Catch ex As Exception
                End Try
            End Try


            Try
                oTCPClient = New TcpClient()
                oTCPClient.SendTimeout = 2500
                oTCPClient.ReceiveTimeout = 2500
                oTCPClient.Connect(tMailClient.sSMTPServer, 465)
                ' Port 465 speaks TLS from the first byte, so the handshake runs before any SMTP
                ' text. AuthenticateAsClient checks the certificate against the server name and
                ' throws on failure, which skips this port.
                oSslStream = New SslStream(oTCPClient.GetStream(), False)
                oSslStream.ReadTimeout = 2500
                oSslStream.WriteTimeout = 2500
                oSslStream.AuthenticateAsClient(tMailClient.sSMTPServer)

                ' Übermittlung von SSL Informationen
                Dim secure As New MailSecurityEventArgs()
                ' Passes the negotiated protocol, cipher, key exchange and hash with their
                ' strengths to MailSecurity listeners before any SMTP command is sent.
                secure.MailClient = tMailClient.sSMTPServer
                secure.SmtpOrPop = True

                secure.Encrypted = oSslStream.IsEncrypted
                secure.SslProtocol = oSslStream.SslProtocol.ToString()
                secure.KeyExchange = oSslStream.KeyExchangeAlgorithm.ToString()
                secure.KeyExchangeStrength = oSslStream.KeyExchangeStrength
                secure.CipherAlgorithm = oSslStream.CipherAlgorithm.ToString()
                secure.CiphterStrength = oSslStream.CipherStrength
                secure.HashAlgorithm = oSslStream.HashAlgorithm.ToString()
                secure.HashStrength = oSslStream.HashStrength
                RaiseEvent MailSecurity(Me, secure)

                ' Netzwerkstream wird zum SslStream konvertiert, danach Login
                oStreamReader = New IO.StreamReader(oSslStream, oPop3ImapEncoding)
                ' Switching to SMTPSSL makes WriteToServer, and the QUIT in DisconnectServer, go
                ' through oSslStream.
                oClassStat = STAT.SMTPSSL
                ' EHLO Server -> Ruft die genutzten Befehle ab
                WriteToServer("EHLO " + tMailClient.sSMTPServer + ControlChars.CrLf)
                ' Only a single read is made here, unlike on the plain ports, so the greeting must
                ' arrive within the 2.5 second read timeout.
                sRead = ReadLineFromServer()
                If Not (String.IsNullOrEmpty(sRead) OrElse sRead = ".") Then
                    sMSG += "SSL/TLS (Port 465)" + ControlChars.CrLf
                End If
                ' Lesen aus dem Stream bis kein Text mehr vorhanden
                While Not String.IsNullOrEmpty(sRead) AndAlso sRead <> "."

                    If sRead.IndexOf("STARTTLS") > -1 Then
                        ' A STARTTLS line here adds a second "SSL/TLS (Port 465)" entry next to
                        ' the one written above.
                        sMSG += "SSL/TLS (Port 465)" + ControlChars.CrLf
                    End If
                    If sRead.IndexOf("SIZE ") > -1 Then
                        Try
                            Dim size As Integer = Convert.ToInt32(sRead.Substring((sRead.IndexOf("SIZE ") + 5)).Trim())
                            sMaxMailSize = "E-Mail max " + Math.Round(size / 1024 / 1024, 2, MidpointRounding.ToEven).ToString() + " MiB" + ControlChars.CrLf
                        Catch
                        End Try
                    End If

                    sRead = ReadLineFromServer()
                End While

            Catch
            Finally
                Try
                    DisconnectServer()

                Catch ex As Exception
                End Try
            End Try


            ' Resets the state set for port 465 so WriteToServer goes back to the plain
            ' oNetworkStream of the next connection.
            oClassStat = STAT.SMTP
            Try

                oTCPClient = New TcpClient()
                oTCPClient.SendTimeout = 2500
                oTCPClient.ReceiveTimeout = 2500
                oTCPClient.Connect(tMailClient.sSMTPServer, 587)
                oNetworkStream = oTCPClient.GetStream()
                oStreamReader = New IO.StreamReader(oNetworkStream, oPop3ImapEncoding)

                ' EHLO Server -> Ruft die genutzten Befehle ab
                WriteToServer("EHLO " + tMailClient.sSMTPServer + ControlChars.CrLf)
                sRead = ""
                Dim swRead As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
                For n As Integer = 1 To 10000
                    sRead = ReadLineFromServer()
                    If Not String.IsNullOrEmpty(sRead) OrElse swRead.ElapsedMilliseconds >= oTCPClient.ReceiveTimeout Then Exit For
                Next
                If Not (String.IsNullOrEmpty(sRead) OrElse sRead = ".") Then
                    sMSG += "TCP (Port 587)" + ControlChars.CrLf
                End If
                ' Lesen aus dem Stream bis kein Text mehr vorhanden
                While Not String.IsNullOrEmpty(sRead) AndAlso sRead <> "."

                    If sRead.IndexOf("STARTTLS") > -1 Then
                        sMSG += "SSL/TLS (Port 587)" + ControlChars.CrLf
                    End If
                    If sRead.IndexOf("SIZE ") > -1 Then
                        Try
                            Dim size As Integer = Convert.ToInt32(sRead.Substring((sRead.IndexOf("SIZE ") + 5)).Trim())
                            sMaxMailSize = "E-Mail max " + Math.Round(size / 1024 / 1024, 2, MidpointRounding.ToEven).ToString() + " MiB" + ControlChars.CrLf
                        Catch
                        End Try
                    End If

                    sRead = ReadLineFromServer()
                End While
            Catch ex As Exception
            Finally
                Try
                    DisconnectServer()
                Catch ex As Exception
                End Try

            End Try

            ' Testet SMTP-Port falls selbst definiert
            Try

                ' Skips ports already probed as plain TCP. A configured port of 465 is probed
                ' again here as plain TCP.
                If Not (tMailClient.nSMTPPort = 25 OrElse tMailClient.nSMTPPort = 587) Then
                    oTCPClient = New TcpClient()
                    oTCPClient.SendTimeout = 2500
                    oTCPClient.ReceiveTimeout = 2500
                    oTCPClient.Connect(tMailClient.sSMTPServer, tMailClient.nSMTPPort)
                    oNetworkStream = oTCPClient.GetStream()
                    oStreamReader = New IO.StreamReader(oNetworkStream, oPop3ImapEncoding)

                    ' EHLO Server -> Ruft die genutzten Befehle ab
                    WriteToServer("EHLO " + tMailClient.sSMTPServer + ControlChars.CrLf)
                    ' A single read as well, so the greeting must arrive within the read timeout.
                    sRead = ReadLineFromServer()

                    If Not (String.IsNullOrEmpty(sRead) OrElse sRead = ".") Then
                        sMSG += "TCP (Port " + tMailClient.nSMTPPort.ToString() + ")" + ControlChars.CrLf
                    End If
                    ' Lesen aus dem Stream bis kein Text mehr vorhanden
                    While Not String.IsNullOrEmpty(sRead) AndAlso sRead <> "."

                        If sRead.IndexOf("STARTTLS") > -1 Then
                            sMSG += "SSL/TLS (Port " + tMailClient.nSMTPPort.ToString() + ")" + ControlChars.CrLf
                        End If

                        If sRead.IndexOf("SIZE ") > -1 Then
                            Try
                                Dim size As Integer = Convert.ToInt32(sRead.Substring((sRead.IndexOf("SIZE ") + 5)).Trim())
                                sMaxMailSize = "E-Mail max " + Math.Round(size / 1024 / 1024, 2, MidpointRounding.ToEven).ToString() + " MiB" + ControlChars.CrLf
                            Catch
                            End Try
                        End If
                        sRead = ReadLineFromServer()
                    End While
                End If
            Catch ex As Exception
            Finally
                Try
                    DisconnectServer()
                Catch ex As Exception
                End Try
            End Try

            ' Allgemeiner Fehler
        Catch ex As Exception
            ' Trennung
            Try
                DisconnectServer()
            Catch ex1 As Exception
            End Try
        End Try
        ' The size line is appended once, after all port lines.
        Return sMSG + sMaxMailSize
    End Function

#Region "Speichert E-Mail"
    ''' <summary>
    ''' Writes msg to FileName in the form SmtpClient would send it. It reaches the framework's
    ''' non-public MailWriter type and the non-public MailMessage.Send method through reflection. If
    ''' those members are absent in the running framework, GetType or GetMethod returns Nothing and
    ''' the following call throws.
    ''' </summary>
    Private Sub SaveMailToFile(ByVal msg As System.Net.Mail.MailMessage, ByVal FileName As String)
        Dim mailWriterType As System.Type = New System.Net.Mail.SmtpClient().GetType(). _
            Assembly.GetType("System.Net.Mail.MailWriter")


        ' FileMode.Create overwrites an existing file of that name.
        Using fs As New System.IO.FileStream(FileName, System.IO.FileMode.Create)

            Dim mailWriterContructor As System.Reflection.ConstructorInfo = mailWriterType.GetConstructor(System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance, Nothing, New System.Type() {GetType(System.IO.Stream)}, Nothing)
            Dim mailWriter As Object = mailWriterContructor.Invoke(New Object() {fs})

            Dim sendMethod As System.Reflection.MethodInfo = New System.Net.Mail.MailMessage().GetType().GetMethod("Send", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
            sendMethod.Invoke(msg, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic, Nothing, New Object() {mailWriter, True, True}, Nothing)

            Dim closeMethod As System.Reflection.MethodInfo = mailWriter.GetType().GetMethod("Close", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)

            ' Closing the writer inside the Using lets its remaining output reach the file before
            ' the FileStream is disposed.
            closeMethod.Invoke(mailWriter, System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic, Nothing, New Object() {}, Nothing)
        End Using


    End Sub
#End Region

#End Region


#Region "Zusatz"

#Region "Get for Class Properties"


    ''' <summary>
    ''' Holds the server name and port that both probe methods connect to, so set it before calling
    ''' them.
    ''' </summary>
    Public Property MailClientSettings() As MailClient
        Get
            Return tMailClient
        End Get
        Set(ByVal value As MailClient)
            tMailClient = value
        End Set
    End Property

    Public ReadOnly Property LastConnection() As Boolean
        Get
            Return bConnect
        End Get
    End Property

#End Region

#Region "DisconnectServer"
    ' Disconnect Server and close port to free resources for other connections
    Private Sub DisconnectServer()
        Try
        ' IMAP commands carry a tag, and the counter is raised so LOGOUT gets a fresh one: at 4 it
        ' goes out as "A5 LOGOUT".
        If oClassStat = STAT.IMAP OrElse oClassStat = STAT.IMAPSSL Then

            nIMAPCounter += 1

            WriteToServer("A" + nIMAPCounter.ToString() + " LOGOUT" + ControlChars.CrLf)
            ' An IMAP server answers LOGOUT with an untagged BYE line and then the tagged
            ' completion, hence two reads. The counter is then reset for the next session.
            ReadLineFromServer()
            ReadLineFromServer()
            nIMAPCounter = 0
        Else
            ' Quit
            WriteToServer("QUIT" + ControlChars.CrLf)
            ' SMTP and POP3 both end a session with QUIT and a single reply line.
            ReadLineFromServer()
        End If
        Finally
            ' Runs even when the goodbye command fails, so the sockets are released on a dead
            ' connection too.
            If oSslStream IsNot Nothing Then oSslStream.Close()
            If oTCPClient IsNot Nothing Then oTCPClient.Close()
            oTCPClient = Nothing
        End Try

    End Sub
#End Region

#Region "WriteToServer / ReadLineFromServer / Log Event"

    ' Sends a string to the linked stream of the mailserver and trigger the mail log event
    Public Property Log() As Boolean
        Get
            Return bLog
        End Get
        Set(ByVal value As Boolean)
            bLog = value
        End Set
    End Property
    Private Sub WriteToServer(ByVal sData As String)
        ' Encoding.ASCII turns every non-ASCII character into "?", so commands must be plain
        ' ASCII; replies are read with oPop3ImapEncoding instead.
        Dim ByteData As Byte() = Encoding.ASCII.GetBytes(sData.ToCharArray())
        ' The three SSL states send through oSslStream and every other state through
        ' oNetworkStream, so the stream matching oClassStat must be open.
        If oClassStat = STAT.POP3SSL OrElse oClassStat = STAT.IMAPSSL OrElse oClassStat = STAT.SMTPSSL Then
            oSslStream.Write(ByteData, 0, ByteData.Length)
        Else
            oNetworkStream.Write(ByteData, 0, ByteData.Length)
        End If

        If bLog Then
            Dim maillog As New MailLogEventArgs()
            ' Trim drops the trailing CRLF so each log entry is one line.
            maillog.Log = "Client:" + sData.Trim()
            RaiseEvent MailLog(Me, maillog)
        End If
    End Sub


    ' Reads a line from the mailserver and triggers the mail log event
    Private Function ReadLineFromServer() As String
        Try
            If bLog Then
                ' The event fires before Nothing is mapped to "", so at end of stream listeners
                ' see just "Server:".
                Dim sData As String = oStreamReader.ReadLine()
                Dim maillog As New MailLogEventArgs()
                maillog.Log = "Server:" + sData
                RaiseEvent MailLog(Me, maillog)

                If sData Is Nothing Then
                    sData = ""
                End If
                Return sData
            Else
                Dim sData As String = oStreamReader.ReadLine()
                If sData Is Nothing Then
                    sData = ""
                End If
                Return sData
            End If
        Catch ex As Exception
            ' A timeout or closed stream gives "" without a log event, and callers treat it the
            ' same as an empty line.
            Return ""
        End Try
    End Function

#End Region


#Region "Read String HTML Body"
    ''' <summary>
    ''' Converts an HTML body to plain text. The literal two-character texts "\r" and "\t" serve as
    ''' markers for line breaks and tabs, since Visual Basic strings have no escapes. Only the last
    ''' two replacements turn the markers into real CrLf and Tab, and the regex patterns written
    ''' with "\\r" and "\\t" match these markers.
    ''' </summary>
    Public Shared Function Html2Text(ByVal sHtml As String) As String

        Dim sText As String = HTMLConverter.HTMLDecode(sHtml, False, 40)

        ' Real line breaks are removed first so the ".*" patterns below, which do not cross
        ' newlines, can span a whole head, script or style block.
        sText = sText.Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "")
        ' Runs of slashes collapse to one, so "a//b" becomes "a/b".
        sText = Regex.Replace(sText, "(/)+", "/")
        ' Any "\r", "\n" or "\t" text already in the input becomes a space or nothing, so only
        ' markers added below produce breaks and tabs.
        sText = sText.Replace("\r", " ")
        sText = sText.Replace("\n", " ")
        sText = sText.Replace("\t", [String].Empty)
        sText = Regex.Replace(sText, "( )+", " ")
        ' Decoding runs before tag stripping, so escaped markup such as "&lt;b&gt;" turns into a
        ' real tag and is removed with the others.
        sText = DecodeSecureHtml(Regex.Replace(sText, "\r\n", [String].Empty))

        ' Opening and closing tags with spaces or attributes are reduced to a plain form first so
        ' the removal pattern can match them literally.
        sText = Regex.Replace(sText, "<( )*head([^>])*>", "<head>", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(<( )*(/)( )*head( )*>)", "</head>", RegexOptions.IgnoreCase)
        ' ".*" is greedy, so with two head blocks everything from the first <head> to the last
        ' </head> goes, including text between them. The same holds for script and style below.
        sText = Regex.Replace(sText, "(<head>).*(</head>)", [String].Empty, RegexOptions.IgnoreCase)


        sText = Regex.Replace(sText, "<( )*script([^>])*>", "<script>", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(<( )*(/)( )*script( )*>)", "</script>", RegexOptions.IgnoreCase)

        sText = Regex.Replace(sText, "(<script>).*(</script>)", [String].Empty, RegexOptions.IgnoreCase)


        sText = Regex.Replace(sText, "<( )*style([^>])*>", "<style>", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(<( )*(/)( )*style( )*>)", "</style>", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(<style>).*(</style>)", [String].Empty, RegexOptions.IgnoreCase)


        ' Each table cell starts with a tab marker.
        sText = Regex.Replace(sText, "<( )*td([^>])*>", "\t", RegexOptions.IgnoreCase)


        ' Only a bare <br> or <li> with optional spaces matches. Forms such as "<br/>" or "<li
        ' class=x>" fall to the generic tag removal below and leave no break.
        sText = Regex.Replace(sText, "<( )*br( )*>", "\r", RegexOptions.IgnoreCase)

        sText = Regex.Replace(sText, "<( )*li( )*>", "\r", RegexOptions.IgnoreCase)


        sText = Regex.Replace(sText, "<( )*div([^>])*>", "\r\r", RegexOptions.IgnoreCase)

        sText = Regex.Replace(sText, "<( )*tr([^>])*>", "\r\r", RegexOptions.IgnoreCase)

        ' Matches any tag starting with "p", so <pre> and <param> also become a paragraph break.
        sText = Regex.Replace(sText, "<( )*p([^>])*>", "\r\r", RegexOptions.IgnoreCase)

        ' Deletes each remaining tag together with its attributes.
        sText = Regex.Replace(sText, "<[^>]*>", [String].Empty, RegexOptions.IgnoreCase)

        ' Drops leftover entities such as "&nbsp;"; a plain "&" in the text, as in "Tom &
        ' Jerry", stays.
        sText = Regex.Replace(sText, "&(#?[a-z0-9]{2,6});", [String].Empty, RegexOptions.IgnoreCase)

        sText = sText.Replace("\n", "\r")

        ' Spaces between two markers are dropped, so "\r   \r" becomes "\r\r". The following lines
        ' do the same for tab pairs and mixed pairs, and drop tabs between two breaks.
        sText = Regex.Replace(sText, "(\\r)( )+(\\r)", "\r\r", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(\\t)( )+(\\t)", "\t\t", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(\\t)( )+(\\r)", "\t\r", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(\\r)( )+(\\t)", "\r\t", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(\\r)(\\t)+(\\r)", "\r\r", RegexOptions.IgnoreCase)
        sText = Regex.Replace(sText, "(\\r)(\\t)+", "\r\t", RegexOptions.IgnoreCase)


        Dim sbreaks As String = "\r\r\r"
        Dim stabs As String = "\t\t\t\t\t"
        Dim i As Integer = 0

        ' Each round shortens runs of a growing length, from 3 to 12 breaks and from 5 to 14 tabs.
        ' Six break markers become four in the first round and two in the second.
        While i < 10
            sText = sText.Replace(sbreaks, "\r\r")
            sText = sText.Replace(stabs, "\t\t\t\t")
            sbreaks += "\r"
            stabs += "\t"
            i += 1
        End While


        ' Markers become real characters only now, after all pattern work on them is done.
        sText = sText.Replace("\r", ControlChars.CrLf)
        sText = sText.Replace("\t", ControlChars.Tab)

        Return sText
    End Function

    ''' <summary>
    ''' Undoes URL escaping repeatedly until the text stops changing, so "%2541" becomes "%41" and
    ''' then "A". It then decodes HTML entities, and finally numeric references the decoder left.
    ''' </summary>
    Private Shared Function DecodeSecureHtml(ByVal sHtml As String) As String
        Dim sDecodedString As String = Uri.UnescapeDataString(sHtml)

        While sHtml <> sDecodedString
            sHtml = sDecodedString
            sDecodedString = Uri.UnescapeDataString(sHtml)
        End While

        ' HtmlDecode handles named entities and complete numeric ones.
        sHtml = HttpUtility.HtmlDecode(sHtml)

        Dim dicEntities As New Dictionary(Of [String], [String])()
        ' The Catch skips matches that are not plain numbers, such as a bare "&", "&#65;" with its
        ' semicolon still attached, or values above a Char; "&#65" becomes "A".
        Dim eRex As New Regex("&(#)?([0-9]*)(;)?")
        For Each m As Match In eRex.Matches(sHtml)
            If Not dicEntities.ContainsKey(m.Value) Then
                Try
                    ' Removing "#" and "&" leaves only digits, which become the character with
                    ' that code. The dictionary keeps each distinct match once.
                    dicEntities.Add(m.Value, Convert.ToChar(Convert.ToInt32(m.Value.Replace("#", "").Replace("&", ""))))
                Catch
                End Try
            End If
        Next
        ' Each collected match is replaced everywhere in the text in one pass.
        For Each itm As KeyValuePair(Of [String], [String]) In dicEntities
            sHtml = sHtml.Replace(itm.Key, itm.Value)
        Next
        Return sHtml
    End Function
#End Region

#End Region
End Class
