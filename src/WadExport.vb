' Form that exports pending cases into transfer files, sends them by mail or FTP, shows the
' transfer logbook and undoes transfers. LoadOptions turns the shared options dictionary into
' fields (transfer folder, transfer type, the bNorvivex target flag, the transfer block) and
' recreates oExportAndQm, so it has to run before any export, rollback or case count. StartExport
' and StartExportTyp1 check the settings, let oExportAndQm write the files, hand them to
' WadTransfer and log a 'D' row in tblLogBookSys, which GetLastTransfer later reads to compute the
' block interval. A quality check in WadQm can gate the export and, through its close event and
' the dtStartExport timer, start it again. After each action PopulateData and NumberOfCases
' refresh the logbook grid and the case count.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Data.SqlClient
Imports System.Environment
Imports System.Resources
Imports System.ComponentModel

Public Class WadExport

    ''' <summary>
    ''' Raised after every options dialog closes, so the owner can pick up changed settings.
    ''' LoadOptions runs right after each raise, so this form rereads the same dictionary.
    ''' </summary>
    Public Delegate Sub ChangeOptionsEventHandler(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ChangeOptions As ChangeOptionsEventHandler
    ''' <summary>
    ''' The count is passed ByRef, so a value set by the owner's handler flows back through
    ''' frmOptions_KisImport to the options dialog that raised the import.
    ''' </summary>
    Public Event KisImport(ByRef nCases As Integer)

    ''' <summary>
    ''' Supplies the translated texts through CT and restyles the form. It is disposed in
    ''' WadExport_Disposed.
    ''' </summary>
    Private oLanguage As New Language()
    Private tConnection As New DB_Connection
    Private oLogging As WadLogging
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Shared settings dictionary. The constructor replaces this empty default only when the caller
    ''' passes a dictionary, and the Options setter swaps it and reloads everything.
    ''' </summary>
    Private oOptions As New Generic.Dictionary(Of String, Object)
    Private sLanguageId As String
    ''' <summary>
    ''' Local transfer folder where the export files are written. Filled by LoadOptions from
    ''' TransferFolder, or else from a DataExport subfolder.
    ''' </summary>
    Private sPath As String
    ''' <summary>
    ''' Remote directory for FTP uploads. LoadOptions reads it from the FTPFolder key; an empty
    ''' value blocks transfer type 2.
    ''' </summary>
    Private sFtpPath As String
    Private nTransferType As Integer
    Private bNorvivex As Boolean = False    'Datenexport and norviVex
    ''' <summary>
    ''' Suffix for the mail subject. It is read from the same FTPFolder key as sFtpPath, and an
    ''' empty value blocks mail transfer.
    ''' </summary>
    Private sSubject As String
    ''' <summary>
    ''' Holds the rollback button caption while the range check box replaces it with the date range,
    ''' so it can be restored on uncheck.
    ''' </summary>
    Private sStore As String
    ''' <summary>
    ''' True once the quality check has passed or is not required. While it is False, StartExport
    ''' opens the quality form instead of exporting.
    ''' </summary>
    Private bQmCheck As Boolean = False
    ''' <summary>
    ''' Set by LoadOptions when the last logged transfer is too recent. StartExport refuses to run
    ''' while it is True; StartExportTyp1 does not look at it.
    ''' </summary>
    Private bTransferBlock As Boolean = False
    ''' <summary>
    ''' Days until the next export is allowed: -1 when no transfer is logged, and 0 if the logged
    ''' date cannot be parsed. It is also shown in the block message.
    ''' </summary>
    Private nDateDiff As Long
    ''' <summary>
    ''' Role value from the caller. 0 and 99 pre-pass the quality check, and 0 also lifts the
    ''' transfer block and shows the Typ1 button.
    ''' </summary>
    Private nAdmin As Integer
    ''' <summary>
    ''' Copied from the quality form's close event. The timer tick uses it to decide whether to
    ''' start the export or to show the date error message.
    ''' </summary>
    Private bStartExport As Boolean = False
    Private nVersion As Integer = 0
    Private sGlobalPath As String = ""
    Private bDataExportVersion3 As Boolean = True
    ''' <summary>
    ''' True only while the constructor runs, so the date picker handler ignores the values the
    ''' constructor sets on the pickers.
    ''' </summary>
    Private bStart As Boolean = True
    Private bNoMessages As Boolean

    Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Generic.Dictionary(Of String, Object), _
            ByVal sGlobalPath As String, ByVal nAdmin As Integer, ByVal nVersion As Integer, ByVal bDataExportVersion3 As Boolean, ByVal bNoMessages As Boolean)

        InitializeComponent()

        ' Style has to reach oLanguage before FormChangeLanguage restyles the form. When oOptions
        ' is Nothing the empty default dictionary stays, and LoadOptions then falls back to its
        ' defaults for every key.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then oLanguage.Style = oOptions.Item("Style")
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.nAdmin = nAdmin
        Me.nVersion = nVersion
        Me.sGlobalPath = sGlobalPath
        Me.bDataExportVersion3 = bDataExportVersion3
        Me.bNoMessages = bNoMessages

        ' The three branches set the quality gate and the Typ1 button. nAdmin 0 gets both, 99 gets
        ' the pre-passed check with the button hidden, and every other value must pass the quality
        ' check first.
        If nAdmin = 0 Then
            bQmCheck = True
            pbTyp1.Visible = True
            pbTyp1.Enabled = True
        ElseIf nAdmin = 99 Then
            bQmCheck = True
            pbTyp1.Visible = False
            pbTyp1.Enabled = False
        Else
            pbTyp1.Visible = False
            pbTyp1.Enabled = False
        End If

        ' Logging shares the caller's connection. It is used only to echo SQL statements when the
        ' HFG option is on.
        oLogging = New WadLogging(tConnection)
        lbStat.Text = ""
        ' Both pickers start at today and neither can be set past it, so a range rollback can
        ' never reach into the future.
        dtpRollbackRangeTo.Value = Date.Now
        dtpRollbackRangeFrom.Value = dtpRollbackRangeTo.Value
        dtpRollbackRangeFrom.MaxDate = dtpRollbackRangeTo.Value
        dtpRollbackRangeTo.MaxDate = dtpRollbackRangeTo.Value
        ' From here on, picker changes reach dtpRollbackRangeFrom_TextChanged and keep the two
        ' dates in order.
        bStart = False
    End Sub

    ''' <summary>
    ''' Hidden from designer serialization. LoadOptions copies this value into every new
    ''' oExportAndQm, so it only takes effect if it is set before Load or before the next
    ''' LoadOptions.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ExtendedCommandLine As String

    Private Sub WadExport_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim oResourceManager As ResourceManager
        Dim sDummy As String

        ' LoadOptions must run before the NORVIVEX check, because it is what sets bNorvivex.
        LoadOptions()
        ' PopulateData comes after LoadOptions because the grid uses oAlternatingRowsColor, which
        ' LoadOptions fills.
        PopulateData()
        ' With the NORVIVEX option, the help contact text is switched, the video tutorial button
        ' is hidden and the target name in the export button caption is replaced.
        If bNorvivex = True Then
            oResourceManager = New ResourceManager("cynedex.Text", Me.GetType().Assembly)
            sDummy = CType(oResourceManager.GetObject("TransferNorvivex"), String)
            Crypt.DecompressString(Crypt.Base64DecodeBinary(sDummy), False)
            lbHelp3.Text = "dataexport@transfer.example"
            pbVideotutorial.Enabled = False
            pbVideotutorial.Visible = False
            pbStartExport.Text = pbStartExport.Text.Replace("ALDATRA", "NORVIVEX DC")
        End If

    End Sub

    ''' <summary>
    ''' Hidden from designer serialization. Assigning a dictionary reloads every setting and the
    ''' logbook at once.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Options As Generic.Dictionary(Of String, Object)
        Get
            Return oOptions
        End Get
        Set(value As Generic.Dictionary(Of String, Object))
            ' The new dictionary must be in place before LoadOptions reads it, and the logbook is
            ' redrawn with the possibly changed row color.
            oOptions = value
            LoadOptions()
            PopulateData()
        End Set
    End Property

    ''' <summary>
    ''' Reads every option into fields, using defaults for missing keys. It checks the transfer
    ''' folder, recreates oExportAndQm, and recomputes the transfer block and the case count. It is
    ''' called from Load, from the Options setter, after each options dialog, and from itself after
    ''' a folder problem.
    ''' </summary>
    Private Sub LoadOptions()

        ' The color is stored as an ARGB integer. Without the key a fixed light background is used
        ' for alternating grid rows.
        If oOptions.ContainsKey("AlternatingRowsColor") = True Then
            oAlternatingRowsColor = Color.FromArgb(oOptions("AlternatingRowsColor"))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") = True Then
            sLanguageId = oOptions("language").ToString
        Else
            sLanguageId = "2001"
        End If

        If oOptions.ContainsKey("FTPFolder") = True Then
            sSubject = oOptions("FTPFolder").ToString
        Else
            sSubject = ""
        End If

        ' With no TransferFolder option, the folder defaults to DataExport below the error log
        ' path, or below the program's base directory when no log path is set.
        If oOptions.ContainsKey("TransferFolder") = True Then
            sPath = oOptions("TransferFolder").ToString
        Else
            If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                sPath = IO.Path.Combine(tConnection.sErrorLogPath, "DataExport")
            Else
                sPath = IO.Path.Combine(Directorys.GetBaseDirectory, "DataExport")
            End If
        End If
        dfPath.Text = sPath

        If oOptions.ContainsKey("FTPFolder") = True Then
            sFtpPath = oOptions("FTPFolder").ToString
        Else
            sFtpPath = ""
        End If

        ' Folder check. A missing folder is created, and a folder that exists must pass a
        ' read/write test. On failure the user is sent to the options dialog to pick another
        ' folder.
        If Directorys.ExistFolder(sPath) = False Then
            Dim sMsg As String = ""
            ' AndAlso skips CreateFolder and ReadWriteTest entirely when bNoMessages is set, so in
            ' that mode a missing or unwritable folder is neither created nor reported.
            If Not bNoMessages AndAlso Not Directorys.CreateFolder(sPath, sMsg) Then
                MessageBox.Show(sPath & Environment.NewLine & sMsg & Environment.NewLine & _
                    oLanguage.CT("Wählen Sie einen anderen Transferordner aus!"), _
                                oLanguage.CT("Transferordner kann nicht angelegt werden!"), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' The export is disabled, the options dialog opens on tab 4, the owner is
                ' notified, and LoadOptions runs again. The inner call rereads everything and may
                ' repeat the dialog; this call then carries on with its own remaining steps.
                pbStartExport.Enabled = False
                frmOptions = New WadOptions(tConnection, oOptions, sGlobalPath, 1, 4, nVersion, False) 'TabID 4 = Daten-Export
                frmOptions.ShowDialog()
                RaiseEvent ChangeOptions(Me, New EventArgs())
                LoadOptions()
            ElseIf Not bNoMessages AndAlso Not Files.ReadWriteTest(sPath) Then
                MessageBox.Show(sPath & Environment.NewLine & _
                   oLanguage.CT("Wählen Sie einen anderen Transferordner aus!"), _
                                oLanguage.CT("Fehlende Schreibberechtigung!"), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                pbStartExport.Enabled = False
                frmOptions = New WadOptions(tConnection, oOptions, sGlobalPath, 1, 4, nVersion, False) 'TabID 4 = Daten-Export
                frmOptions.ShowDialog()
                RaiseEvent ChangeOptions(Me, New EventArgs())
                LoadOptions()
            End If
        Else
            If Not bNoMessages AndAlso Not Files.ReadWriteTest(sPath) Then
                MessageBox.Show(sPath & Environment.NewLine & _
                    oLanguage.CT("Wählen Sie einen anderen Transferordner aus!"), _
                                oLanguage.CT("Fehlende Schreibberechtigung!"), _
                                    MessageBoxButtons.OK, MessageBoxIcon.Error)
                pbStartExport.Enabled = False
                ' Same recovery as for a folder that could not be created. Only the last
                ' constructor argument differs here, for a folder that exists but fails the
                ' read/write test.
                frmOptions = New WadOptions(tConnection, oOptions, sGlobalPath, 1, 4, nVersion, True) 'TabID 4 = Daten-Export
                frmOptions.ShowDialog()
                RaiseEvent ChangeOptions(Me, New EventArgs())
                LoadOptions()
            End If
        End If

        ' Maps the transfer type to its label: 0 manual, 1 mail, 2 FTP or SFTP depending on the
        ' SFTP key. Other values keep the number but leave the label unchanged, and a missing key
        ' means manual.
        If oOptions.ContainsKey("Transfer") = True Then
            nTransferType = Convert.ToInt32(oOptions("Transfer"))
            Select Case nTransferType
                Case 0 'Manuell
                    dfTransferType.Text = oLanguage.CT("manuell")
                Case 1 'Mail
                    dfTransferType.Text = oLanguage.CT("SMTP (E-Mail)")
                Case 2 'ftp
                    If oOptions.ContainsKey("SFTP") = True AndAlso CBool(oOptions("SFTP").ToString) Then
                        dfTransferType.Text = oLanguage.CT("SFTP")
                    Else
                        dfTransferType.Text = oLanguage.CT("FTP")
                    End If
            End Select
        Else
            nTransferType = 0
        End If

        ' bNorvivex switches the case table, the file names, the recipient and the FTP user. It
        ' must be set before NumberOfCases runs at the end of this method.
        If oOptions.ContainsKey("NORVIVEX") = True Then
            bNorvivex = oOptions("NORVIVEX")
        Else
            bNorvivex = False
        End If

        ' A fresh WadExportAndQm is built on every call, and WithEvents rebinds its Status
        ' handler. Any IsNORVIVEX or LangId set on the old instance is lost, which is why the
        ' export and rollback paths set them again.
        If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
            oExportAndQm = New WadExportAndQm(tConnection, True, bDataExportVersion3)
        Else
            oExportAndQm = New WadExportAndQm(tConnection, False, bDataExportVersion3)
        End If
        oExportAndQm.ExtendedCommandLine = ExtendedCommandLine

        ' Minimum days between two exports; the default is 14, and 0 switches the block off.
        Dim nNextTransfer As Integer
        If oOptions.ContainsKey("TransferNext") = True Then
            nNextTransfer = Convert.ToInt32(oOptions("TransferNext"))
        Else
            nNextTransfer = 14
        End If

        ' The date of the last 'D' logbook entry, or an empty string when there is none.
        dfLastTransfer.Text = GetLastTransfer()
        nDateDiff = 0
        Try
            If String.IsNullOrWhiteSpace(dfLastTransfer.Text) Then
                nDateDiff = -1
            Else
                ' Example: with 14 days and a last transfer 10 days ago, the span is -10 days, so
                ' nDateDiff is 4 and the export is blocked. With a transfer 20 days ago it is -6,
                ' and the export is allowed. TimeSpan.Days drops the fraction of a day.
                nDateDiff = nNextTransfer + (DateAndTime.String2Date(dfLastTransfer.Text) - Date.Now()).Days
            End If
        Catch
            nDateDiff = 0
        End Try
        ' The block applies only when days remain, the user is not nAdmin 0 and an interval is
        ' set. Or evaluates all three tests, which is harmless here.
        If (nDateDiff < 0) Or nAdmin = 0 Or nNextTransfer = 0 Then
            bTransferBlock = False
        Else
            bTransferBlock = True
        End If
        ' NumberOfCases also enables or disables the export button by the count. That overrides
        ' any disable made above after a failed folder check.
        dfCases.Text = NumberOfCases()

    End Sub

    ''' <summary>
    ''' Undoes either the transfers in the picked date range or only the last one, depending on the
    ''' range check box. The result goes through oExportAndQm, and the grid and count are refreshed
    ''' afterwards.
    ''' </summary>
    Private Sub pbRollback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRollback.Click

        ' oExportAndQm is recreated by every LoadOptions, so IsNORVIVEX has to be set again before
        ' each use.
        oExportAndQm.IsNORVIVEX = bNorvivex
        ' Both prompts default to Cancel (Button2), so pressing Enter does not start a rollback by
        ' accident.
        If cbRollbackRange.Checked = True Then
            If MessageBox.Show(pbRollback.Text & "?", oLanguage.CT("Datenübertragung rückgängig machen"), _
                            MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        Else
            If MessageBox.Show(oLanguage.CT("Letzte Datenübertragung rückgängig machen?"), _
                                oLanguage.CT("Datenübertragung rückgängig machen"), _
                                MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If

        If cbRollbackRange.Checked = True Then

            ' The picker values are passed as they are. The TextChanged handler keeps From no
            ' later than To and neither can pass today.
            If oExportAndQm.RollbackTransferData(dtpRollbackRangeFrom.Value, dtpRollbackRangeTo.Value) Then

                MessageBox.Show(oLanguage.CT("Fälle zurückgesetzt für Zeitraum") & " " & dtpRollbackRangeFrom.Value.ToShortDateString & "-" & dtpRollbackRangeTo.Value.ToShortDateString, _
                                oLanguage.CT("Datenrollback"))
            Else
                MessageBox.Show(oLanguage.CT("Während des Rollbacks ist ein Datenfehler aufgetreten!"), oLanguage.CT("Datenfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else

            If oExportAndQm.RollbackTransferData Then
                MessageBox.Show(oLanguage.CT("Rollback erfolgreich!"), oLanguage.CT("Datenrollback"))
            Else
                MessageBox.Show(oLanguage.CT("Während des Rollbacks ist ein Datenfehler aufgetreten!"), oLanguage.CT("Datenfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        ' The progress bar and status text are cleared, and the count and logbook are reloaded, so
        ' cases set back by the rollback show up again.
        tssStatus.Value = 0
        lbStat.Text = ""
        dfCases.Text = NumberOfCases()
        PopulateData()

    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below bind to whichever instance is current. Each New
    ''' assignment rebinds the handlers.
    ''' </summary>
    Private WithEvents frmQM As WadQm
    Private WithEvents frmOptions As WadOptions
    Private WithEvents oExportAndQm As WadExportAndQm

    ' The options' manual KIS import is handed on to the owner, which imports as for its own options.
    Private Sub frmOptions_KisImport(ByRef nCases As Integer) Handles frmOptions.KisImport
        RaiseEvent KisImport(nCases)
    End Sub

    Private Sub pbStartExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbStartExport.Click
        StartExport()
    End Sub

    Private Sub pbTyp1_Click(sender As Object, e As EventArgs) Handles pbTyp1.Click
        StartExportTyp1()
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order: the time block, the quality check, the user's
    ''' confirmation, then the transfer settings. After that it writes the files and sends or opens
    ''' them by transfer type. At the end the counts, the logbook and the last transfer date are
    ''' refreshed.
    ''' </summary>
    Private Sub StartExport()

        Dim nCases As Integer
        Dim oResourceManager As ResourceManager
        Dim sDummy As String

        ' Example message: last transfer on the logged date, next export possible in nDateDiff
        ' days. The method stops before anything is written.
        If bTransferBlock Then
            MessageBox.Show(oLanguage.CT("Der letzte Datenexport fand am") & " " & dfLastTransfer.Text() & " " & _
            oLanguage.CT("statt! Der nächstmögliche Datenexport kann erst In") & " " & nDateDiff.ToString() & " " & _
                            oLanguage.CT("Tagen stattfinden!"), _
                    oLanguage.CT("Datenübertragung"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Without a passed quality check the export does not run here. It opens WadQm modally;
        ' that form's NotSendErrors and FormClose events set bQmCheck and bStartExport, and the
        ' timer tick may then call this method again.
        If bQmCheck = False Then
            pbQM.Enabled = False
            MessageBox.Show(oLanguage.CT("Qualitäts-Vorkontrollen wird gestarten! Führen Sie zuerst den dortigen Kontrollbericht aus!"), _
                    oLanguage.CT("Datenübertragung"), MessageBoxButtons.OK)
            frmQM = New WadQm(tConnection, oOptions, True, True, True)
            frmQM.ShowDialog()
            pbQM.Enabled = True
            Exit Sub
        End If

        ' The count shown is the text of dfCases, so it is the number from the last NumberOfCases
        ' call.
        If MessageBox.Show(oLanguage.CT("Wollen sie wirklich") & " " & dfCases.Text & " " & _
                           oLanguage.CT("Fälle an den ALDATRA pseudonymisiert übertragen?"), _
                oLanguage.CT("Datenübertragung"), MessageBoxButtons.OKCancel, MessageBoxIcon.None, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' Mail needs a subject suffix. The SMTP server is checked only when that key exists, so a
        ' missing key lets the export go on. FTP needs a remote folder, and manual transfer needs
        ' nothing.
        Select Case nTransferType
            Case 1
                If String.IsNullOrWhiteSpace(sSubject) Then
                    MessageBox.Show(oLanguage.CT("Es ist kein Eintrag für Betreffzeile (Klinikname) hinterlegt!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    If oOptions.ContainsKey("SMTPServer") Then
                        If String.IsNullOrWhiteSpace(oOptions("SMTPServer").ToString) Then
                            MessageBox.Show(oLanguage.CT("Bitte tragen Sie die SMTP Einstellungen für den E-Mail Versand im Reiter Datenexport der Optionen ein!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            If oOptions.ContainsKey("SMTPServer") Then
                                If String.IsNullOrWhiteSpace(oOptions("SMTPServer").ToString) Then
                                    MessageBox.Show(oLanguage.CT("Bitte tragen Sie die SMTP Einstellungen für den E-Mail Versand im Reiter Datenexport der Optionen ein!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Case 2
                If String.IsNullOrWhiteSpace(sFtpPath) Then
                    MessageBox.Show(oLanguage.CT("Es ist kein Eintrag für den FTP Klinik-Ordner hinterlegt!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
        End Select

        ' The button is disabled and DoEvents runs so the disabled state is painted before the
        ' long synchronous export starts.
        pbStartExport.Enabled = False
        Application.DoEvents()

        ' IsNORVIVEX and LangId are set again for the same reason as in the rollback handler.
        oExportAndQm.IsNORVIVEX = bNorvivex
        oExportAndQm.LangId = sLanguageId

        ' Daten exportieren

        lbStat.Text = oLanguage.CT("Erstelle Transferdateien")
        Refresh()

        ' Typ1 runs first, and then CreateTransferData fills nCases ByRef with the number of
        ' exported cases, which decides what follows.
        oExportAndQm.Typ1()
        Refresh()
        oExportAndQm.CreateTransferData(sPath, nCases)

        lbStat.Text = ""

        ' When no case was exported, nothing is sent and no logbook row is written.
        If nCases = 0 Then
            MessageBox.Show(oLanguage.CT("Keine Daten vorhanden!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            ' Type 0 opens the transfer folder in Explorer and type 1 mails the files. There is no
            ' branch for type 2 in this method, so with FTP configured the files simply stay in
            ' sPath.
            Select Case nTransferType
                Case 0 'Manuell
                    Process.Start("explorer", sPath)
                Case 1 'Mail
                    ' The recipient comes from an embedded resource decoded through Crypt.
                    ' bNorvivex picks which of the two resources is used.
                    Dim oTransfer As New WadTransfer(oOptions)
                    oResourceManager = New ResourceManager("cynedex.Text", Me.GetType().Assembly)
                    If bNorvivex Then
                        sDummy = CType(oResourceManager.GetObject("TransferNorvivex"), String)
                        oTransfer.SendTo = Crypt.DecompressString(Crypt.Base64DecodeBinary(sDummy), False)
                    Else
                        sDummy = CType(oResourceManager.GetObject("Transfer"), String)
                        oTransfer.SendTo = Crypt.DecompressString(Crypt.Base64DecodeBinary(sDummy), False)
                    End If
                    ' The subject is the fixed prefix plus sSubject, trimmed, and the message body
                    ' repeats it.
                    oTransfer.Subject = ("CyneDex DataExport " & sSubject).Trim
                    oTransfer.Message = oTransfer.Subject
                    ' SendData receives the attachments as one comma-separated string: the zip
                    ' named by bNorvivex, then the info file and the log file from sPath.
                    Dim sFiles As String
                    If bNorvivex = True Then
                        sFiles = IO.Path.Combine(sPath, "DataExportNorvivex.zip") & ","
                    Else
                        sFiles = IO.Path.Combine(sPath, "DataExportAldatra.zip") & ","
                    End If
                    sFiles &= IO.Path.Combine(sPath, "DataExportInfo.txt") & ","
                    sFiles &= IO.Path.Combine(sPath, "DataExportLog.txt")

                    ' Only a successful send writes the 'D' logbook row. GetLastTransfer reads
                    ' that row to compute the next block interval.
                    If oTransfer.SendData(sFiles, WadTransfer.TransferMode.EMail) Then
                        Using oDB_Connection As New Database(tConnection, "tblTemp")
                            Dim sSQL As String
                            Dim sDate = oDB_Connection.SQLDateString(Date.Now)
                            ' The date literal comes from SQLDateString in the right form for the
                            ' database. Single quotes in the translated text are doubled to keep
                            ' the SQL string literal intact.
                            sSQL = "INSERT INTO tblLogBookSys Select " & sDate & " As ldate, 'D' AS ltyp, "
                            sSQL &= "'" & (oLanguage.CT("Datenübertragung mittels E-Mail an den ALDATRA") & " " & Date.Now.ToShortTimeString).Replace("'", "''") & "' AS ltext "
                            ' With the HFG option the statement is also echoed to WadLogging
                            ' before it runs.
                            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                                oLogging.WriteLog(sSQL, "-")
                            End If
                            oDB_Connection.ExecuteSql(sSQL)
                        End Using
                        MessageBox.Show(oLanguage.CT("Datenübertragung mittels E-Mail an den ALDATRA erfolgreich abgeschlossen!"), oLanguage.CT("Datenübertragung"))
                    Else
                        ' If sending fails, Yes opens the folder so the files can be sent by hand.
                        ' No undoes the last transfer through RollbackTransferData and reports the
                        ' result.
                        If MessageBox.Show(oLanguage.CT("E-Mail konnte nicht versendet werden! Wollen Sie die Daten manuell übertragen?"), _
                                           oLanguage.CT("Fehler bei Datenübertragung!"), MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then


                            Dim sMsg As String = oTransfer.EMailError

                            Process.Start("explorer", sPath)
                        Else

                            If oExportAndQm.RollbackTransferData Then
                                MessageBox.Show(oLanguage.CT("Rollback erfolgreich!"), oLanguage.CT("Datenrollback"))
                            Else
                                MessageBox.Show(oLanguage.CT("Während des Rollbacks ist ein Datenfehler aufgetreten!"), oLanguage.CT("Datenfehler!"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If

                        End If
                    End If
            End Select
        End If

        ' The counts and grid are refreshed whatever the outcome. The button is enabled again only
        ' if cases remain.
        lbStat.Text = ""
        tssStatus.Value = 0

        dfCases.Text = NumberOfCases()
        PopulateData()

        If dfCases.Text = "0" Then
            pbStartExport.Enabled = False
        Else
            pbStartExport.Enabled = True
        End If


        ' The date field is refreshed, but nDateDiff and bTransferBlock are recomputed only by the
        ' next LoadOptions.
        dfLastTransfer.Text = GetLastTransfer()
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Variant that writes the Typ1 files. It checks only the transfer settings, with no time
    ''' block, quality check or confirmation. Unlike StartExport it can upload by FTP or SFTP.
    ''' </summary>
    Private Sub StartExportTyp1()

        Dim nCases As Integer
        Dim oResourceManager As ResourceManager
        Dim sDummy As String


        Select Case nTransferType
            Case 1
                If String.IsNullOrWhiteSpace(sSubject) Then
                    MessageBox.Show(oLanguage.CT("Es ist kein Eintrag für Betreffzeile (Klinikname) hinterlegt!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    If oOptions.ContainsKey("SMTPServer") Then
                        If String.IsNullOrWhiteSpace(oOptions("SMTPServer").ToString) Then
                            MessageBox.Show(oLanguage.CT("Bitte tragen Sie die SMTP Einstellungen für den E-Mail Versand im Reiter Datenexport der Optionen ein!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            If oOptions.ContainsKey("SMTPServer") Then
                                If String.IsNullOrWhiteSpace(oOptions("SMTPServer").ToString) Then
                                    MessageBox.Show(oLanguage.CT("Bitte tragen Sie die SMTP Einstellungen für den E-Mail Versand im Reiter Datenexport der Optionen ein!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            Case 2
                If String.IsNullOrWhiteSpace(sFtpPath) Then
                    MessageBox.Show(oLanguage.CT("Es ist kein Eintrag für den FTP Klinik-Ordner hinterlegt!"), oLanguage.CT("Datentransfer"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
        End Select

        ' Both export buttons are disabled during the run. Only pbStartExport is enabled again at
        ' the end, so pbTyp1 stays disabled until the form reopens.
        pbStartExport.Enabled = False
        pbTyp1.Enabled = False
        Application.DoEvents()

        ' Set again on the current oExportAndQm because LoadOptions replaces the instance.
        oExportAndQm.IsNORVIVEX = bNorvivex
        oExportAndQm.LangId = sLanguageId

        ' Daten exportieren

        oExportAndQm.CreateTransferDataTyp1(sPath, nCases)

        lbStat.Text = ""

        ' Nothing is sent or logged when CreateTransferDataTyp1 returned no cases.
        If nCases = 0 Then
            MessageBox.Show(oLanguage.CT("Keine Daten vorhanden!"), oLanguage.CT("Datenexport"), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else

            ' Type 0 opens the folder, type 1 mails the Typ1 zip with the info and log files, and
            ' type 2 uploads the same three files by FTP or SFTP.
            Select Case nTransferType
                Case 0 'Manuell
                    Process.Start("explorer", sPath)
                Case 1 'Mail
                    Dim oTransfer As New WadTransfer(oOptions)
                    oResourceManager = New ResourceManager("cynedex.Text", Me.GetType().Assembly)
                    If bNorvivex Then
                        sDummy = CType(oResourceManager.GetObject("TransferNorvivex"), String)
                        oTransfer.SendTo = Crypt.DecompressString(Crypt.Base64DecodeBinary(sDummy), False)
                    Else
                        sDummy = CType(oResourceManager.GetObject("Transfer"), String)
                        oTransfer.SendTo = Crypt.DecompressString(Crypt.Base64DecodeBinary(sDummy), False)
                    End If
                    oTransfer.Subject = ("CyneDex DataExport " & sSubject).Trim
                    oTransfer.Message = oTransfer.Subject
                    Dim sFiles As String
                    If bNorvivex = True Then
                        sFiles = IO.Path.Combine(sPath, "DataExportNorvivexTyp1.zip") & ","
                    Else
                        sFiles = IO.Path.Combine(sPath, "DataExportAldatraTyp1.zip") & ","
                    End If
                    sFiles &= IO.Path.Combine(sPath, "DataExportInfo.txt") & ","
                    sFiles &= IO.Path.Combine(sPath, "DataExportLog.txt")

                    If oTransfer.SendData(sFiles, WadTransfer.TransferMode.EMail) Then
                        Using oDB_Connection As New Database(tConnection, "tblTemp")
                            Dim sSQL As String
                            Dim sDate = oDB_Connection.SQLDateString(Date.Now)
                            sSQL = "INSERT INTO tblLogBookSys SELECT " & sDate & " AS ldate, 'D' AS ltyp, "
                            sSQL &= "'" & (oLanguage.CT("Datenübertragung mittels E-Mail an den ALDATRA") & " " & Date.Now.ToShortTimeString).Replace("'", "''") & "' AS ltext "
                            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                                oLogging.WriteLog(sSQL, "-")
                            End If
                            oDB_Connection.ExecuteSql(sSQL)
                        End Using
                        MessageBox.Show(oLanguage.CT("Datenübertragung mittels E-Mail an den ALDATRA erfolgreich abgeschlossen!"), oLanguage.CT("Datenübertragung"))
                    Else
                        ' On a failed mail, Yes opens the folder for a manual send. Unlike
                        ' StartExport, No here does not roll anything back.
                        If MessageBox.Show(oLanguage.CT("E-Mail konnte nicht versendet werden! Wollen Sie die Daten manuell übertragen?"), _
                                           oLanguage.CT("Fehler bei Datenübertragung!"), MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            Dim sMsg As String = oTransfer.EMailError

                            Process.Start("explorer", sPath)
                        End If
                    End If
                Case 2 'FTP
                    ' A new WadTransfer is filled with server, user and password decoded from
                    ' embedded resources through Crypt.
                    Dim oTransfer As New WadTransfer(oOptions)
                    Dim oResourceString As New ResourceManager("cynedex.Text", Me.GetType().Assembly)
                    ' The SFTP credentials are used only when the SFTP key exists and is true. The
                    ' NORVIVEX-specific user is picked only for plain FTP with the SFTP key
                    ' present. Without the key, the default FTP set is used.
                    If oOptions.ContainsKey("SFTP") Then
                        If CBool(oOptions("SFTP").ToString) Then
                            oTransfer.FtpServer = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("SFtpS"), String)), False)
                            oTransfer.FtpUser = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("SFtpU"), String)), False)
                            oTransfer.FtpPassword = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("SFtpP"), String)), False)
                        Else
                            oTransfer.FtpServer = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("FtpS"), String)), False)
                            If bNorvivex Then
                                oTransfer.FtpUser = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("FtpUNorvivex"), String)), False)
                            Else
                                oTransfer.FtpUser = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("FtpU"), String)), False)
                            End If
                            oTransfer.FtpPassword = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("FtpP"), String)), False)
                        End If
                    Else
                        oTransfer.FtpServer = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("FtpS"), String)), False)
                        oTransfer.FtpUser = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("FtpU"), String)), False)
                        oTransfer.FtpPassword = Crypt.DecompressString(Crypt.Base64DecodeBinary(CType(oResourceString.GetObject("FtpP"), String)), False)
                    End If
                    ' The upload goes into the remote folder from the FTPFolder option, which was
                    ' checked as non-empty above.
                    oTransfer.FtpDirectory = sFtpPath
                    Dim sFiles As String
                    If bNorvivex = True Then
                        sFiles = IO.Path.Combine(sPath, "DataExportNorvivexTyp1.zip") & ","
                    Else
                        sFiles = IO.Path.Combine(sPath, "DataExportAldatraTyp1.zip") & ","
                    End If
                    sFiles &= IO.Path.Combine(sPath, "DataExportInfo.txt") & ","
                    sFiles &= IO.Path.Combine(sPath, "DataExportLog.txt")

                    ' Only a successful upload writes the 'D' logbook row.
                    If oTransfer.SendData(sFiles, WadTransfer.TransferMode.FTP) Then
                        Using oDB_Connection As New Database(tConnection, "tblTemp")
                            Dim sSQL As String
                            Dim sDate = oDB_Connection.SQLDateString(Date.Now)
                            sSQL = "INSERT INTO tblLogBookSys SELECT " & sDate & " AS ldate, 'D' AS ltyp, "
                            ' The log text depends on both the protocol (SFTP or FTP) and the
                            ' target (NORVIVEX or not), so four variants exist.
                            If oOptions.ContainsKey("SFTP") AndAlso CBool(oOptions("SFTP").ToString) Then
                                If bNorvivex Then
                                    sSQL &= "'" & (oLanguage.CT("Datenübertragung Typ 1 mittels SFTP an NORVIVEX DC") & " " & Date.Now.ToShortTimeString).Replace("'", "''") & "' AS ltext "
                                Else
                                    sSQL &= "'" & (oLanguage.CT("Datenübertragung Typ 1 mittels SFTP an den ALDATRA") & " " & Date.Now.ToShortTimeString).Replace("'", "''") & "' AS ltext "
                                End If
                            Else
                                If bNorvivex Then
                                    sSQL &= "'" & (oLanguage.CT("Datenübertragung Typ 1 mittels FTP an NORVIVEX DC") & " " & Date.Now.ToShortTimeString).Replace("'", "''") & "' AS ltext "
                                Else
                                    sSQL &= "'" & (oLanguage.CT("Datenübertragung Typ 1 mittels FTP an den ALDATRA") & " " & Date.Now.ToShortTimeString).Replace("'", "''") & "' AS ltext "
                                End If
                            End If
                            If oOptions.ContainsKey("HFG") AndAlso CBool(oOptions("HFG")) Then
                                oLogging.WriteLog(sSQL, "-")
                            End If
                            oDB_Connection.ExecuteSql(sSQL)
                        End Using
                        ' The success message uses the same four-way choice of protocol and target
                        ' as the logbook text.
                        If oOptions.ContainsKey("SFTP") AndAlso CBool(oOptions("SFTP").ToString) Then
                            If bNorvivex Then
                                MessageBox.Show(oLanguage.CT("Datenübertragung mittels SFTP an NORVIVEX DC erfolgreich abgeschlossen!"), oLanguage.CT("Datenübertragung"))
                            Else
                                MessageBox.Show(oLanguage.CT("Datenübertragung mittels SFTP an den ALDATRA erfolgreich abgeschlossen!"), oLanguage.CT("Datenübertragung"))
                            End If
                        Else
                            If bNorvivex Then
                                MessageBox.Show(oLanguage.CT("Datenübertragung mittels FTP an NORVIVEX DC erfolgreich abgeschlossen!"), oLanguage.CT("Datenübertragung"))
                            Else
                                MessageBox.Show(oLanguage.CT("Datenübertragung mittels FTP an den ALDATRA erfolgreich abgeschlossen!"), oLanguage.CT("Datenübertragung"))
                            End If
                        End If
                    Else
                        ' On a failed upload, Yes opens the local folder for a manual transfer. No
                        ' leaves the written files in place without a rollback.
                        If MessageBox.Show(oLanguage.CT("Daten konnten nicht per FTP versendet werden! Wollen Sie die Daten manuell übertragen?"), _
                                           oLanguage.CT("Fehler bei Datenübertragung!"), MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then

                            Dim sMsg As String = oTransfer.FtpError

                            Process.Start("explorer", sPath)
                        End If
                    End If
            End Select
        End If

        ' Same refresh as after StartExport, except that the last transfer date is not reloaded
        ' here.
        lbStat.Text = ""
        tssStatus.Value = 0

        dfCases.Text = NumberOfCases()
        PopulateData()

        If dfCases.Text = "0" Then
            pbStartExport.Enabled = False
        Else
            pbStartExport.Enabled = True
        End If

        Application.DoEvents()

    End Sub


    ''' <summary>
    ''' oExportAndQm raises Status for each step. The bar advances by one and stops at 34. Refresh
    ''' repaints during the synchronous export, since the message loop is not running then.
    ''' </summary>
    Private Sub oExportAndQm_Status(ByVal sender As Object, ByVal e As TextEventArgs) Handles oExportAndQm.Status

        lbStat.Text = e.sText

        If tssStatus.Value < 34 Then
            tssStatus.Value += 1
        End If

        Me.Refresh()

    End Sub

    ''' <summary>
    ''' Loads the whole logbook into the grid with the newest entries first. A hidden first column
    ''' is filled with a sort key, because the grid is sorted on that key and not on the raw date
    ''' column.
    ''' </summary>
    Private Sub PopulateData()

        Using oDatabase As New Database(tConnection, "tblLogBookSys")
            Dim sSQL As String = "SELECT '' AS Nr, TblLogBookSys.ldate, tblLogBookSys.ltext "
            sSQL &= "FROM tblLogBookSys "
            ' SqlDataSet returns error text, so an empty or blank result means success. On error
            ' the grid keeps its old content.
            If String.IsNullOrWhiteSpace(oDatabase.SqlDataSet(sSQL)) Then
                tblLog.DataSource = oDatabase.GetDataSet.Tables("tblLogBookSys")
                tblLog.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                ' Column 0 is the Nr placeholder the query selects as an empty string. It stays
                ' hidden and serves only as the sort key.
                tblLog.Columns(0).Visible = False
                tblLog.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblLog.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                For nCount As Integer = 0 To tblLog.RowCount - 1 Step 1
                    ' The key is the ISO date and the row index padded by FillWithNulls to width
                    ' 4, for example the date followed by 0003. ISO text sorts like the date, and
                    ' the index keeps rows of the same date in load order.
                    tblLog.Item(0, nCount).Value = String2ISODate(tblLog.Item(1, nCount).Value.ToString) & " " & FillWithNulls(nCount.ToString, 4)
                Next
                ' Sorting descending on the key puts the newest date first. Within one date the
                ' row loaded last comes first.
                tblLog.Sort(tblLog.Columns(0), System.ComponentModel.ListSortDirection.Descending)
                tblLog.ClearSelection()
                tblLog.Refresh()
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Returns the date text of the most recent transfer, or an empty string. It reads all 'D' and
    ''' 'R' logbook rows ordered by date and starts from the last, newest row.
    ''' </summary>
    Private Function GetLastTransfer() As String

        Using oDatabase As New Database(tConnection, "tblLogBookSys")

            Dim sDataRow() As String = Nothing
            Dim sSQL As String
            sSQL = "SELECT TblLogBookSys.ldate , ltyp "
            sSQL &= "FROM tblLogBookSys WHERE ltyp LIKE 'D' OR ltyp LIKE 'R' "
            sSQL &= "ORDER BY tblLogBookSys.ldate "
            oDatabase.SqlDataSet(sSQL)

            oDatabase.GetDataRow(sDataRow, oDatabase.DataRowCount - 1)
            ' No last row, which covers an empty logbook, means no transfer has been logged.
            If sDataRow Is Nothing Then Return ""

            ' Compared after ToLower, so 'D' and 'd' both count as a transfer. If the newest row
            ' is a transfer, its date is the answer.
            If sDataRow(1).ToLower = "d" Then
                Return sDataRow(0)
            Else

                For nCount As Integer = oDatabase.DataRowCount - 3 To 0 Step -1
                    oDatabase.GetDataRow(sDataRow, nCount)
                    If sDataRow(1).ToLower = "d" Then
                        Return sDataRow(0)
                    End If

                    For nCount2 As Integer = oDatabase.DataRowCount - 5 To 0 Step -1
                        oDatabase.GetDataRow(sDataRow, nCount2)
                        If sDataRow(1).ToLower = "d" Then
                            Return sDataRow(0)
                        End If
                    Next

                    Return ""
                Next
            End If

        End Using

        Return ""

    End Function

    ''' <summary>
    ''' Counts the distinct case ids that are ready to send: status 'N', test type 'A', and consent
    ''' not 'N' or missing. The result is returned as text and drives the export button.
    ''' </summary>
    Private Function NumberOfCases() As String

        Dim sSQL As String

        Using oDatabase = New Database(tConnection, "tblCaseALDATRA")

            ' bNorvivex picks between the two case tables, so LoadOptions must set it before this
            ' runs.
            If Not bNorvivex Then
                sSQL = "SELECT DISTINCT tblCaseALDATRA.fallid "
                sSQL &= "FROM ((tblCaseALDATRA LEFT JOIN tblPatchTest ON (tblCaseALDATRA.fallid = tblPatchTest.fallid)) LEFT JOIN tblBlock ON ( tblBlock.blockid = tblPatchTest.blockid)) "
                sSQL &= "WHERE tblCaseALDATRA.status ='N' AND tblBlock.testartid ='A' AND (tblCaseALDATRA.statement_of_agreement <> 'N' OR tblCaseALDATRA.statement_of_agreement IS NULL) "
                ' The UNION joins cases reached through tblBlock and cases reached through
                ' tblPatblock. Because UNION removes duplicates, a case found both ways is counted
                ' once.
                sSQL &= "UNION "
                sSQL &= "SELECT DISTINCT tblCaseALDATRA.fallid "
                sSQL &= "FROM ((tblPatblock LEFT JOIN tblPatchTest ON (tblPatblock.blockid = tblPatchTest.blockid)) LEFT JOIN tblCaseALDATRA ON ( tblCaseALDATRA.fallid = tblPatchTest.fallid)) "
                sSQL &= "WHERE tblCaseALDATRA.status = 'N' AND tblPatblock.testartid = 'A' AND (tblCaseALDATRA.statement_of_agreement <> 'N' OR tblCaseALDATRA.statement_of_agreement IS NULL) "
            Else
                ' The data table name is switched to match the case table in the query.
                oDatabase.DataTableName = "tblCaseNORVIVEX"

                sSQL = "SELECT DISTINCT tblCaseNORVIVEX.fallid "
                sSQL &= "FROM ((tblCaseNORVIVEX LEFT JOIN tblPatchTest ON (tblCaseNORVIVEX.fallid = tblPatchTest.fallid)) LEFT JOIN tblBlock ON ( tblBlock.blockid = tblPatchTest.blockid)) "
                sSQL &= "WHERE tblCaseNORVIVEX.status ='N' AND tblBlock.testartid ='A' AND (tblCaseNORVIVEX.statement_of_agreement <> 'N' OR tblCaseNORVIVEX.statement_of_agreement IS NULL) "
                sSQL &= "UNION "
                sSQL &= "SELECT DISTINCT tblCaseNORVIVEX.fallid "
                sSQL &= "FROM ((tblPatblock LEFT JOIN tblPatchTest ON (tblPatblock.blockid = tblPatchTest.blockid)) LEFT JOIN tblCaseNORVIVEX ON ( tblCaseNORVIVEX.fallid = tblPatchTest.fallid)) "
                sSQL &= "WHERE tblCaseNORVIVEX.status = 'N' AND tblPatblock.testartid = 'A' AND (tblCaseNORVIVEX.statement_of_agreement <> 'N' OR tblCaseNORVIVEX.statement_of_agreement IS NULL) "
            End If

            oDatabase.SqlDataSet(sSQL)
            ' Side effect: the export button follows the count, so no export can start with zero
            ' cases.
            If oDatabase.DataRowCount > 0 Then
                pbStartExport.Enabled = True
            Else
                pbStartExport.Enabled = False
            End If

            ' Returned as a string, which is why callers compare dfCases.Text with "0".
            Return oDatabase.DataRowCount.ToString()

        End Using

    End Function

    ''' <summary>
    ''' Opens the transfer folder from the last LoadOptions in Explorer.
    ''' </summary>
    Private Sub pbPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPath.Click
        Process.Start("explorer", sPath)
    End Sub

    ''' <summary>
    ''' A double click on any cell exports the full logbook, newest first, and shows it in the
    ''' default viewer for the file type.
    ''' </summary>
    Private Sub tblLog_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblLog.CellDoubleClick
        Dim sSQL As String

        ' The whole logbook is written to CyneDex.html and opened with the shell.
        Using oDatabase As New Database(tConnection, "tblLogBookSys")

            sSQL = "SELECT TblLogBookSys.ldate, TblLogBookSys.ltyp, tblLogBookSys.ltext "
            sSQL &= "FROM tblLogBookSys ORDER BY tblLogBookSys.ldate DESC "
            oDatabase.SqlDataSet(sSQL)
            Try
                ' The file goes next to the error log when a log path is set, otherwise into the
                ' base directory. The same choice is repeated below for the file name.
                If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                    ' A failed write is turned into an IOException carrying the database error
                    ' text, so the Catch below shows that text.
                    If Not oDatabase.WriteHTMLData(Path.Combine(tConnection.sErrorLogPath, "CyneDex.html"), True) Then Throw New IOException(oDatabase.GetLastError())
                Else
                    If Not oDatabase.WriteHTMLData(Path.Combine(Directorys.GetBaseDirectory(), "CyneDex.html"), True) Then Throw New IOException(oDatabase.GetLastError())
                End If
                SleepWithEvents(1)

                Dim sFilename As String
                If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                    sFilename = Path.Combine(tConnection.sErrorLogPath, "CyneDex.html")
                Else
                    sFilename = Path.Combine(Directorys.GetBaseDirectory(), "CyneDex.html")
                End If

                ''Prüfen ob es zu dieser Dateiendung ein Anzeigeprogramm gibt
                If String.IsNullOrWhiteSpace(CreateOpenString(sFilename, -1)) Then

                    MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & Files.GetFileExtension(sFilename) & oLanguage.CT("-Dateien installiert!"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    ' UseShellExecute lets Windows choose the program from the file extension. The
                    ' check above ensures such a program is registered.
                    Using oProcess As New Process()
                        ' Feed the process object with the needed data
                        oProcess.StartInfo.UseShellExecute = True  'Dateityp wird dann durch Windows ermittelt
                        oProcess.StartInfo.FileName = sFilename
                        oProcess.Start()
                    End Using
                End If
            Catch ex As Exception
                ' Any failure in writing or opening the file is shown as a message and not passed
                ' on.
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Using

    End Sub

    ''' <summary>
    ''' Checking the box saves the normal caption and replaces it with the picked range. Unchecking
    ''' restores the saved caption.
    ''' </summary>
    Private Sub cbRollbackRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbRollbackRange.CheckedChanged
        If cbRollbackRange.Checked Then
            sStore = pbRollback.Text
            pbRollback.Text = cbRollbackRange.Text & " " & dtpRollbackRangeFrom.Value.ToShortDateString & " " & lbRollbackRange.Text & " " & dtpRollbackRangeTo.Value.ToShortDateString
        Else
            pbRollback.Text = sStore
        End If
    End Sub

    ''' <summary>
    ''' Handles both pickers. Example: if From is moved past To, From is set back to To. From's
    ''' MaxDate then follows To, so From can never be picked later than To.
    ''' </summary>
    Private Sub dtpRollbackRangeFrom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpRollbackRangeFrom.TextChanged, dtpRollbackRangeTo.TextChanged

        If bStart Then Exit Sub
        If dtpRollbackRangeFrom.Value > dtpRollbackRangeTo.Value Then
            dtpRollbackRangeFrom.Value = dtpRollbackRangeTo.Value
        End If
        dtpRollbackRangeFrom.MaxDate = dtpRollbackRangeTo.Value

        ' While range mode is on, the button caption follows every date change.
        If cbRollbackRange.Checked Then pbRollback.Text = cbRollbackRange.Text & " " & dtpRollbackRangeFrom.Value.ToShortDateString & " " & lbRollbackRange.Text & " " & dtpRollbackRangeTo.Value.ToShortDateString

    End Sub

    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the quality form with different flags than StartExport does. Because frmQM is
    ''' WithEvents, its NotSendErrors and FormClose events still reach the handlers below and can
    ''' start the export through the timer.
    ''' </summary>
    Private Sub pbQM_Click(sender As Object, e As EventArgs) Handles pbQM.Click
        frmQM = New WadQm(tConnection, oOptions, True, False, True)
        frmQM.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds one query that finds cases with date errors in the open, consenting cases. Its first
    ''' part flags birth-date problems and its second part flags consultation or test dates after
    ''' the patch test or after today.
    ''' </summary>
    Private Function HasDateError() As Boolean

        Dim nCases As Integer = 0

        Using oDatabase As New Database(tConnection, "tblCaseAldatra")
            Dim sSQL As String
            Dim sTest As String
            Dim sDatum As String

            ' Today's date literal is written per database type: ISO with a midnight time for SQL
            ' Server, hash-delimited ISO for Access and ODBC, and plain ISO otherwise.
            Select Case tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    sDatum = Date2ISODate(Date.Now) & "T00:00:00"
                Case DB_Connection.eDatabaseType.DB_ACCESS, DB_Connection.eDatabaseType.DB_ODBC
                    sDatum = "#" & Date2ISODate(Date.Now) & "#"
                Case Else
                    sDatum = Date2ISODate(Date.Now)
            End Select

            sSQL = "SELECT tblCaseALDATRA.fallid, tblPatient.ipatid, tblPatient.patfirstname, " &
                   "tblPatient.patname, tblPatient.sex, tblPatient.birthdate, " &
                   "tblCaseALDATRA.dateconsultation, MIN (datepatchtest) AS datepatchtest, tblPatient.datecurrent, " &
                   "'' AS blocknr, " &
                   "zipcode, city, "
            sSQL &= "0 AS errortest,"
            ' Access and ODBC do not support CASE WHEN, so IIF is used for the same flag.
            If (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS) Or (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC) Then
                sSQL &= "IIF (tblPatient.birthdate >= tblCaseALDATRA.dateconsultation OR tblPatient.birthdate >=  MIN (datepatchtest) OR tblPatient.birthdate > " & sDatum & ", 1, 0) AS errorbirth "
            Else
                sSQL &= "CASE WHEN tblPatient.birthdate >= tblCaseALDATRA.dateconsultation OR tblPatient.birthdate >= MIN (datepatchtest) OR tblPatient.birthdate > " & sDatum & " OR tblPatient.datecurrent >= tblPatient.birthdate THEN 1 ELSE 0 END AS errorbirth "
            End If
            sSQL &= "FROM ((tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid)) LEFT JOIN tblPatchTest ON (tblCaseALDATRA.fallid = tblPatchTest.fallid)) "
            sSQL &= "GROUP BY tblCaseALDATRA.fallid, tblPatient.ipatid, tblPatient.patfirstname, " &
                    "tblPatient.patname, tblPatient.sex, tblPatient.birthdate, " &
                    "tblCaseALDATRA.dateconsultation, tblPatient.datecurrent, zipcode, city, status, tblCaseALDATRA.statement_of_agreement "
            sSQL &= "HAVING (tblCaseALDATRA.dateconsultation > MIN (datepatchtest) "
            sSQL &= "OR tblPatient.birthdate >= tblCaseALDATRA.dateconsultation "
            sSQL &= "OR tblPatient.birthdate >= MIN (datepatchtest)"
            sSQL &= "OR tblPatient.birthdate > " & sDatum & " "
            sSQL &= "OR tblCaseALDATRA.dateconsultation > " & sDatum & " "
            sSQL &= "OR MIN (datepatchtest) > " & sDatum & " "
            sSQL &= "OR tblPatient.datecurrent >= tblPatient.birthdate) "
            sSQL &= "AND status = 'N' AND (tblCaseALDATRA.statement_of_agreement <> 'N' OR tblCaseALDATRA.statement_of_agreement IS NULL) "
            sSQL &= "ORDER BY tblCaseALDATRA.fallid "
            sSQL &= "UNION "
            sSQL &= "SELECT DISTINCT tblCaseALDATRA.fallid, tblPatient.ipatid, tblPatient.patfirstname, " &
                    "tblPatient.patname, tblPatient.sex, tblPatient.birthdate, " &
                    "tblCaseALDATRA.dateconsultation, datepatchtest , tblPatient.datecurrent, blocknr, zipcode, city,  "
            If (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS) Or (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ODBC) Then
                sSQL &= "IIF (tblCaseALDATRA.dateconsultation >  MIN (datepatchtest) OR tblCaseALDATRA.dateconsultation > " & sDatum & " OR MIN (datepatchtest) > " & sDatum & ", 1, 0) AS errortest, "
            Else
                sSQL &= "CASE WHEN tblCaseALDATRA.dateconsultation > MIN (datepatchtest) OR tblCaseALDATRA.dateconsultation > " & sDatum & " OR MIN (datepatchtest) > " & sDatum & " THEN 1 ELSE 0 END AS errortest, "
            End If
            sSQL &= "0 AS errorbirth "
            sSQL &= "FROM (((tblCaseALDATRA LEFT JOIN tblPatient ON (tblCaseALDATRA.ipatid = tblPatient.ipatid)) LEFT JOIN tblPatchTest ON (tblCaseALDATRA.fallid = tblPatchTest.fallid)) LEFT JOIN tblBlock ON (tblPatchTest.blockid = tblBlock.blockid)) "
            sSQL &= "GROUP BY tblCaseALDATRA.fallid, tblPatient.ipatid, tblPatient.patfirstname, " &
                    "tblPatient.patname, tblPatient.sex, tblPatient.birthdate, " &
                    "tblCaseALDATRA.dateconsultation, tblPatient.datecurrent, blocknr, zipcode, city, datepatchtest, status, tblCaseALDATRA.statement_of_agreement "
            sSQL &= "HAVING ((tblCaseALDATRA.dateconsultation > MIN (datepatchtest) "
            sSQL &= "OR tblPatient.birthdate >= tblCaseALDATRA.dateconsultation "
            sSQL &= "OR tblPatient.birthdate >= MIN (datepatchtest)"
            sSQL &= "OR tblPatient.birthdate > " & sDatum & " "
            sSQL &= "OR tblCaseALDATRA.dateconsultation > " & sDatum & " "
            sSQL &= "OR MIN (datepatchtest) > " & sDatum & ")) "
            sSQL &= "AND status = 'N' AND (tblCaseALDATRA.statement_of_agreement <> 'N' OR tblCaseALDATRA.statement_of_agreement IS NULL) "
            sSQL &= "ORDER BY tblCaseALDATRA.fallid, blocknr "
            ' The NORVIVEX variant is made by replacing every "ALDATRA" in the whole statement.
            ' Table and column names must keep that spelling for it to work.
            If bNorvivex Then
                sSQL = sSQL.Replace("ALDATRA", "NORVIVEX")
            End If
            ' sTest keeps the SqlDataSet result text. Blank text means the query ran.
            sTest = oDatabase.SqlDataSet(sSQL)

            Dim asColumn() As String = Nothing
            If oDatabase.DataRowCount > 0 Then
                oDatabase.GetDataColumn(asColumn, 8)
                For Each sVal As String In asColumn
                    If sVal = "1" Then
                        nCases += 1
                    End If
                Next
                oDatabase.GetDataColumn(asColumn, 9)
                nCases = 0
                For Each sVal As String In asColumn
                    If sVal = "1" Then
                        nCases += 1
                    End If
                Next
            End If
            sSQL = ""

            ' False means no date error. It is returned only when the query ran and nCases is 0;
            ' any other outcome, including a failed query, gives True.
            If String.IsNullOrWhiteSpace(sTest) AndAlso nCases = 0 Then Return False
        End Using

        Return True

    End Function

    ''' <summary>
    ''' Opens the options on the data export tab, tells the owner to reload, and then rereads every
    ''' setting here.
    ''' </summary>
    Private Sub pbOptions_Click(sender As Object, e As EventArgs) Handles pbOptions.Click

        frmOptions = New WadOptions(tConnection, oOptions, sGlobalPath, 1, 4, nVersion, False) 'TabID 4 = Daten-Export
        frmOptions.ShowDialog()
        RaiseEvent ChangeOptions(Me, New EventArgs())
        LoadOptions()

    End Sub

    ''' <summary>
    ''' Handles special keys for the whole form before the controls see them. Returning True marks
    ''' the key as handled, and every path that does not handle it passes the key to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData
            ' F1 sets the help topic and file on the help provider for this form.
            Case Keys.F1
                'Help
                hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_datatransfer"))
                hpHelp.HelpNamespace = GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' F12 saves a PNG picture of this form. The bitmap is drawn before the save dialog
            ' opens, so the dialog is not in the image.
            Case Keys.F12
                'Bildschirmfoto erstellen
                Using oSaveFileDialog As New SaveFileDialog()
                    oSaveFileDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oSaveFileDialog.Filter = "PNG (*.png)|*.png"
                    ' The default name is the form title with invalid file name characters
                    ' removed, plus today's ISO date without dashes.
                    oSaveFileDialog.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        oSaveFileDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oSaveFileDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    Using oBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim oRectangle As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(oBitmap, oRectangle)

                        If oSaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            oBitmap.Save(oSaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            ' Home and End are swallowed only when the matching option is true. A missing key or a
            ' value that is not Boolean throws, and the Catch then falls back to normal key
            ' handling.
            Case Keys.Home
                Try
                    If Not CBool(oOptions("Home")) Then
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    If Not CBool(oOptions("Ende")) Then
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            ' With TabReturn on, Enter is turned into a Tab so focus moves to the next control.
            ' Without the option, or when the key is missing, Enter works as usual.
            Case Keys.Enter
                Try
                    If CBool(oOptions("TabReturn")) = True Then
                        System.Windows.Forms.SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return True

    End Function

    ''' <summary>
    ''' The quality form reports whether any errors block sending. nAdmin 0 always counts as passed,
    ''' whatever the report says.
    ''' </summary>
    Private Sub frmQM_NotSendErrors(sender As Object, e As NotSendErrorsEventArgs) Handles frmQM.NotSendErrors
        bQmCheck = Not e.bError
        If nAdmin = 0 Then
            bQmCheck = True
        End If
    End Sub

    ''' <summary>
    ''' The export is not started from inside the quality form's close event. The timer starts it
    ''' afterwards, once that event has returned.
    ''' </summary>
    Private Sub frmQM_FormClose(sender As Object, e As NotSendErrorsEventArgs) Handles frmQM.FormClose
        bStartExport = e.bError
        dtStartExport.Enabled = True
        dtStartExport.Start()
    End Sub

    ''' <summary>
    ''' Runs once per start, because it stops itself. With a passed check and bStartExport set, the
    ''' export starts. With a failed check, cases left and bStartExport set, only the date error
    ''' message is shown.
    ''' </summary>
    Private Sub dtStartExport_Tick(sender As Object, e As EventArgs) Handles dtStartExport.Tick

        dtStartExport.Stop()
        dtStartExport.Enabled = False
        If Not bQmCheck Then
            If Not dfCases.Text = "0" Then
                If bStartExport Then
                    MessageBox.Show(oLanguage.CT("Datenübertragung gesperrt! Bitte beheben Sie zuerst die in der Qualitäts-Vorkontrolle angezeigten Datumsfehler!"), oLanguage.CT("Datenübertragung"), MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                End If
            End If
        Else
            If bStartExport Then
                Call StartExport()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the tutorial address in the default program through the shell. This button is hidden
    ''' when the NORVIVEX option is on.
    ''' </summary>
    Private Sub pbVideotutorial_Click(sender As Object, e As EventArgs) Handles pbVideotutorial.Click

        Using oProcess As New Process()
            ' Feed the process object with the needed data
            oProcess.StartInfo.UseShellExecute = True  'Dateityp wird dann durch Windows ermittelt
            oProcess.StartInfo.FileName = "http://tutorial.example/video/cynedex_datenuebertragung.mp4"
            oProcess.Start()
        End Using

    End Sub

    ''' <summary>
    ''' Cell tooltips are shown only while the logbook grid has focus.
    ''' </summary>
    Private Sub tblLog_GotFocus(sender As Object, e As EventArgs) Handles tblLog.GotFocus
        tblLog.ShowCellToolTips = True
    End Sub

    Private Sub tblLog_LostFocus(sender As Object, e As EventArgs) Handles tblLog.LostFocus
        tblLog.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' Frees the language helper the form created, since nothing else disposes it.
    ''' </summary>
    Private Sub WadExport_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed

        If oLanguage IsNot Nothing Then
            oLanguage.Dispose()
        End If

    End Sub

End Class
