''' <summary>
''' Lets the user search test substances recorded against patient blocks and shows case, patient,
''' block number and substance in a grid that can be printed, opened as HTML or saved as a
''' screenshot. A search click, or an outside call to Search, normalises the pattern in
''' PopulateSubstance, which packs the inputs into a DataStructure and starts bgwData. DoWork builds
''' and runs the SQL on the worker thread and returns a DataTable, and RunWorkerCompleted binds it
''' to tblBlock, sets the headers and writes the elapsed time and row count. dbBlock is created by
''' each DoWork run and reused by the double-click HTML export, so that export depends on an earlier
''' search. Entries in the caller's options dictionary control style, case table choice, key
''' handling, row colour and print settings.
''' </summary>
Public Class WadTestSubstancePatient
    Private oLanguage As Language = New Language

    ''' <summary>
    ''' Starts as an empty dictionary and is replaced only when the caller passes one, so the
    ''' ContainsKey lookups in Search and Print never run against Nothing.
    ''' </summary>
    Private oOptions As Dictionary(Of String, Object) = New Dictionary(Of String, Object)
    Private tConnection As DB_Connection
    Private sLanguageId As String = "2001"
    Private oAlternatingRowsColor As Drawing.Color
    Private sActualPatient As String
    ''' <summary>
    ''' Chooses which case table both queries start from and which one patients are joined through.
    ''' </summary>
    Private bNorvivex As Boolean
    ''' <summary>
    ''' Started in Search and stopped in RunWorkerCompleted on both the error and success paths, so
    ''' the reported time covers the background query plus grid binding.
    ''' </summary>
    Private oTimer As xxlTimer = New xxlTimer
    Private bActualStore As Boolean = True
    Private sSearchStore As String = ""
    Private bPatientBlock As Boolean = False
    Private bSearch As Boolean = False
    Private bBlockSubstance As Boolean = False
    ''' <summary>
    ''' Reassigned on the worker thread by every DoWork run; the double-click export writes whatever
    ''' result set the last run loaded.
    ''' </summary>
    Private dbBlock As Database
    Private dicConcentration As Dictionary(Of String, String) = New Dictionary(Of String, String)
    Private bFirst As Boolean = True

    ''' <summary>
    ''' Passed unchanged to DocumentPrinting; nothing shown here sets it to anything but 0.
    ''' </summary>
    Private nStyle As Int32 = 0


    ''' <summary>
    ''' Snapshot of the search inputs handed to the worker through e.Argument, so DoWork reads its
    ''' pattern and patient filter from this copy rather than from the form's controls.
    ''' </summary>
    Private Structure DataStructure
        Dim tConnection As DB_Connection
        Dim bNorvivex As Boolean
        Dim sSearch As String
        Dim bActualPatient As Boolean
        Dim bPeS As Boolean
        Dim sActualPatient As String
        Dim sWhereFilter As String
    End Structure


    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sActualPatient As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Initialisierungen nach dem Aufruf InitializeComponent() hinzufügen.
        If oOptions IsNot Nothing Then
            ' Style is given to oLanguage before FormChangeLanguage runs on the form a few lines
            ' below.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
            End If

            If oOptions.ContainsKey("NORVIVEX") Then
                bNorvivex = oOptions("NORVIVEX")
            Else
                bNorvivex = False
            End If
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.sActualPatient = sActualPatient
        ' "-1" or a blank id means there is no current patient, so the checkbox stays disabled and
        ' the ipatid condition can never be added to the query from it.
        If sActualPatient = "-1" OrElse String.IsNullOrWhiteSpace(sActualPatient) Then
            cbActual.Enabled = False
        End If

        ' Status labels and the progress bar stay hidden until the first search starts.
        lbStatus.Text = ""
        lbStatus2.Text = ""
        lbStatus3.Text = ""
        prbStat.Visible = False
    End Sub

    ''' <summary>
    ''' Save and Cancel both only close the form; nothing is written back.
    ''' </summary>
    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub


    Private Overloads Sub pbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrint.Click
        Print()
    End Sub

    Private Overloads Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        Search(dfSearch.Text)
    End Sub

    Private Sub pbDeleteSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteSearch.Click
        dfSearch.Text = ""
        Search("")
    End Sub

    ''' <summary>
    ''' Returning True marks the key as handled; keys this form does not act on, or whose option is
    ''' switched off, fall through to the base handling.
    ''' </summary>
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_testsubstanzlisteFilter"))
                hpHelp.HelpNamespace = GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
                Exit Select
            Case Keys.F12
                Using oSaveFileDialog As SaveFileDialog = New SaveFileDialog
                    oSaveFileDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oSaveFileDialog.Filter = "PNG (*.png)|*.png"
                    ' The suggested name is the form caption with invalid file-name characters
                    ' removed, an underscore, then the ISO date with its dashes stripped.
                    oSaveFileDialog.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                        oSaveFileDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oSaveFileDialog.InitialDirectory = GetBaseDirectory()
                    End If
                    ' The form is drawn into the bitmap before the dialog opens, so the dialog
                    ' itself never appears in the saved image.
                    Using tBitmap As Bitmap = New Bitmap(Me.Width, Me.Height)
                        Dim tRectangle As Rectangle = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(tBitmap, tRectangle)
                        If oSaveFileDialog.ShowDialog = DialogResult.OK Then
                            tBitmap.Save(oSaveFileDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
                Exit Select
            Case Keys.Home
                Try
                    ' A missing "Home" key or a value CBool cannot convert throws, and the catch
                    ' then falls back to the default key handling.
                    If CBool(oOptions("Home")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    If CBool(oOptions("Ende")) Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter, Keys.Return
                Try
                    ' With "TabReturn" set, Enter moves focus to the next control like Tab instead
                    ' of reaching the focused control.
                    If CBool(oOptions("TabReturn")) Then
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
        Return True
    End Function

    Private Sub WadTestSubstancePatient_Disposed(sender As System.Object, e As System.EventArgs) Handles Me.Disposed
        oLanguage?.Dispose()
    End Sub

    Sub Print()
        ' Above 2700 grid rows the user must confirm before the print preview is generated; any
        ' answer other than Yes cancels.
        If tblBlock.RowCount > 2700 Then
            If MessageBox.Show(oLanguage.CT("Die Generierung einer größeren Seitenanzahl dauert einige Zeit. Wollen Sie die Seitengenerierung starten?"), oLanguage.CT("Druckvorschau"), MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> DialogResult.Yes Then
                Exit Sub
            End If
        End If
        Using tDocumentPrinting As DocumentPrinting = New DocumentPrinting(nStyle)
            ' Both lists have seven entries, one per query column, in the same order as the grid.
            tDocumentPrinting.tDocument.sColumnAlignments = "r,l,l,l,r,l,r"
            tDocumentPrinting.tDocument.sColumnWidths = "8,15,15,15,10,50,5"
            tDocumentPrinting.DocumentName = oLanguage.CT("Testsubstanzen")
            ' Preview is on unless the "PreviewPages" option says otherwise.
            If oOptions.ContainsKey("PreviewPages") Then
                tDocumentPrinting.Preview = CBool(oOptions("PreviewPages"))
            Else
                tDocumentPrinting.Preview = True
            End If
            If oOptions.ContainsKey("PrintSimplePageNumber") Then
                If CBool(oOptions("PrintSimplePageNumber")) Then
                    tDocumentPrinting.PrintPageNumber = False
                    tDocumentPrinting.PrintSimplePageNumber = True
                End If
            End If
            tDocumentPrinting.PreviewWindowState = FormWindowState.Maximized
            tDocumentPrinting.BaseFont = New System.Drawing.Font(Me.Font.FontFamily, 8.25F)
            tDocumentPrinting.PrintBorder = False
            tDocumentPrinting.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
            tDocumentPrinting.tDocument.oData = tblBlock
            tDocumentPrinting.tDocument.bHeader = True
            tDocumentPrinting.tDocument.bBorder = True
            tDocumentPrinting.tDocument.oFont = New Drawing.Font("Arial", 8, FontStyle.Regular)
            tDocumentPrinting.tDocument.nMargin = 3
            tDocumentPrinting.AddDocument(tDocumentPrinting.tDocument)
            tDocumentPrinting.Print()
        End Using
    End Sub

    Private Sub tblBlock_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellDoubleClick
        Try
            Dim sLogPath As String
            Dim sHtmlPath As String
            If Not String.IsNullOrEmpty(tConnection.sErrorLogPath) Then
                sLogPath = tConnection.sErrorLogPath
            Else
                sLogPath = GetBaseDirectory()
            End If
            ' Writes the last search result as HTML into the error log folder, or the base
            ' directory when none is set; a failed write is turned into an IOException so the
            ' catch below reports the database's last error.
            If Not dbBlock.WriteHTMLData(IO.Path.Combine(sLogPath, "CyneDex.html"), True) Then Throw New IO.IOException(dbBlock.GetLastError())
            Dim i As Int32 = 0
            ' Pumps the message queue 101 times (i runs from 1 to 101) before the file is opened.
            Do
                Application.DoEvents()
                i += 1
            Loop While i <= 100
            sHtmlPath = IO.Path.Combine(sLogPath, "CyneDex.html")
            ' An empty open string means no program is registered for the extension, so the user
            ' is told and nothing is launched.
            If String.IsNullOrEmpty(CreateOpenString(sHtmlPath, -1)) Then
                System.Windows.Forms.MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & Files.GetFileExtension(sHtmlPath) & oLanguage.CT("-Dateien installiert!"), Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Exit Sub
            End If
            ' UseShellExecute lets the system's registered viewer open the file.
            Using p = New Process()
                p.StartInfo.UseShellExecute = True
                p.StartInfo.FileName = sHtmlPath

                p.Start()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Callable from outside the form; resets the status, starts the timer, refreshes option-driven
    ''' settings and hands the pattern to PopulateSubstance.
    ''' </summary>
    Public Sub Search(ByVal sSearch As String)
        prbStat.Visible = True

        lbStatus.Text = ""
        lbStatus3.Text = ""
        oTimer.Start()

        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds a packed ARGB integer; for example -1 is 0xFFFFFFFF and gives
            ' opaque white.
            oAlternatingRowsColor = Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions("language").ToString()
        Else
            sLanguageId = "2001"
        End If
        If bFirst AndAlso sSearch = "*" Then
            bFirst = False
        End If

        ' Remembers the last pattern searched.
        sSearchStore = sSearch
        ' The checkbox states are read here on the UI thread and passed on as plain values.
        PopulateSubstance(sSearch, cbActual.Checked, cbPeS.Checked)
        bFirst = False
    End Sub

    Private Sub PopulateSubstance(ByVal sSearch As String, ByVal bActualPatient As Boolean, ByVal bPeS As Boolean)

        Dim tDataStructure As DataStructure

        If String.IsNullOrWhiteSpace(sSearch) Then
            sSearch = ""
        Else
            ' Trims, doubles single quotes and turns * into the SQL % wildcard; for example "
            ' O'Neil* " becomes "O''Neil%", and a blank pattern becomes "", so LIKE '%%' matches
            ' every non-null name.
            sSearch = sSearch.Trim.Replace("'", "''").Replace("*"c, "%"c)
        End If
        tDataStructure.tConnection = tConnection
        tDataStructure.bNorvivex = bNorvivex
        tDataStructure.sSearch = sSearch
        tDataStructure.bActualPatient = bActualPatient
        tDataStructure.sActualPatient = sActualPatient
        tDataStructure.bPeS = bPeS
        tDataStructure.sWhereFilter = ""

        ' A search started while the worker is still running is dropped, and nothing retries it
        ' later.
        If Not bgwData.IsBusy Then
            bgwData.WorkerReportsProgress = True
            bgwData.RunWorkerAsync(tDataStructure)
        End If

    End Sub

    ''' <summary>
    ''' Runs on the worker thread and must not touch controls; anything it throws reaches
    ''' RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub bgwData_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bgwData.DoWork
        ' In dieser Routine findet die eigentliche Rechenarbeit statt

        Dim tDataStructure As DataStructure = CType(e.Argument, DataStructure)

        dbBlock = New Database(tConnection, "tblBlock")
        Dim sSql As String = ""


        If bNorvivex Then
            sSql += "SELECT DISTINCT tblCaseNORVIVEX.fallid, tblPatient.patfirstname, tblPatient.patname, tblPatient.birthdate, " & _
                "tblBlock.blocknr, tblSubstance.substancename, '' AS PeS "
            ' Every join is a LEFT JOIN from the case table through readings, so cases lacking
            ' blocks or substances still produce rows until the WHERE clause removes null
            ' substance names.
            sSql += "FROM (((((((tblCaseNORVIVEX LEFT JOIN tblReading ON (tblCaseNORVIVEX.fallid = tblReading.fallid)) "
        Else
            sSql += "SELECT DISTINCT tblCaseALDATRA.fallid, tblPatient.patfirstname, tblPatient.patname, tblPatient.birthdate, " & _
                "tblBlock.blocknr, tblSubstance.substancename, '' AS PeS "
            sSql += "FROM (((((((tblCaseALDATRA LEFT JOIN tblReading ON (tblCaseALDATRA.fallid = tblReading.fallid)) "
        End If

        sSql += "LEFT JOIN tblBlock ON (tblReading.blockid =  tblBlock.blockid)) "
        sSql += "LEFT JOIN tblBlocksubst ON (tblReading.blockid =  tblBlocksubst.blockid)) "
        sSql += "LEFT JOIN tblTestsubst ON (tblBlocksubst.testsubstid =  tblTestsubst.testsubstid)) "
        sSql += "LEFT JOIN tblSubstance ON (tblTestsubst.substanceid = tblSubstance.substanceid)) "
        sSql += "LEFT JOIN tblReaction ON (tblReading.fallid = tblReaction.fallid AND tblReading.blockid =  tblReaction.blockid)) "
        sSql += "LEFT JOIN tblPatient ON (" & If(bNorvivex, "tblCaseNORVIVEX", "tblCaseALDATRA") & ".ipatid = tblPatient.ipatid)) "
        ' Rows with reaction id 1, 2, 3 or 4 are excluded; rows with no matching reaction row are
        ' kept through the IS NULL test.
        sSql += "WHERE tblSubstance.substancename IS NOT NULL AND (NOT (tblReaction.reactid = 1 OR tblReaction.reactid = 2 OR tblReaction.reactid = 3 OR tblReaction.reactid = 4) OR tblReaction.reactid IS NULL) "
        sSql += "AND tblSubstance.substancename LIKE '%" & tDataStructure.sSearch & "%' "
        ' Restricts both query parts to the current patient only when the checkbox was ticked,
        ' which requires a valid id from the constructor.
        If tDataStructure.bActualPatient Then
            sSql += "AND tblPatient.ipatid = " & tDataStructure.sActualPatient & " "
        End If

        ' Appends a second query over the patient block tables; its PeS column is 'x' where the
        ' first part's is '', so the grid shows which source each row came from. UNION also drops
        ' rows duplicated across the two parts.
        If tDataStructure.bPeS Then
            If bNorvivex Then
                sSql += "UNION SELECT DISTINCT tblCaseNORVIVEX.fallid, tblPatient.patfirstname, tblPatient.patname, tblPatient.birthdate, " & _
                    "tblPatblock.blocknr, tblPatblocksubst.esubst_name, 'x' AS PeS "
                sSql += "FROM (((((tblCaseNORVIVEX LEFT JOIN tblReading ON (tblCaseNORVIVEX.fallid = tblReading.fallid)) "
            Else
                sSql += "UNION SELECT DISTINCT tblCaseALDATRA.fallid, tblPatient.patfirstname, tblPatient.patname, tblPatient.birthdate, " & _
                    "tblPatblock.blocknr, tblPatblocksubst.esubst_name, 'x' AS PeS "
                sSql += "FROM (((((tblCaseALDATRA LEFT JOIN tblReading ON (tblCaseALDATRA.fallid = tblReading.fallid)) "
            End If

            sSql += "LEFT JOIN tblPatblock ON (tblReading.blockid = tblPatblock.blockid)) "
            sSql += "LEFT JOIN tblPatblocksubst ON (tblReading.blockid = tblPatblocksubst.blockid)) "
            sSql += "LEFT JOIN tblReaction ON (tblReading.fallid = tblReaction.fallid AND tblReading.blockid =  tblReaction.blockid)) "
            sSql += "LEFT JOIN tblPatient ON (" & If(bNorvivex, "tblCaseNORVIVEX", "tblCaseALDATRA") & ".ipatid = tblPatient.ipatid)) "
            sSql += "WHERE tblPatblocksubst.esubst_name IS NOT NULL AND (NOT (tblReaction.reactid = 1 OR tblReaction.reactid = 2 OR tblReaction.reactid = 3 OR tblReaction.reactid = 4) OR tblReaction.reactid IS NULL) "
            sSql += "AND tblPatblocksubst.esubst_name LIKE '%" & tDataStructure.sSearch & "%' "
            If tDataStructure.bActualPatient Then
                sSql += "AND tblPatient.ipatid = " & tDataStructure.sActualPatient & " "
            End If
        End If

        dbBlock.SqlDataSet(sSql)
        ' The result is the DataSet table named "tblBlock" that SqlDataSet filled, passed back to
        ' the UI thread as e.Result.
        e.Result = dbBlock.GetDataSet.Tables("tblBlock")
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after the worker ends, so binding and label updates happen here.
    ''' </summary>
    Private Sub bgwData_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgwData.RunWorkerCompleted

        prbStat.Visible = False

        ' On error the grid keeps its previous data and the status labels stay cleared.
        If e.Error IsNot Nothing Then
            oTimer.Stop()
            MessageBox.Show(e.Error.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        tblBlock.DataSource = e.Result

        ' Column setup assumes the seven query columns; the empty catch lets a differently shaped
        ' result still reach the status update below.
        Try
            'Spaltenbreite im Bereich PATIENT -> Bei Bgw geschickt wegen Transorm xy(gibt z.B. Monat 03)
            tblBlock.Columns(3).Width = 80

            tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

            tblBlock.Columns(0).HeaderText = oLanguage.CT("Fall-ID")
            tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            tblBlock.Columns(1).HeaderText = oLanguage.CT("Vorname")
            tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            tblBlock.Columns(2).HeaderText = oLanguage.CT("Name")
            tblBlock.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            tblBlock.Columns(3).HeaderText = oLanguage.CT("Geburtsdatum")
            tblBlock.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            tblBlock.Columns(4).HeaderText = oLanguage.CT("Block-Nr.")
            tblBlock.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

            tblBlock.Columns(5).HeaderText = oLanguage.CT("Substanzname")
            ' The substance name column takes the remaining width; the others size to their
            ' visible cells.
            tblBlock.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            tblBlock.Columns(6).HeaderText = oLanguage.CT("PeS")
            tblBlock.Columns(6).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        Catch
        End Try

        Try
            ' Right-aligns the block number column, matching the fifth "r" in the print
            ' alignments.
            Dim dgvs As DataGridViewCellStyle = New DataGridViewCellStyle
            dgvs.Alignment = DataGridViewContentAlignment.MiddleRight
            tblBlock.Columns(4).DefaultCellStyle = dgvs
        Catch
        End Try

        tblBlock.Refresh()

        oTimer.Stop()
        ' Shows the elapsed time since Search started the timer and the number of grid rows.
        lbStatus.Text = oTimer.TimerResultAuto()
        lbStatus3.Text = tblBlock.Rows.Count.ToString & " " & oLanguage.CT("Zeilen")

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Applies to every cell's display text: a value such as "X 00:00:00" is shown as "X", and all
    ''' other values are only trimmed.
    ''' </summary>
    Private Sub tblBlock_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles tblBlock.CellFormatting
        If e.Value IsNot Nothing Then
            If e.Value.ToString.Contains("00:00:00") Then
                e.Value = e.Value.ToString.Replace("00:00:00", "").Trim
            Else
                e.Value = e.Value.ToString.Trim
            End If
        End If
    End Sub
End Class
