''' <summary>
''' A form that shows the application's error log file and lets the user copy or select its text,
''' delete the file after a confirmation, or send it by e-mail and record the sending in the system
''' logbook table. The log file is always ProductName.log, in the connection's sErrorLogPath when
''' that is not blank and in the base directory otherwise. The constructor, the delete handler and
''' the send handler each repeat that choice, so a change to the location must be made in all three.
''' The options dictionary supplies Style at construction and SMTPServer, SMTPSubject and HFG when
''' sending.
''' </summary>
Public Class WadErrorLog

    ''' <summary>
    ''' Starts as an empty dictionary, so the ContainsKey lookups in the send handler still work
    ''' when the caller passes Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private oLanguage As Language
    Private tConnection As DB_Connection
    Private oLogging As WadLogging

    ''' <summary>
    ''' Konstruktoraufruf
    ''' </summary>
    ''' <param name="tConnection"></param>
    ''' <param name="oOptions"></param>
    ''' <remarks></remarks>
    Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))

        oLanguage = New Language()
        Me.tConnection = New DB_Connection

        ' Dieser Aufruf ist für den Designer erforderlich.
        Me.InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                ' The stored value is converted to an integer and then cast to the enum. It is
                ' applied before the form's texts are translated.
                oLanguage.Style = CType(CInt(oOptions("Style")), Language.ControlStyle)
            End If
            ' The caller's dictionary object is kept, replacing the empty default, so the caller's
            ' later changes to it are seen when sending.
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        oLogging = New WadLogging(tConnection)

        ' The whole file is read into the editor once, at construction. After that the text only
        ' changes when a delete succeeds and clears it.
        If String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) = True Then
            Using oFd As New ReadWrite(IO.Path.Combine(Directorys.GetBaseDirectory, Application.ProductName & ".log"))
                dfEditor.Text = oFd.ReadFileToString
            End Using
        Else
            Using oFd As New ReadWrite(IO.Path.Combine(tConnection.sErrorLogPath, Application.ProductName & ".log"))
                dfEditor.Text = oFd.ReadFileToString
            End Using
        End If
    End Sub

    Private Sub pbDeleteErrorLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteErrorLog.Click
        ' Button2 is the default, so pressing Enter cancels the deletion.
        If MessageBox.Show(oLanguage.CT("Wollen Sie das Fehlerprotokoll wirklich löschen?"), oLanguage.CT("Fehlerprotokoll"), MessageBoxButtons.OKCancel _
                             , MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
            If String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) = True Then
                ' The editor is cleared only when DeleteFile reports true, so a failed delete
                ' leaves the old text visible.
                If Files.DeleteFile(IO.Path.Combine(Directorys.GetBaseDirectory, Application.ProductName & ".log")) = True Then
                    dfEditor.Text = ""
                End If
            Else
                ' Same as above for the configured path.
                If Files.DeleteFile(IO.Path.Combine(tConnection.sErrorLogPath, Application.ProductName & ".log")) = True Then
                    dfEditor.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub pbSendErrorLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSendErrorLog.Click

        ' A missing SMTPServer key does not stop the send; only a present but blank value does.
        ' Otherwise SendData is tried with whatever WadTransfer takes from the options.
        If oOptions.ContainsKey("SMTPServer") = True Then
            If String.IsNullOrWhiteSpace(oOptions("SMTPServer").ToString()) = True Then
                MessageBox.Show(oLanguage.CT("E-Mail kann nicht versendet werden! Bitte tragen Sie die SMTP Einstellungen für den E-Mail Versand im Reiter Datenexport der Optionen ein!"), oLanguage.CT("Datenübertragung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            Else
                If oOptions.ContainsKey("SMTPServer") = True AndAlso String.IsNullOrWhiteSpace(oOptions("SMTPServer").ToString()) = True Then
                    MessageBox.Show(oLanguage.CT("E-Mail kann nicht versendet werden! Bitte tragen Sie die SMTP Einstellungen für den E-Mail Versand im Reiter Datenexport der Optionen ein!"), oLanguage.CT("Datenübertragung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If
            End If
        End If

        Dim sStatus As String
        If oOptions.ContainsKey("SMTPSubject") = True Then
            sStatus = oOptions("SMTPSubject").ToString()
        Else
            sStatus = ""
        End If

        ' The same path choice as the constructor, so the file that is sent is the file the editor
        ' showed.
        Dim sLogPath As String
        If String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) = True Then
            sLogPath = Directorys.GetBaseDirectory
        Else
            sLogPath = tConnection.sErrorLogPath
        End If

        Dim wadTransfer As New WadTransfer(oOptions)
        Dim resourceManager As System.Resources.ResourceManager = New System.Resources.ResourceManager("cynedex.Text", Me.GetType.Assembly)
        Dim sText As String = CType(resourceManager.GetObject("ErrorLog"), String)

        ' The recipient does not come from the options. It is the "ErrorLog" entry of the
        ' cynedex.Text resources, Base64-decoded and then decompressed.
        wadTransfer.SendTo = Crypt.DecompressString(Crypt.Base64DecodeBinary(sText), False)
        ' Trim removes the trailing space when SMTPSubject is missing. With status "Test", the
        ' subject is "CyneDex ErrorFile Test" followed by a space and the short date.
        wadTransfer.Subject = ("CyneDex ErrorFile " & sStatus).Trim & " " & Date.Now.ToShortDateString
        wadTransfer.Message = wadTransfer.Subject

        ' Only a successful send writes the logbook row and shows the success message. A failure
        ' shows the SMTP hint instead and writes nothing.
        If wadTransfer.SendData(System.IO.Path.Combine(sLogPath, Application.ProductName & ".log"), WadTransfer.TransferMode.EMail) = True Then
            Using oDatabase As New Database(tConnection, "tblTemp")
                Dim sDate As String = oDatabase.SQLDateString(Date.Now)
                ' INSERT … SELECT builds a single row with ldate, ltyp 'D' and ltext. The date
                ' string from SQLDateString is placed into the statement exactly as returned.
                Dim sSql As String = "INSERT INTO tblLogBookSys SELECT " & sDate & " AS ldate, 'D' AS ltyp, "
                ' Single quotes in the translated text are doubled so the SQL literal stays
                ' closed, for example it's becomes it''s.
                sSql += "'" & (oLanguage.CT("E-Mail Übertragung des Fehlerprotokolls an den ALDATRA") & " " & Date.Now.ToShortTimeString).Replace("'", "''") & "' AS ltext "
                ' Only when the HFG option is true is the statement also written through
                ' WadLogging, before it is executed.
                If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) = True Then
                    oLogging.WriteLog(sSql, "-")
                End If
                oDatabase.ExecuteSql(sSql)
            End Using

            MessageBox.Show(oLanguage.CT("Übertragung des Fehlerprotokolls mittels E-Mail an den ALDATRA erfolgreich abgeschlossen!"), oLanguage.CT("Datenübertragung"))
        Else
            MessageBox.Show(oLanguage.CT("E-Mail konnte nicht versendet werden! Bitte überprüfen Sie die SMTP Einstellungen im Reiter Datenexport der Optionen!"), oLanguage.CT("Datenübertragung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        dfEditor.Copy()
    End Sub

    Private Sub AllesAuswählenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        dfEditor.SelectAll()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub WadErrorLog_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Releases the Language object together with the form.
        oLanguage?.Dispose()
    End Sub
End Class
