' A form for working with a report database: it sets a date range, rebuilds the database in the
' background, and opens report lists or statistics for that range. The constructor stores the
' connection and options. Load reads the language and NORVIVEX options and, for a non-local SQL
' Server, points tConnectionReport at one of two report database names. Load then asks a
' WadReportsBase for the last refresh info and the oldest and newest data dates, which bound both
' date pickers and decide which range shortcut buttons are enabled. Refresh runs
' CreateReportsDatabase and CopyData on a BackgroundWorker, whose status events are marshalled
' back to the UI thread; completion repeats the Load reads. The bStart flag keeps the pickers'
' ValueChanged handlers from coupling their bounds until Load has finished.
Option Strict On
Imports Controls1
Public Class WadReports

#Region "Property and Constructor "

    ''' <summary>
    ''' Translates texts and applies the control style; it is disposed in WadReports_Disposed.
    ''' </summary>
    Private oLanguage As New Language

    ''' <summary>
    ''' Connection used for the refresh, the report lists, the statistics dialog and the screenshot
    ''' folder.
    ''' </summary>
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Connection used to read report info and date bounds; Load may change its sDatabase before
    ''' the first read.
    ''' </summary>
    Private tConnectionReport As DB_Connection

    ''' <summary>
    ''' Starts as an empty dictionary, so the ContainsKey checks in Load still work when the
    ''' constructor gets Nothing. The keys read are Style, language, NORVIVEX, Home, Ende and
    ''' TabReturn.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)

    ''' <summary>
    ''' Taken from the "language" option, or "2001" when that key is absent; it is passed to every
    ''' WadReportsBase created here.
    ''' </summary>
    Private sLanguageId As String

    ''' <summary>
    ''' Declared WithEvents, so each new instance assigned here is wired to oReports_State and
    ''' oReports_ReportTime automatically. The old instance loses those handlers.
    ''' </summary>
    Private WithEvents oReports As New WadReportsBase

    ''' <summary>
    ''' Set in Load from the NORVIVEX option; it picks the report database name and is passed on to
    ''' WadReportsBase and WadReportsLists.
    ''' </summary>
    Private bNorvivex As Boolean
    Private bExtendedGender As Boolean
    Private bLocalReport As Boolean

    ''' <summary>
    ''' Stays True until the end of Load, so the ValueChanged handlers do not overwrite the bounds
    ''' Load sets explicitly.
    ''' </summary>
    Private bStart As Boolean = True

    ''' <summary>
    ''' Takes only what Load needs later; no database access happens here.
    ''' </summary>
    Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bExtendedGender As Boolean, ByVal bLocalReport As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem Aufruf InitializeComponent() hinzu.
        prbStat.Visible = False
        ' With Nothing the field keeps its empty dictionary, and every option falls back to its
        ' default.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                ' CType throws if the "Style" value is not a Language.ControlStyle, so callers
                ' must store that enum type under this key.
                oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
            End If
            Me.oOptions = oOptions
        End If

        Me.bExtendedGender = bExtendedGender
        Me.bLocalReport = bLocalReport
        ' Sprache setzen
        oLanguage.FormChangeLanguage(Me, "")

        ' Variable für die Datenbankverbindung zuweisen.
        Me.tConnection = tConnection
        ' Both fields get the same argument; Load may then change sDatabase through
        ' tConnectionReport.
        Me.tConnectionReport = tConnection

    End Sub

#End Region

