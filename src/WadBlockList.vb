' Shows a read-only list of test blocks from tblBlock in a grid, with each block's test-type text
' looked up in the configured language. The options dictionary from the constructor drives
' colours, language, key shortcuts and print settings. Load and the cbActual checkbox both rebuild
' the grid through PopulateBlock, which replaces the Database object held in dbBlock. Printing and
' the double-click HTML export both read what that last query produced, so they follow whichever
' filter is currently active.
Imports System.IO

Public Class WadBlockList
    ''' <summary>
    ''' Owned by the form and released in the Disposed handler.
    ''' </summary>
    Private oLanguage As New Language
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Starts as an empty dictionary so the ContainsKey checks in Load and Print still work when
    ''' the caller passes Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private sLanguageId As String = ""
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Holds the data set behind the grid so the double-click export writes exactly the rows on
    ''' screen; it is disposed and recreated on every refresh.
    ''' </summary>
    Private dbBlock As Database
    ''' <summary>
    ''' Passed to DocumentPrinting so printouts use the same style that was given to the language
    ''' object.
    ''' </summary>
    Private nStyle As Integer = 0

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        If Not oOptions Is Nothing Then
            ' Style is applied to the language object before FormChangeLanguage runs, so the
            ' translation pass already sees it.
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions.Item("Style")
                nStyle = Convert.ToInt32(oOptions.Item("Style"))
            End If
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")
        Me.tConnection = tConnection
    End Sub

    Private Sub WadBlockList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The option value is passed to Color.FromArgb as a single packed ARGB value; without the
        ' key, a pale yellow (254, 254, 216) is used for every second row.
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            oAlternatingRowsColor = Color.FromArgb(oOptions.Item("AlternatingRowsColor"))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        ' Any value is accepted as text here; PopulateBlock turns it into a number.
        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions.Item("language").ToString
        Else
            sLanguageId = "2001"
        End If

        ' Needs oAlternatingRowsColor and sLanguageId to be set first, because PopulateBlock uses
        ' both.
        PopulateBlock(cbActual.Checked)
    End Sub

    Private Sub pbSave_Click(sender As Object, e As EventArgs) Handles pbSave.Click
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub cbActual_CheckedChanged(sender As Object, e As EventArgs) Handles cbActual.CheckedChanged
        PopulateBlock(cbActual.Checked)
    End Sub

    Private Sub pbPrint_Click(sender As Object, e As EventArgs) Handles pbPrint.Click
        Print()
    End Sub

    '----------------------------------------------------------------
    '   Proc:        ProcessCmdKey
    '   Description: Evaluates the key that was pressed
    '   Parameters:  msg - Reference to a Windows message object.
    '                keyData - Contains the key that was pressed.
    '   Returns:     True if the key was handled.
    '   Notes:       
    '----------------------------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, _
                                               ByVal keyData As Keys) As Boolean
        ' Returning True from the function marks a key as handled, so the form's controls never
        ' see F1, F12, or a Home, End or Return that was acted on.
        Select Case (keyData)
            Case Keys.F1
                ' Only configures the help provider for this form; the keyword comes from the help
                ' index for the given key.
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_testreihenliste"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            Case Keys.F12
                ' F12 saves a screenshot of the whole form as a PNG named after the cleaned window
                ' title plus the current date without dashes.
                Using oDialog As New SaveFileDialog
                    oDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    oDialog.Filter = "PNG (*.png)|*.png"
                    oDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    ' Uses the error log folder when the connection has one, otherwise the
                    ' application base directory.
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        oDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        oDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If
                    Using bmp As New Bitmap(Me.Width, Me.Height)
                        Dim rec As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        ' The form is captured before the dialog opens, so the dialog itself does
                        ' not appear in the image.
                        Me.DrawToBitmap(bmp, rec)
                        If oDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            bmp.Save(oDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using

            Case Keys.Home
                Try
                    ' If the option key is missing, Item throws and the Catch passes the key on
                    ' unchanged; a value that is present is evaluated as a Boolean.
                    If oOptions.Item("Home") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If oOptions.Item("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Return
                Try
                    ' When enabled, Return moves focus like Tab instead of reaching the focused
                    ' control.
                    If oOptions.Item("TabReturn") Then
                        SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                ' Call the base class 
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        Return True
    End Function

    Private Sub PopulateBlock(ByVal bActual As Boolean)

        ' Releases the previous query's Database before a new one replaces it, so repeated
        ' toggling does not pile up open objects.
        dbBlock?.Dispose()
        dbBlock = New Database(tConnection, "tblBlock")

        Dim nLanguageId As Long = 0
        ' If the text does not parse, TryParse leaves 0. Because only the Long is put into the
        ' SQL, nothing but digits can reach the query.
        Long.TryParse(sLanguageId, nLanguageId)

        Dim sSql As String
        If bActual Then
            ' Current mode keeps only blocks with no end date (block_to IS NULL). The LEFT JOIN
            ' keeps blocks that have no category row in that language, with testart_def empty.
            sSql = "SELECT blocknr, blockname, testart_def, block_from, block_to" & _
                   " from tblBlock" & _
                   " LEFT JOIN tblTestartCat" & _
                   " ON (tblBlock.testartid = tblTestartCat.testartid" & _
                   " AND LangID = " & nLanguageId.ToString() & ")" & _
                   " WHERE " & _
                   " block_to IS NULL" & _
                   " ORDER BY blocknr "
        Else
            ' The full history can list the same blocknr several times, so block_from is a second
            ' sort key that puts its periods in order.
            sSql = "SELECT blocknr, blockname, testart_def, block_from, block_to" & _
                   " from tblBlock" & _
                   " LEFT JOIN tblTestartCat" & _
                   " ON (tblBlock.testartid = tblTestartCat.testartid" & _
                   " AND LangID = " & nLanguageId.ToString() & ")" & _
                   " ORDER BY blocknr, block_from "
        End If

        dbBlock.SqlDataSet(sSql)

        tblBlock.DataSource = dbBlock.GetDataSet().Tables.Item("tblBlock")

        ' Column setup assumes the five selected columns in SELECT order; if the table is missing
        ' or narrower, the grid is shown without headers or sizing.
        If tblBlock.ColumnCount > 4 Then
            tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
            tblBlock.Columns(0).HeaderText = oLanguage.CT("Nr.")
            tblBlock.Columns(1).HeaderText = oLanguage.CT("Name")
            tblBlock.Columns(2).HeaderText = oLanguage.CT("Testart")
            tblBlock.Columns(3).HeaderText = oLanguage.CT("Gültig von")
            tblBlock.Columns(4).HeaderText = oLanguage.CT("Gültig bis")

            tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            ' The name column takes the leftover width, and the other columns shrink to fit their
            ' contents.
            tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            tblBlock.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlock.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblBlock.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            Dim oCS As New DataGridViewCellStyle
            oCS.Alignment = DataGridViewContentAlignment.MiddleRight
            tblBlock.Columns(0).DefaultCellStyle = oCS

        End If
    End Sub

    Public Sub Print()
        Using oPrinter As New DocumentPrinting(nStyle)

            ' Five entries each, matching the grid's columns in order: the number is right-aligned
            ' as on screen, and the widths add up to 100.
            oPrinter.tDocument.sColumnAlignments = "r,l,l,l,l"
            oPrinter.tDocument.sColumnWidths = "5,55,20,10,10"

            oPrinter.DocumentName = oLanguage.CT("Testblöcke")

            ' Set Preview
            If oOptions.ContainsKey("PreviewPages") Then
                ' Defaults to a preview when the option is absent.
                oPrinter.Preview = oOptions.Item("PreviewPages")
            Else
                oPrinter.Preview = True
            End If

            If oOptions.ContainsKey("PrintSimplePageNumber") Then
                ' The page-number format changes only when the key exists and is true; otherwise
                ' the printer's own default stays.
                If oOptions.Item("PrintSimplePageNumber") Then
                    oPrinter.PrintPageNumber = False
                    oPrinter.PrintSimplePageNumber = True
                End If
            End If

            oPrinter.PreviewWindowState = FormWindowState.Maximized
            oPrinter.PrintBorder = False
            oPrinter.BaseFont = New System.Drawing.Font(Me.Font.FontFamily, 8.25)

            oPrinter.tDocument.nDocumentType = DocumentPrinting.Document.DocumentType.DataGridView
            ' Prints the grid itself, so it uses the current filter, row order and translated
            ' headers.
            oPrinter.tDocument.oData = tblBlock
            oPrinter.tDocument.bHeader = True
            oPrinter.tDocument.bBorder = True

            ' Setzt Schrift und Abstand
            oPrinter.tDocument.oFont = New Font("Arial", 8, FontStyle.Regular)
            oPrinter.tDocument.nMargin = 3

            ' Add and print
            oPrinter.AddDocument(oPrinter.tDocument)
            oPrinter.Print()
        End Using
    End Sub


    Private Sub tblBlock_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles tblBlock.CellDoubleClick
        Try
            ' Exports the current data set to a fixed HTML file in the base directory, overwriting
            ' it. A failed write becomes an IOException so the Catch shows the database's error
            ' text.
            If Not dbBlock.WriteHTMLData(Path.Combine(Directorys.GetBaseDirectory(), "CyneDex.html"), True) Then Throw New IOException(dbBlock.GetLastError())

            ' Startet den Prozess
            Dim nCount As Integer
            ' Processes pending window messages about a hundred times before the file is opened.
            For nCount = 0 To 100
                Application.DoEvents()
            Next

            Dim hfile As String = Path.Combine(Directorys.GetBaseDirectory(), "CyneDex.html")
            Dim strBuf As String = Functions.CreateOpenString(hfile, -1)
            ' An empty result from CreateOpenString is treated as no program being registered for
            ' the file extension, so an information message appears instead of starting a process.
            If String.IsNullOrWhiteSpace(strBuf) Then
                MessageBox.Show(oLanguage.CT("Kein Anzeigeprogramm für") & " " & _
                                Files.GetFileExtension(hfile) & oLanguage.CT("-Dateien installiert!"), _
                                Application.ProductName, _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Using P As New Process
                    ' Shell execute opens the HTML file with whatever program the system
                    ' associates with it.
                    P.StartInfo.UseShellExecute = True
                    P.StartInfo.FileName = hfile
                    P.Start()
                End Using
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Handling the event with an empty body stops the DataGridView from showing its default error
    ''' dialog for cell formatting or parsing failures.
    ''' </summary>
    Private Sub tblBlock_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles tblBlock.DataError

    End Sub

    Private Sub tblBlock_GotFocus(sender As Object, e As EventArgs) Handles tblBlock.GotFocus
        ' Cell tooltips show only while the grid has focus and are switched off again in
        ' LostFocus.
        tblBlock.ShowCellToolTips = True
    End Sub

    Private Sub tblBlock_LostFocus(sender As Object, e As EventArgs) Handles tblBlock.LostFocus
        tblBlock.ShowCellToolTips = False
    End Sub

    Private Sub WadBlockList_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        ' The null-conditional calls cover a form that is closed before any query has run.
        dbBlock?.Dispose()
        oLanguage?.Dispose()
    End Sub
End Class
