' A fixed-size form that counts patients and cases in the database and lists case counts per test
' category. The Load handler starts bgwStart, which runs a series of count queries off the UI
' thread. Each result is sent back as a key and value pair that ProgressChanged writes into the
' matching text box. When the worker finishes, RunWorkerCompleted runs one grouped query on the UI
' thread and binds it to the grid. bNorvivex picks the case table for both stages. Double-clicking
' the grid exports it as HTML, and F12 saves a screenshot of the form.
Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports System.IO

Public Class WadStatistic

#Region "Private Structures"
    ''' <summary>
    ''' Carries one statistic through ReportProgress: sText is the key that ProgressChanged matches,
    ''' and sValue is the count already turned into text. Because it is a structure, passing it as
    ''' UserState boxes a copy. DoWork can therefore reuse one variable for every query without
    ''' changing values that were reported earlier.
    ''' </summary>
    Private Structure COPY_RESULT
        Public sText As String
        Public sValue As String
    End Structure
#End Region '################################################################################################Private Structures
#Region "Private Fields"
    Private oLanguage As New Language
    Private tConnection As New DB_Connection
    ''' <summary>
    ''' Selects tblCaseNorvivex instead of tblCaseALDATRA in both the count queries and the grid
    ''' query. It is False unless the NORVIVEX option says otherwise.
    ''' </summary>
    Private bNorvivex As Boolean = False
    ''' <summary>
    ''' Kept as text taken from the options. RunWorkerCompleted parses it before putting it into SQL
    ''' and uses 2001 when it is not an integer.
    ''' </summary>
    Private sLanguageId As String = "2001"
    ''' <summary>
    ''' Set only when an options dictionary is passed. With Nothing it keeps the default Color
    ''' value, and the grid's alternating rows get that.
    ''' </summary>
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Starts as an empty dictionary and is replaced only by a non-Nothing argument. ProcessCmdKey
    ''' reads the Home, Ende and TabReturn keys from it, and a missing key is caught there.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Created in RunWorkerCompleted and kept for the form's life. The grid is bound to its first
    ''' table and the double-click export writes from it. The Disposed handler releases it.
    ''' </summary>
    Private dbDataTable As Database
#End Region '#############################################################################################Private Fields
#Region "Constructors"
    ''' <summary>
    ''' Without a connection argument, tConnection stays the instance made by the field initializer.
    ''' Load then starts the worker only if that instance names a database or data source.
    ''' </summary>
    Public Sub New(ByVal oOptions As Dictionary(Of String, Object))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        If oOptions IsNot Nothing Then
            ' CType needs the stored value to convert to Language.ControlStyle, otherwise the
            ' constructor throws.
            If oOptions.ContainsKey("Style") Then oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
            If oOptions.ContainsKey("NORVIVEX") Then
                bNorvivex = CBool(oOptions("NORVIVEX"))
            Else
                bNorvivex = False
            End If
            If oOptions.ContainsKey("language") Then
                sLanguageId = oOptions("language").ToString
            Else
                sLanguageId = "2001"
            End If
            If oOptions.ContainsKey("AlternatingRowsColor") Then
                ' The option is read as one packed ARGB integer, so its alpha byte sets the
                ' opacity.
                oAlternatingRowsColor = Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
            Else
                oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
            End If
            Me.oOptions = oOptions
        End If
        ' Runs after InitializeComponent, when the designer's controls already exist on the form.
        oLanguage.FormChangeLanguage(Me, "")
        ' Equal minimum and maximum sizes lock the form to its designer size. With both boxes
        ' turned off, it can be neither resized nor maximized or minimized.
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
        Me.MaximizeBox = False
        Me.MinimizeBox = False
    End Sub
    ''' <summary>
    ''' Handles the options exactly as the other constructor does and then replaces the default
    ''' connection with the caller's one.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
            If oOptions.ContainsKey("NORVIVEX") Then
                bNorvivex = CBool(oOptions("NORVIVEX"))
            Else
                bNorvivex = False
            End If
            If oOptions.ContainsKey("language") Then
                sLanguageId = oOptions("language").ToString
            Else
                sLanguageId = "2001"
            End If
            If oOptions.ContainsKey("AlternatingRowsColor") Then
                oAlternatingRowsColor = Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
            Else
                oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
            End If
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")
        Me.tConnection = tConnection
        Me.MinimumSize = Me.Size
        Me.MaximumSize = Me.Size
        Me.MaximizeBox = False
        Me.MinimizeBox = False
    End Sub