#Region "Form- and ControlEvents"

    ''' <summary>
    ''' Laden des Formulars.
    ''' Initialsierung
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub WadReports_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Holds index 0 = oldest and index 1 = newest data date, as used below.
        Dim oMinMaxDate() As Date

        ' Missing key means the language id "2001" is used.
        If Me.oOptions.ContainsKey("language") Then
            sLanguageId = Me.oOptions.Item("language").ToString
        Else
            sLanguageId = "2001"
        End If

        'Inizialisiere bNorvivex anhand der vorhandenen Optionen
        If Me.oOptions.ContainsKey("NORVIVEX") Then
            bNorvivex = CType(Me.oOptions.Item("NORVIVEX"), Boolean)
        Else
            bNorvivex = False
        End If

        ' Statuszeile löschen
        lbStatus.Text = ""

        ' The report database is chosen by name only for a non-local SQL Server connection;
        ' otherwise the connection is used unchanged.
        If Not bLocalReport Then
            If tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQL_SERVER Then
                'unterscheidung ob Norvivex-Reportdatenbank und Aldatra-Reportdatenbank
                'geht nur bei Sql-Server über verschiedene Datenbankennamen
                If bNorvivex Then
                    Me.tConnectionReport.sDatabase = "WinAlldatNorvivexReport"
                Else
                    Me.tConnectionReport.sDatabase = "WinAlldatAldatraReport"
                End If
            End If
        End If

        ' Itialsierung der Berichtsliste
        oReports = New WadReportsBase(tConnectionReport, sLanguageId, bNorvivex, bLocalReport)
        ' Referenzdaten lesen. Enthält auch Letzten Aktualisierung, Setup-Version
        Dim sReportInfo() As String = oReports.GetReportInfo()
        ' GetReportInfo may return Nothing, in which case the refresh fields keep their designer
        ' text; otherwise entries 0 and 1 are shown as is.
        If sReportInfo IsNot Nothing Then
            ' Datumsübernahme mit Formatierung
            dfRefresh.Text = sReportInfo(0)
            ' Zeitumwandlung von ms in hh:mm:ss:fff
            dfRefreshTime.Text = sReportInfo(1)
        End If
        ' Datumsbereich setzen, max. letztes Jahr
        dtpFrom.Value = DateTime.Now.AddYears(-1)
        ' Default range is the last year up to now, used until real data bounds are known.
        dtpTo.Value = DateTime.Now
        ' Datumsgrenze setzen 
        dtpTo.MinDate = dtpFrom.Value
        ' Cross-links the two pickers once, before bStart is cleared, so From can never be later
        ' than To.
        dtpFrom.MaxDate = dtpTo.Value
        'Minimalen und maximalen Datumswerte für den DTP holen
        oMinMaxDate = oReports.GetMinMaxDate
        ' A Date with Year 1 is the default value, so this test treats either bound left at
        ' default as "no report data". In that case everything is disabled in the Else branch.
        If oMinMaxDate(0).Year > 1 AndAlso _
            oMinMaxDate(1).Year > 1 Then
            dtpFrom.Enabled = True
            dtpTo.Enabled = True
            'Wertübertragung an DTP
            dtpTo.MinDate = oMinMaxDate(0)
            ' Value is set before MaxDate is pinned to it, so the picker's value stays within its
            ' new range.
            dtpTo.Value = oMinMaxDate(1)
            dtpTo.MaxDate = oMinMaxDate(1)
            dtpFrom.MinDate = oMinMaxDate(0)
            ' Replaces the earlier From limit of "now" with the newest data date.
            dtpFrom.MaxDate = oMinMaxDate(1)


            ' Shows at most the last year of data. If the data spans three years, From becomes the
            ' newest date minus one year; if it spans eight months, From becomes the oldest date.
            If (oMinMaxDate(1).AddYears(-1) > oMinMaxDate(0)) Then
                dtpFrom.Value = oMinMaxDate(1).AddYears(-1)
            Else
                dtpFrom.Value = dtpTo.MinDate
            End If

            ' Disables "current month" when the newest data ends before the first of this month.
            ' That date is built as year-MM-01, with FillWithNulls padding the month to two
            ' digits, and converted back to a Date.
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01")) Then
                pbActualMonth.Enabled = False
            End If
            ' AddMonths(-1) also moves the year back in January, so the first of the previous
            ' month is correct across the year boundary.
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.AddMonths(-1).Year.ToString & "-" & FillWithNulls(DateTime.Now.AddMonths(-1).Month.ToString, 2) & "-01")) Then
                pbMonth.Enabled = False
            End If
            ' Disables "current year" when no data reaches the first of January of this year.
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.Year.ToString & "-01-01")) Then
                pbActualYear.Enabled = False
            End If
            ' Disables "previous year" when no data reaches the first of January of last year.
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-01-01")) Then
                pbYear.Enabled = False
            End If
            ' The 5 and 10 year checks compare against now minus whole years, including the time
            ' of day, not against a calendar boundary.
            If dtpTo.MaxDate < DateTime.Now.AddYears(-5) Then
                pb5Years.Enabled = False
            End If
            If dtpTo.MaxDate < DateTime.Now.AddYears(-10) Then
                pb10Years.Enabled = False
            End If
            ' Lists can be opened once data bounds exist.
            pbLists.Enabled = True
        Else
            ' No usable data bounds: no shortcut, no list and no date entry is possible until a
            ' refresh succeeds.
            pbActualMonth.Enabled = False
            pbMonth.Enabled = False
            pbActualYear.Enabled = False
            pbYear.Enabled = False
            pb5Years.Enabled = False
            pb10Years.Enabled = False

            pbLists.Enabled = False
            dtpFrom.Enabled = False
            dtpTo.Enabled = False
        End If


        ' From here on, each change of one picker moves the other picker's bound.
        bStart = False

    End Sub

    ''' <summary>
    ''' Abfangen der globalen Tastenkombinationen
    ''' Enter = Tab
    ''' Ende = speichern oder schließen
    ''' Pos1 = Abbruch oder zurück
    ''' F12 = Screenshot speichern
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <param name="keyData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Handled keys end at Return True, so the form does no further processing for them;
        ' unlisted keys and disabled options go to the base handling.
        Select Case keyData
            Case Keys.F1
                'Hilfe anzeigen
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_WadReports"))
                ' F1 shows the help topic found by GetHelpIndex in the file from GetHelpFile.
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F12
                ' Screenshot machen und speichern
                Using oSaveFileDialog1 As New SaveFileDialog()
                    oSaveFileDialog1.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oSaveFileDialog1.Filter = "PNG (*.png)|*.png"
                    ' Default name is the form title with invalid characters removed, an
                    ' underscore, and the ISO date with its dashes removed, plus .png.
                    oSaveFileDialog1.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    ' Saves to the connection's error log path when one is set, otherwise to
                    ' GetBaseDirectory().
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        oSaveFileDialog1.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oSaveFileDialog1.InitialDirectory = GetBaseDirectory()
                    End If
                    ' The form is drawn before the dialog opens, so the save dialog does not
                    ' appear in the image.
                    Using bmp As New Bitmap(Me.Width, Me.Height)
                        Dim rect As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(bmp, rect)
                        If (oSaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                            bmp.Save(oSaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home 'Abbrechen und oder zurück
                Try
                    ' A missing "Home" key makes Item throw KeyNotFoundException, which the Catch
                    ' turns into normal key handling; Ende and TabReturn below work the same way.
                    If CBool(oOptions.Item("Home")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End ' Abschließen
                Try
                    If CBool(oOptions.Item("Ende")) Then
                        ' Button2 makes "No" the default, so a stray Enter does not close the
                        ' form.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter, Keys.Return ' Enter als Tab
                Try
                    If CBool(oOptions.Item("TabReturn")) Then
                        ' Enter is replaced by a Tab to move focus, and the Enter itself is
                        ' swallowed by Return True.
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData) 'Standardbehandlung
        End Select
        ' Reached by F1, F12 and the option-enabled Home, End and Enter branches.
        Return True

    End Function

    ''' <summary>
    ''' Abbruch oder Beenden der Aktion
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click

        'Abbruchvariable auf true setzen, um wenn nötig den Import abzubrechen
        oReports.CancelImport = True

        ' The flag is set on the current oReports, which during a refresh is the instance the
        ' worker is using, before the form closes.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Statusanzeige
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub oReports_State(ByVal sender As Object, ByVal e As TextEventArgs) Handles oReports.ReportState
        ' The event may come from the worker thread; Invoke re-runs this handler on the UI thread
        ' and waits for it to finish.
        If Me.InvokeRequired Then
            Me.Invoke(New del_ReportState(AddressOf oReports_State), New Object() {sender, e})
            Return
        End If

        ' DoEvents and Refresh repaint the label at once, even while the UI thread is busy.
        lbStatus.Text = e.sText
        Application.DoEvents()
        Me.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Also switched to the UI thread. The refresh date is set to now because this event reports a
    ''' finished refresh time.
    ''' </summary>
    Private Sub oReports_ReportTime(ByVal sender As Object, ByVal e As TextEventArgs) Handles oReports.ReportTime
        If Me.InvokeRequired Then
            Me.Invoke(New del_ReportTime(AddressOf oReports_ReportTime), New Object() {sender, e})
        Else
            dfRefreshTime.Text = e.sText
            dfRefresh.Text = Date2String(DateTime.Now)
            Application.DoEvents()
            Me.Refresh()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' Initialisieren der Datenbank erzeugen der Differenztabellen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRefresh.Click
        ' Lists and Refresh stay disabled until RunWorkerCompleted, so RunWorkerAsync is never
        ' called while the worker is busy.
        pbLists.Enabled = False
        pbRefresh.Enabled = False
        prbStat.Visible = True
        Application.DoEvents()
        ' Uses tConnection, not tConnectionReport, for the build. Assigning the field rewires the
        ' status events and makes pbCancel flag this instance.
        oReports = New WadReportsBase(tConnection, sLanguageId, bNorvivex, bLocalReport)
        ' The instance is passed as the worker argument, and DoWork casts it back to
        ' WadReportsBase.
        bgwRefresh.RunWorkerAsync(oReports)
    End Sub

    ''' <summary>
    ''' Reporte Liste aufrufen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbLists_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLists.Click
        ' The current picker values are the report range; Using disposes the dialog after it
        ' closes.
        Using bericht As New WadReportsLists(tConnection, oOptions, dtpFrom.Value, dtpTo.Value, bExtendedGender, bLocalReport, bNorvivex)
            bericht.StartPosition = FormStartPosition.Manual
            ' Manual StartPosition is needed for this fixed Location to take effect.
            bericht.Location = New Point(25, 35)
            bericht.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' aktueller Monat bis heute
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbActualMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbActualMonth.Click
        ' From becomes the first of this month, or MinDate if the data starts later; To becomes
        ' the newest data date. dtpFrom.MaxDate follows dtpTo.Value, so setting From first can
        ' throw ArgumentOutOfRangeException; the Catch then sets To first, which raises that
        ' limit, and sets From again.
        Try
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
            dtpTo.Value = dtpTo.MaxDate
        Catch
            dtpTo.Value = dtpTo.MaxDate
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
        End Try
    End Sub

    ''' <summary>
    ''' aktueller und letzter Monat
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMonth.Click
        ' Selects the whole previous month, clamped to the data bounds. For a current month of
        ' March, From is the first of February and To is the day before the first of March.
        Try
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.AddMonths(-1).Year.ToString & "-" & FillWithNulls(DateTime.Now.AddMonths(-1).Month.ToString, 2) & "-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.AddMonths(-1).Year.ToString & "-" & FillWithNulls(DateTime.Now.AddMonths(-1).Month.ToString, 2) & "-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If

            ' The day before the first of this month is the last day of the previous month,
            ' whatever its length.
            If dtpTo.MaxDate >= (String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01"))).AddDays(-1) Then
                dtpTo.Value = (String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01"))).AddDays(-1)
            Else
                dtpTo.Value = dtpTo.MaxDate
            End If
        Catch
            ' Same values with To set first, for when setting From raised an out-of-range error.
            If dtpTo.MaxDate >= (String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01"))).AddDays(-1) Then
                dtpTo.Value = (String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01"))).AddDays(-1)
            Else
                dtpTo.Value = dtpTo.MaxDate
            End If
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.AddMonths(-1).Year.ToString & "-" & FillWithNulls(DateTime.Now.AddMonths(-1).Month.ToString, 2) & "-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.AddMonths(-1).Year.ToString & "-" & FillWithNulls(DateTime.Now.AddMonths(-1).Month.ToString, 2) & "-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Aktuelles Jahr bis heute
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbActualYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbActualYear.Click
        ' From the first of January of this year, or the oldest data date, up to the newest data
        ' date; the Catch retries with To first.
        Try
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.Year.ToString & "-01-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.Year.ToString & "-01-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
            dtpTo.Value = dtpTo.MaxDate
        Catch
            dtpTo.Value = dtpTo.MaxDate
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.Year.ToString & "-01-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.Year.ToString & "-01-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Vorheriges Jahr
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbYear.Click
        ' Selects the full previous calendar year from the first of January to the 31st of
        ' December, with each end clamped to the data bounds.
        Try
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-01-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-01-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
            If dtpTo.MaxDate >= String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-12-31")) Then
                dtpTo.Value = String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-12-31"))
            Else
                dtpTo.Value = dtpTo.MaxDate
            End If
        Catch
            ' Same values with To set first, for when From exceeded its current maximum.
            If dtpTo.MaxDate >= String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-12-31")) Then
                dtpTo.Value = String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-12-31"))
            Else
                dtpTo.Value = dtpTo.MaxDate
            End If
            If dtpFrom.MinDate <= String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-01-01")) Then
                dtpFrom.Value = String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-01-01"))
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
        End Try
    End Sub

    ''' <summary>
    ''' letzten fünf Jahre bis heute
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pb5Years_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb5Years.Click
        ' From is exactly five years before now, including the time of day, unless the data starts
        ' later.
        Try
            If dtpFrom.MinDate <= DateTime.Now.AddYears(-5) Then
                dtpFrom.Value = DateTime.Now.AddYears(-5)
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
            dtpTo.Value = dtpTo.MaxDate
        Catch
            dtpTo.Value = dtpTo.MaxDate
            If dtpFrom.MinDate <= DateTime.Now.AddYears(-5) Then
                dtpFrom.Value = DateTime.Now.AddYears(-5)
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
        End Try
    End Sub

    ''' <summary>
    ''' letzten zehn Jahre bis heute
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pb10Years_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb10Years.Click
        ' Same as the five year range, with ten years.
        Try
            If dtpFrom.MinDate <= DateTime.Now.AddYears(-10) Then
                dtpFrom.Value = DateTime.Now.AddYears(-10)
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
            dtpTo.Value = dtpTo.MaxDate
        Catch
            dtpTo.Value = dtpTo.MaxDate
            If dtpFrom.MinDate <= DateTime.Now.AddYears(-10) Then
                dtpFrom.Value = DateTime.Now.AddYears(-10)
            Else
                dtpFrom.Value = dtpFrom.MinDate
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Datumsbereich von zu Startdatum für Berichte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        ' Keeps To from being set earlier than From once Load is done.
        If Not bStart Then
            dtpTo.MinDate = dtpFrom.Value
        End If
    End Sub

    ''' <summary>
    ''' Datumsbereich bis zu Stoppdatum für Berichte
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        ' Keeps From from being set later than To once Load is done.
        If Not bStart Then
            dtpFrom.MaxDate = dtpTo.Value
        End If
    End Sub

    ''' <summary>
    ''' Datenbank erzeugen und Daten dort hinein kopieren
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub bgwRefresh_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgwRefresh.DoWork
        ' Reportdatenbank anlegen
        CType(e.Argument, WadReportsBase).CreateReportsDatabase()
        ' Daten kopieren
        CType(e.Argument, WadReportsBase).CopyData()

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the worker ends. An exception from DoWork arrives as e.Error and
    ''' is shown in the status line and a message box, but the bounds are still reloaded.
    ''' </summary>
    Private Sub bgwRefresh_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwRefresh.RunWorkerCompleted
        pbRefresh.Enabled = True
        prbStat.Visible = False
        If e.Error IsNot Nothing Then
            lbStatus.Text = e.Error.Message
            MessageBox.Show(e.Error.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        pbLists.Enabled = True

        ' Reads through tConnectionReport again, so the info shown comes from the report database
        ' just built.
        oReports = New WadReportsBase(tConnectionReport, sLanguageId, bNorvivex, bLocalReport)
        ' Referenzdaten lesen. Enthält auch Letzten Aktualisierung, Setup-Version
        Dim sReportInfo() As String = oReports.GetReportInfo()
        If sReportInfo IsNot Nothing Then
            ' Datumsübernahme mit Formatierung
            dfRefresh.Text = sReportInfo(0)
            ' Zeitumwandlung von ms in hh:mm:ss:fff
            dfRefreshTime.Text = sReportInfo(1)
        End If
        ' Resets the upper bound before the new data bounds are applied.
        dtpTo.MaxDate = DateTime.Now
        Dim oMinMaxDate() As Date = oReports.GetMinMaxDate
        ' Same "no data" test as in Load, with Year 1 meaning a default date.
        If oMinMaxDate(0).Year > 1 AndAlso _
            oMinMaxDate(1).Year > 1 Then
            dtpFrom.Enabled = True
            dtpTo.Enabled = True
            'Wertübertragung an DTP
            dtpTo.MinDate = oMinMaxDate(0)
            dtpTo.MaxDate = oMinMaxDate(1)
            dtpTo.Value = oMinMaxDate(1)
            dtpFrom.MinDate = oMinMaxDate(0)


            ' Same rule as in Load: show at most the last year before the newest data date.
            If (oMinMaxDate(1).AddYears(-1) > oMinMaxDate(0)) Then
                dtpFrom.Value = oMinMaxDate(1).AddYears(-1)
            Else
                dtpFrom.Value = dtpTo.MinDate
            End If

            ' Unlike Load, each button is enabled again when its range is reachable, because an
            ' earlier run may have disabled it.
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.Year.ToString & "-" & FillWithNulls(DateTime.Now.Month.ToString, 2) & "-01")) Then
                pbActualMonth.Enabled = False
            Else
                pbActualMonth.Enabled = True
            End If
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.AddMonths(-1).Year.ToString & "-" & FillWithNulls(DateTime.Now.AddMonths(-1).Month.ToString, 2) & "-01")) Then
                pbMonth.Enabled = False
            Else
                pbMonth.Enabled = True
            End If
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.Year.ToString & "-01-01")) Then
                pbActualYear.Enabled = False
            Else
                pbActualYear.Enabled = True
            End If
            If dtpTo.MaxDate < String2Date(ISODate2String(DateTime.Now.AddYears(-1).Year.ToString & "-01-01")) Then
                pbYear.Enabled = False
            Else
                pbYear.Enabled = True
            End If
            If dtpTo.MaxDate < DateTime.Now.AddYears(-5) Then
                pb5Years.Enabled = False
            Else
                pb5Years.Enabled = True
            End If
            If dtpTo.MaxDate < DateTime.Now.AddYears(-10) Then
                pb10Years.Enabled = False
            Else
                pb10Years.Enabled = True
            End If
            pbLists.Enabled = True
        Else
            ' No usable bounds after the refresh: date entry and all range actions stay off.
            pbActualMonth.Enabled = False
            pbMonth.Enabled = False
            pbActualYear.Enabled = False
            pbYear.Enabled = False
            pb5Years.Enabled = False
            pb10Years.Enabled = False

            pbLists.Enabled = False
            dtpFrom.Enabled = False
            dtpTo.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Releases the language helper created with the form.
    ''' </summary>
    Private Sub WadReports_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then
            oLanguage.Dispose()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Opens the statistics dialog modally with the main connection and options, and disposes it
    ''' afterwards.
    ''' </summary>
    Private Sub pbStatistic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbStatistic.Click
        Using oStatistic As New WadStatistic(Me.tConnection, Me.oOptions)
            oStatistic.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Any change of the refresh time text, from Load, the ReportTime event or completion, hides
    ''' the progress bar.
    ''' </summary>
    Private Sub dfRefreshTime_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dfRefreshTime.TextChanged
        prbStat.Visible = False
    End Sub

    ''' <summary>
    ''' Signatures match the two event handlers so Invoke can call them back on the UI thread.
    ''' </summary>
    Private Delegate Sub del_ReportState(ByVal sender As Object, ByVal e As TextEventArgs)
    Private Delegate Sub del_ReportTime(ByVal sender As Object, ByVal e As TextEventArgs)

End Class
