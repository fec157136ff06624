''' <summary>
''' Shows the test blocks that are active today (block number 400 to 899, started on or before
''' today, no end date) in a grid with a button in each row, and ends a block by writing today's
''' date into its block_to after the user confirms. The constructor takes the connection and an
''' options dictionary, and Load reads colour and language settings from it before calling
''' PopulateBlock. DeactivateTestBlock runs the update and then removes the button column before
''' calling PopulateBlock again, because each fill adds that column. The same options also decide
''' whether Home, End and Return close the form or move the focus.
''' </summary>
Public Class WadTestblockDeactivate

    Private oLanguage As New Language
    Private tConnection As New DB_Connection
    Private oLogging As WadLogging
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Starts as an empty dictionary, so every later ContainsKey call still works when the
    ''' constructor receives Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private sLanguageId As String
    Private sButtonText As String

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        InitializeComponent() ' This call is required by the Windows Form Designer.

        ' With Nothing, the empty default dictionary is kept, and Load falls back to its default
        ' colour and language.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
            End If
            Me.oOptions = oOptions
        End If

        ' Add any initialization after the InitializeComponent() call.
        oLanguage.FormChangeLanguage(Me, "")


        ' The parameter has the same name as the field, so Me. is needed; the connection from the
        ' field initializer is replaced here.
        Me.tConnection = tConnection
        oLogging = New WadLogging(tConnection)
    End Sub

    Private Sub WadTestblockDeactivate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option value is passed to Color.FromArgb as a single packed ARGB integer;
            ' without the option a pale yellow (254, 254, 216) is used.
            oAlternatingRowsColor = Color.FromArgb(oOptions("AlternatingRowsColor"))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions("language").ToString
        Else
            ' Default language ID when no "language" option exists; PopulateBlock parses it for
            ' the test type join.
            sLanguageId = "2001"
        End If

        PopulateBlock()
    End Sub

    ''' <summary>
    ''' Both buttons only close the form, because each deactivation is already written when it is
    ''' confirmed in the grid.
    ''' </summary>
    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returning True marks a key as handled and stops further processing. Every key that isn't
    ''' handled here goes to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, GetHelpIndex("HELP_testreihedeaktivieren"))
                hpHelp.HelpNamespace = GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F12
                Using sfdSave As New SaveFileDialog
                    sfdSave.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    sfdSave.Filter = "PNG (*.png)|*.png"
                    sfdSave.FileName = FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now()).Replace("-", "") & ".png"
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        sfdSave.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        sfdSave.InitialDirectory = GetBaseDirectory()
                    End If
                    ' The form is drawn into the bitmap before the save dialog opens, so the
                    ' dialog never appears in the image.
                    Using oBmp As New Bitmap(Me.Width, Me.Height)
                        Dim oTarget As Rectangle = New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(oBmp, oTarget)
                        If sfdSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            oBmp.Save(sfdSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
            Case Keys.Home
                Try
                    ' A missing key throws and the Catch passes the key on as normal. A present
                    ' value is converted to Boolean implicitly, so only a true value closes the
                    ' form. End and Return below follow the same pattern.
                    If oOptions("Home") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If oOptions("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Return
                Try
                    If oOptions("TabReturn") Then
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

    Private Sub PopulateBlock()
        Using oDb As New Database(tConnection, "tblBlock")
            Dim iLanguageId As Integer = 0
            ' A non-numeric language ID leaves 0. Only the parsed integer goes into the SQL text.
            Integer.TryParse(sLanguageId, iLanguageId)

            Dim sSQL As String = "SELECT blocknr, blockname, testart_def, block_from, blockid FROM tblBlock "
            ' LEFT JOIN keeps blocks that have no test type row for this language; their
            ' testart_def is then empty.
            sSQL &= "LEFT JOIN tblTestartCat ON (tblBlock.testartid = tblTestartCat.testartid AND tblTestartCat.LangID = " & iLanguageId.ToString & ") "
            sSQL &= "WHERE (" & oDb.SQLDateString(Date2ISODate(Date.Now)) & " >= block_from AND block_to IS NULL) "
            ' Both limits are exclusive, so block numbers 400 through 899 are listed.
            sSQL &= "AND blocknr > 399 AND blocknr < 900 "
            sSQL &= "ORDER BY blocknr "

            oDb.SqlDataSet(sSQL)
            ' Columns 0 to 4 follow the SELECT order, so blockid is index 4. The button column
            ' added below becomes index 5, which the click and sort handlers rely on.
            Me.tblBlock.DataSource = oDb.GetDataSet.Tables("tblBlock")

            sButtonText = oLanguage.CT("Deaktivieren")

            Using dgvButton As New DataGridViewButtonColumn
                dgvButton.HeaderText = ""
                dgvButton.Text = sButtonText
                dgvButton.Name = "Deactivate"
                dgvButton.ReadOnly = False
                dgvButton.DisplayIndex = 5
                Me.tblBlock.Columns.Add(dgvButton)
            End Using

            ' The button column is not bound to the data table, so its cell values are set here
            ' and set again after every sort.
            For i As Integer = 0 To Me.tblBlock.RowCount - 1
                Me.tblBlock.Item(5, i).Value = sButtonText
            Next
        End Using

        ' Errors while styling the columns are swallowed, so the form still opens if a column
        ' index does not exist.
        Try
            Me.tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

            Me.tblBlock.Columns(0).HeaderText = oLanguage.CT("Nr.")
            Me.tblBlock.Columns(1).HeaderText = oLanguage.CT("Name")
            Me.tblBlock.Columns(2).HeaderText = oLanguage.CT("Testart")
            Me.tblBlock.Columns(3).HeaderText = oLanguage.CT("gültig seit")
            Me.tblBlock.Columns(4).Visible = False

            Me.tblBlock.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Me.tblBlock.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            Me.tblBlock.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Me.tblBlock.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            Me.tblBlock.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Catch
        End Try

        Me.tblBlock.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        Me.tblBlock.ClearSelection()
    End Sub

    Private Sub tblBlock_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellClick
        ' RowIndex below 0 is the header row. A click there or in another column does nothing.
        If e.ColumnIndex = 5 AndAlso e.RowIndex >= 0 Then
            ' Button2 makes Cancel the default, so pressing Enter does not deactivate by accident.
            If MessageBox.Show(oLanguage.CT("Wollen Sie den Testreihe") & " " & tblBlock.Item(0, e.RowIndex).Value.ToString & " " & tblBlock.Item(1, e.RowIndex).Value.ToString & " " & oLanguage.CT("deaktivieren ?"), oLanguage.CT("Testreihe deaktivieren"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.OK Then
                ' The ID comes from the hidden blockid column, not from the visible block number.
                DeactivateTestBlock(tblBlock.Item(4, e.RowIndex).Value.ToString)
            End If
        End If
    End Sub

    Private Function DeactivateTestBlock(ByVal sBlockId As String) As Boolean
        Dim lBlockId As Long
        ' Text that is not a valid Long returns False before any database call. Converting the
        ' parsed number back to text leaves only digits for the SQL string.
        If Not Long.TryParse(sBlockId, lBlockId) Then
            Return False
        End If
        sBlockId = lBlockId.ToString

        Using oDb As New Database(tConnection, "tblBlock")
            Dim sSQL As String = "UPDATE tblBlock SET block_to = "
            sSQL &= oDb.SQLDateString(Date2ISODate(Date.Now))
            sSQL &= " WHERE blockid = " & sBlockId & " "

            ' When the "HFG" option is true, the current block_to is read first and logged
            ' together with the update statement.
            If oOptions.ContainsKey("HFG") Then
                If oOptions("HFG") Then
                    Dim sOldString As String = ""
                    oDb.SqlDataSet("SELECT block_to FROM tblBlock WHERE blockid = " & sBlockId & " ")
                    oDb.GetDataRow(sOldString, 0)
                    oLogging.WriteLog(sSQL, sOldString)
                End If
            End If

            ' ExecuteSql returns error text; empty or whitespace counts as success.
            Dim sError As String = oDb.ExecuteSql(sSQL)
            If String.IsNullOrWhiteSpace(sError) Then
                ' PopulateBlock adds the "Deactivate" column again, so the old one is removed
                ' first; otherwise a second column with the same name would appear. Under Mono the
                ' current cell is cleared before, or the new data source is not taken.
                Me.tblBlock.CurrentCell = Nothing
                Me.tblBlock.Columns.Remove("Deactivate")
                ' The fill runs the query again, so the block just ended drops out of the grid.
                PopulateBlock()
                Return True
            Else
                MessageBox.Show(oLanguage.CT("Ein Fehler ist beim Speichern der Daten aufgetreten!") & Environment.NewLine & sError, oLanguage.CT("Datenbankfehler"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Using

        ' Also reached after the error message, so the caller sees False for both invalid IDs and
        ' failed updates.
        Return False
    End Function

    Private Sub tblBlock_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.Sorted
        ' Sorting reorders the rows but drops the unbound button texts, so they are written again
        ' here.
        For i As Integer = 0 To Me.tblBlock.RowCount - 1
            Me.tblBlock.Item(5, i).Value = sButtonText
        Next
    End Sub

    Private Sub tblBlock_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlock.DataError

        'Do Nothing
        ' Fälle abfangen, wenn : isNumber nicht passt.
    End Sub

    Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
        ' Cell tooltips are shown only while the grid has focus.
        tblBlock.ShowCellToolTips = True
    End Sub

    Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
        tblBlock.ShowCellToolTips = False
    End Sub

    Private Sub WadTestblockDeactivate_Disposed(sender As Object, e As System.EventArgs) Handles Me.Disposed
        If Not oLanguage Is Nothing Then
            ' oLanguage is created by this form, so it is disposed together with it.
            oLanguage.Dispose()
        End If
    End Sub
End Class