#End Region '##################################################################################################Constructors
#Region "Private Events"
    ''' <summary>
    ''' If the connection names neither a database nor a data source, the worker never starts. The
    ''' progress bar then stays visible, the fields keep their designer text and the grid stays
    ''' empty.
    ''' </summary>
    Private Sub WadStatistic_Load(sender As Object, e As EventArgs) Handles Me.Load
        prbStat.Visible = True
        If Not String.IsNullOrEmpty(tConnection.sDatabase) OrElse Not String.IsNullOrEmpty(tConnection.sDataSource) Then
            bgwStart.RunWorkerAsync()
        End If
    End Sub
#End Region '###############################################################################################Private Events
#Region "Private Methods"
    ''' <summary>
    ''' Runs on a worker thread, so it never touches controls; each count goes out through
    ''' ReportProgress, which needs WorkerReportsProgress enabled on bgwStart. All queries share one
    ''' Database object that Using disposes, even on an exception. Any exception ends the run and
    ''' reaches RunWorkerCompleted as e.Error, so later counts are not sent.
    ''' </summary>
    Private Sub bgwStart_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwStart.DoWork
        Dim result As New COPY_RESULT
        ' Filled by GetDataRow and reused for every query. It is only read after a check that the
        ' query returned a row.
        Dim sData As String() = Nothing
        Using db As Database = New Database(tConnection, "tblCaseALDATRA")
            ' The count here is the number of DISTINCT rows, not a COUNT result. For ipatid values
            ' 5, 5 and 7 it yields two rows and reports "2".
            db.SqlDataSet("SELECT DISTINCT ipatid from tblPatient ")
            result.sText = "dfPatient"
            result.sValue = db.DataRowCount.ToString
            bgwStart.ReportProgress(0, result)
            ' Clears the result before the next query so that DataRowCount and GetDataRow see only
            ' that query's rows.
            db.ClearDataSet()
            ' Patient totals always come from tblPatient. Everything after this depends on
            ' bNorvivex choosing tblCaseNorvivex or tblCaseALDATRA.
            If bNorvivex Then
                db.SqlDataSet("SELECT DISTINCT ipatid from tblCaseNorvivex ")
                result.sText = "dfPatientWithCases"
                result.sValue = db.DataRowCount.ToString
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                ' An aggregate COUNT returns a single row, so sData(0) holds the total. The "0"
                ' branch covers a query that returns no row.
                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseNorvivex ")
                result.sText = "dfCases"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                ' Here a NULL TYP counts toward type 4, so type 1 plus type 4 equals all cases.
                ' The ALDATRA branch below uses only <> 1, and there rows with a NULL TYP fall
                ' into neither count.
                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseNorvivex WHERE [TYP] <> 1 OR [TYP] IS NULL")
                result.sText = "dfCases4"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseNorvivex WHERE [TYP] = 1 ")
                result.sText = "dfCases1"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                ' HAVING keeps one row per patient with two or more cases, so the row count is the
                ' number of such patients. With patient A at three cases and B at one, the result
                ' is 1.
                db.SqlDataSet("SELECT ipatid FROM tblCaseNorvivex GROUP BY ipatid HAVING Count (ipatid) > 1 ")
                result.sText = "dfPatientMoreCases"
                result.sValue = db.DataRowCount.ToString
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                ' Sorting by count in descending order puts the largest count in the first row.
                ' Column 1 is that count, not the ipatid. A tie changes which patient comes first
                ' but not the value reported.
                db.SqlDataSet("SELECT ipatid, Count(ipatid) FROM tblCaseNorvivex GROUP BY ipatid ORDER BY Count (ipatid) DESC ")
                result.sText = "dfPatientMostCases"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(1)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                ' Counts cases whose fallid appears in tblReading at least once. The next query
                ' counts those whose fallid does not appear there.
                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseNorvivex WHERE fallid IN (SELECT DISTINCT fallid FROM tblReading) ")
                result.sText = "dfCasesReadings"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseNorvivex WHERE fallid NOT IN (SELECT DISTINCT fallid FROM tblReading) ")
                result.sText = "dfCasesWithoutReadings"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                ' The LEFT JOIN with IS NULL keeps only patients with no row in the case table,
                ' and the count is over those tblPatient rows.
                db.SqlDataSet("SELECT Count(tblPatient.ipatid) FROM tblPatient LEFT JOIN tblCaseNorvivex ON (tblPatient.ipatid = tblCaseNorvivex.ipatid) WHERE tblCaseNorvivex.ipatid  IS NULL ")
                result.sText = "dfPatientWithoutCases"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

            Else
                ' Reports the same keys in the same order as the branch above, so ProgressChanged
                ' needs no knowledge of which table was used.
                db.SqlDataSet("SELECT DISTINCT ipatid from tblCaseALDATRA ")
                result.sText = "dfPatientWithCases"
                result.sValue = db.DataRowCount.ToString
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseALDATRA ")
                result.sText = "dfCases"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseALDATRA WHERE [TYP] <> 1 ")
                result.sText = "dfCases4"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseALDATRA WHERE [TYP] = 1 ")
                result.sText = "dfCases1"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT ipatid FROM tblCaseALDATRA GROUP BY ipatid HAVING Count (ipatid) > 1 ")
                result.sText = "dfPatientMoreCases"
                result.sValue = db.DataRowCount.ToString
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT ipatid, Count(ipatid) FROM tblCaseALDATRA GROUP BY ipatid ORDER BY Count (ipatid) DESC ")
                result.sText = "dfPatientMostCases"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(1)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT COUNT(fallid) FROM tblCaseALDATRA WHERE fallid IN (SELECT DISTINCT fallid FROM tblReading) ")
                result.sText = "dfCasesReadings"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT Count(fallid) FROM tblCaseALDATRA WHERE fallid NOT IN (SELECT DISTINCT fallid FROM tblReading) ")
                result.sText = "dfCasesWithoutReadings"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()

                db.SqlDataSet("SELECT Count(tblPatient.ipatid) FROM tblPatient LEFT JOIN tblCaseALDATRA ON (tblPatient.ipatid = tblCaseALDATRA.ipatid) WHERE tblCaseALDATRA.ipatid IS NULL ")
                result.sText = "dfPatientWithoutCases"
                db.GetDataRow(sData, 0)
                If db.DataRowCount > 0 Then
                    result.sValue = sData(0)
                Else
                    result.sValue = "0"
                End If
                bgwStart.ReportProgress(0, result)
                db.ClearDataSet()
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and routes each value to the text box whose name equals the key. A key
    ''' with no Case is dropped, so a new statistic needs both a key in DoWork and a Case here.
    ''' </summary>
    Private Sub bgwStart_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bgwStart.ProgressChanged
        ' DirectCast unboxes the copy made in DoWork. Any other UserState type would throw here.
        Dim cCopyResult As COPY_RESULT = DirectCast(e.UserState, COPY_RESULT)
        Select Case cCopyResult.sText
            Case "dfPatient"
                dfPatient.Text = cCopyResult.sValue

            Case "dfPatientWithCases"
                dfPatientWithCases.Text = cCopyResult.sValue

            Case "dfCases"
                dfCases.Text = cCopyResult.sValue

            Case "dfCases4"
                dfCases4.Text = cCopyResult.sValue

            Case "dfCases1"
                dfCases1.Text = cCopyResult.sValue

            Case "dfPatientMoreCases"
                dfPatientMoreCases.Text = cCopyResult.sValue

            Case "dfPatientMostCases"
                dfPatientMostCases.Text = cCopyResult.sValue

            Case "dfCasesReadings"
                dfCasesReadings.Text = cCopyResult.sValue

            Case "dfCasesWithoutReadings"
                dfCasesWithoutReadings.Text = cCopyResult.sValue

            Case "dfPatientWithoutCases"
                dfPatientWithoutCases.Text = cCopyResult.sValue

            Case Else
                'nothing
        End Select
    End Sub
    ''' <summary>
    ''' On error it hides the bar, shows the message and leaves the grid unbound. Otherwise the
    ''' grouped query runs synchronously on the UI thread, and the bar stays visible until binding
    ''' is finished.
    ''' </summary>
    Private Sub bgwStart_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwStart.RunWorkerCompleted
        If e.Error IsNot Nothing Then
            prbStat.Visible = False
            MessageBox.Show(e.Error.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        dbDataTable = New Database(tConnection, "tblCaseALDATRA")
        Dim sql As String
        If bNorvivex Then
            ' The nested parentheses chain three LEFT JOINs, each joined onto the previous result:
            ' case, then patch test, then block, then test category.
            sql = "SELECT tblTestartCat.testart, tblTestartCat.testart_def, COUNT(1) FROM (((tblCaseNORVIVEX  "
            sql &= "LEFT JOIN tblPatchTest ON (tblCaseNORVIVEX.fallid = tblPatchTest.fallid)) "
        Else
            sql = "SELECT tblTestartCat.testart, tblTestartCat.testart_def, COUNT(1) FROM (((tblCaseALDATRA  "
            sql &= "LEFT JOIN tblPatchTest ON (tblCaseALDATRA.fallid = tblPatchTest.fallid)) "
        End If
        sql &= "LEFT JOIN tblBlock ON (tblPatchTest.blockid = tblBlock.blockid)) "
        sql &= "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid)) "
        Dim iLanguageId As Integer
        ' Only an integer reaches the SQL text. A non-numeric option such as "abc" falls back to
        ' 2001.
        If Not Integer.TryParse(sLanguageId, iLanguageId) Then iLanguageId = 2001
        ' Rows whose category has no match carry a NULL langid and fail this filter, so only cases
        ' that reach a category in the chosen language are counted. COUNT(1) counts joined rows: a
        ' case with three patch tests in the same category adds 3 to that category.
        sql &= "WHERE langid = " & iLanguageId.ToString & " GROUP BY tblTestartCat.testart, tblTestartCat.testart_def ORDER BY tblTestartCat.testart, tblTestartCat.testart_def"
        dbDataTable.SqlDataSet(sql)

        ' Column indexes follow the SELECT order, which is category, definition and count. The
        ' definition column takes the remaining width and the other two size to their content.
        tblTyp1.DataSource = dbDataTable.GetDataSet.Tables(0)
        tblTyp1.Columns(2).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        tblTyp1.Columns(1).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        tblTyp1.Columns(0).AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        tblTyp1.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
        prbStat.Visible = False
    End Sub

    Private Sub tblTyp1_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblTyp1.CellDoubleClick
        Try
            ' Exports the whole table whatever cell was clicked. A False return is turned into an
            ' IOException carrying GetLastError, which the Catch below shows.
            If Not dbDataTable.WriteHTMLData(Path.Combine(Directorys.GetBaseDirectory, "CyneDex.html"), True) Then Throw New IOException(dbDataTable.GetLastError)
            ' Calls DoEvents 101 times, once for each value of iZ from 1 to 101, so that pending
            ' UI messages are handled before the file is opened.
            Dim iZ As Integer = 0
            Do
                Application.DoEvents()
                iZ = iZ + 1
            Loop Until iZ > 100

            Dim sResultFile As String = Path.Combine(Directorys.GetBaseDirectory, "CyneDex.html")
            ' An empty or whitespace result shows a message naming the file extension. Otherwise
            ' the shell opens the HTML file with its associated program.
            Dim sCmd As String = Functions.CreateOpenString(sResultFile, -1)
            If String.IsNullOrWhiteSpace(sCmd) Then
                MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & Files.GetFileExtension(sResultFile) & oLanguage.CT("-Dateien installiert!"), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Using p As Process = New Process
                    ' Shell execution lets a document rather than an executable be started by file
                    ' association. Disposing the Process object does not close the program it
                    ' started.
                    p.StartInfo.UseShellExecute = True
                    p.StartInfo.FileName = sResultFile
                    p.Start()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Sees keys before the focused control does. Returning True marks a key as handled, and other
    ''' keys are passed on to the base class unchanged.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case (keyData)
            Case Keys.F12
                Using sFileDialog As New SaveFileDialog
                    sFileDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    sFileDialog.Filter = "PNG (*.png)|*.png"
                    ' The default name is the form title with characters invalid in file names
                    ' removed, followed by the current ISO date with its hyphens removed.
                    sFileDialog.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    ' Prefers the connection's error log folder as the start folder and falls back
                    ' to the base directory.
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        sFileDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        sFileDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If
                    ' The form is drawn to the bitmap before the dialog opens, so the dialog
                    ' itself is not captured.
                    Using sourceBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim r As Rectangle = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(sourceBitmap, r)
                        If sFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            sourceBitmap.Save(sFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
                Exit Select

            Case Keys.Home
                Try   '### zurück zum start
                    ' A missing key or a value CBool cannot convert throws, and the bare Catch
                    ' then passes Home on to the base class.
                    If CBool(oOptions("Home")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try   '### beendet das Programm
                    ' Ende follows the same rule as Home: True closes the form, and anything else
                    ' passes End on.
                    If CBool(oOptions("Ende")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Enter
                Try
                    If CBool(oOptions("TabReturn")) Then
                        ' With TabReturn set, Enter moves focus to the next control as Tab would.
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        ' Reached after F12 and after a Home, End or Enter action has run, so those keys do not
        ' also reach the control.
        Return True
    End Function
    Private Sub pbCancel_Click(sender As System.Object, e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Cell tooltips are on only while the grid has focus and are turned off again when it loses
    ''' focus.
    ''' </summary>
    Private Sub tblTyp1_GotFocus(sender As Object, e As EventArgs) Handles tblTyp1.GotFocus
        tblTyp1.ShowCellToolTips = True
    End Sub
    Private Sub tblTyp1_LostFocus(sender As Object, e As EventArgs) Handles tblTyp1.LostFocus
        tblTyp1.ShowCellToolTips = False
    End Sub
    ''' <summary>
    ''' The worker's Database is already released by its Using block. This handler releases the
    ''' grid's Database, if it was ever created, and the language helper, but not tConnection.
    ''' </summary>
    Private Sub WadStatistic_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If dbDataTable IsNot Nothing Then dbDataTable.Dispose()
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub
#End Region '################################################################################################Private Methods
End Class
