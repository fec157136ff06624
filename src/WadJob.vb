''' <summary>
''' A Windows Forms dialog for picking a job entry from the table tblSelectionCat (catid 17) in the
''' configured language. The upper grid, tblJob1, lists entries whose text matches the search. The
''' lower grid, tblJob2, lists every entry in any group that has a matching entry. The constructor
''' stores the options and connection. Load resolves the row colour and language and then fills both
''' grids. The overloaded ShowDialog shows the form and returns the selected value and text, taking
''' the upper grid first.
''' </summary>
Public Class WadJob

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    Private dbData As Database

    Private bHasValue As Boolean = False
    Private sLanguageId As String
    Private oAlternatingRowsColor As Color
    ''' <summary>
    ''' Starts as an empty dictionary, so the ContainsKey lookups in Load and the populate methods
    ''' still work when the constructor receives Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private bNorvivex As Boolean
    Private bExtendedGender As Boolean


    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bExtendedGender As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        ' Set Style -------------------------------------------------------------
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
            End If
            ' Set Options for Buttons / TextBoxes
            Me.oOptions = oOptions
            ' Norvivex
            If oOptions.ContainsKey("NORVIVEX") Then
                ' The stored Object is converted to Boolean, and it decides whether queries also
                ' return catlevel as a third column.
                bNorvivex = oOptions("NORVIVEX")
            Else
                bNorvivex = False
            End If
        End If
        ' Translate -------------------------------------------------------------
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.bExtendedGender = bExtendedGender


    End Sub

    Private Sub WadJob_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The stored option is passed to Color.FromArgb as a packed ARGB integer; without it,
            ' a fixed light tint is used.
            oAlternatingRowsColor = Color.FromArgb(oOptions("AlternatingRowsColor"))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions("language").ToString
        Else
            sLanguageId = "2001"
        End If
        ' Both grids are filled once with this fixed search term before the user searches, which
        ' also sets up their columns and headers.
        PopulateJob1("zzzzzzzzzzzz")
        PopulateJob2("zzzzzzzzzzzz")

    End Sub

    Private Sub pbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbSave.Click
        ' bHasValue is the only signal ShowDialog uses to decide whether to return a selection;
        ' Cancel leaves it False.
        Me.bHasValue = True
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        'Berufssuche filter
        If PopulateJob1(dfSearch.Text) Then
            PopulateJob2(dfSearch.Text)
        End If
        ' Leaves tblJob2 without a selection, so ShowDialog falls back to it only after the user
        ' actually picks a row there.
        tblJob2.ClearSelection()
    End Sub

    Private Function PopulateJob1(ByVal sSearch As String) As Boolean
        Dim sSql As String
        ' Single quotes are doubled for the SQL literal, and * becomes the SQL wildcard, e.g.
        ' Bäck*'s becomes Bäck%''s and is matched as LIKE '%Bäck%''s%'.
        sSearch = sSearch.Replace("'", "''").Replace("*", "%")
        ' Each query creates a new Database object, so dbData always holds the one from the latest
        ' query.
        dbData = New Database(tConnection, "tblSelectionCat")
        If bNorvivex Then
            sSql = "SELECT catvalue, cattext, catlevel FROM tblSelectionCat " &
                "WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 AND cattext like '%" & sSearch & "%' " &
                " ORDER BY catvalue "
        Else
            sSql = "SELECT catvalue, cattext FROM tblSelectionCat " &
               "WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 AND cattext like '%" & sSearch & "%' " &
               " ORDER BY catvalue "
        End If

        ' SqlDataSet returns an error text; the code treats a null, empty or whitespace result as
        ' success.
        Dim sError As String = dbData.SqlDataSet(sSql)
        If String.IsNullOrWhiteSpace(sError) Then
            tblJob1.DataSource = dbData.GetDataSet.Tables("tblSelectionCat")
            ' Any exception while styling the columns is swallowed, and the method still reports
            ' success because the data is already bound.
            Try
                tblJob1.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                tblJob1.Columns(0).HeaderText = oLanguage.CT("Nr")
                tblJob1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                If bNorvivex Then
                    tblJob1.Columns(1).HeaderText = oLanguage.CT("Beruf")
                Else
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        ' With HFG set, the header suffix comes from WadFunctions.GetGenderString,
                        ' with True or False passed to match the flag.
                        tblJob1.Columns(1).HeaderText = oLanguage.CT("Beruf") & " " & WadFunctions.GetGenderString(Me.tConnection, bNorvivex, True, bExtendedGender, sLanguageId)
                    Else
                        tblJob1.Columns(1).HeaderText = oLanguage.CT("Beruf") & " " & WadFunctions.GetGenderString(Me.tConnection, bNorvivex, False, bExtendedGender, sLanguageId)
                    End If
                End If


                tblJob1.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                tblJob1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Column 2 exists only when the Norvivex query also selected catlevel.
                If bNorvivex Then
                    tblJob1.Columns(2).HeaderText = ""
                    tblJob1.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                End If

            Catch
            End Try
            Return True
        Else
            MessageBox.Show(sError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function


    Private Function PopulateJob2(ByVal sSearch As String) As Boolean
        Dim sSql As String
        sSearch = sSearch.Replace("'", "''").Replace("*", "%")
        dbData = New Database(tConnection, "tblSelectionCat")
        'Zuerst die untere Liste füllen... anhand der oberen Liste
        If bNorvivex Then
            sSql = "SELECT catvalue, cattext, catlevel FROM tblSelectionCat " &
                "WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 AND catgroupid IN "
        Else
            sSql = "SELECT catvalue, cattext FROM tblSelectionCat " &
               "WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 AND catgroupid IN "
        End If
        ' The subquery finds the groups of the matching entries, and the outer query returns all
        ' members of those groups, excluding group 9999 at both levels.
        sSql &= "(SELECT catgroupid FROM tblSelectionCat " &
            "WHERE catid = 17 AND LangID = " & sLanguageId & " AND catgroupid <> 9999 AND cattext like '%" & sSearch & "%') "
        sSql &= "ORDER BY catvalue "

        Dim sError As String = dbData.SqlDataSet(sSql)
        If String.IsNullOrWhiteSpace(sError) Then
            tblJob2.DataSource = dbData.GetDataSet.Tables("tblSelectionCat")
            Try
                tblJob2.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
                tblJob2.Columns(0).HeaderText = oLanguage.CT("Nr")
                tblJob2.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                If bNorvivex Then
                    tblJob2.Columns(1).HeaderText = oLanguage.CT("Beruf")
                Else
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        ' Unlike the upper grid, this header uses fixed gender suffixes rather
                        ' than GetGenderString.
                        tblJob2.Columns(1).HeaderText = oLanguage.CT("Beruf") & " " & "(m/w)"
                    Else
                        tblJob2.Columns(1).HeaderText = oLanguage.CT("Beruf") & " " & "(m/w/d)"
                    End If
                End If
                tblJob2.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                tblJob2.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                If bNorvivex Then
                    tblJob2.Columns(2).HeaderText = ""
                    tblJob2.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                End If
            Catch
            End Try
            Return True
        Else
            MessageBox.Show(sError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
    End Function

    Private Sub tblJob1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblJob1.CellClick
        ' Clearing the other grid keeps at most one grid with a selection, which lets ShowDialog
        ' tell where the choice came from.
        Me.tblJob2.ClearSelection()
        Me.tblJob1.Refresh()
    End Sub

    Private Sub tblJob2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblJob2.CellClick
        Me.tblJob1.ClearSelection()
        Me.tblJob1.Refresh()
        Me.tblJob2.Refresh()
    End Sub

    ''' <summary>
    ''' Shadows Form.ShowDialog and returns {value, text} of the chosen row. The list is empty if
    ''' the form closes without Save or Home, or if no row is selected.
    ''' </summary>
    Overloads Function ShowDialog() As List(Of String)
        Dim tReturn As New List(Of String)

        MyBase.ShowDialog()
        If Me.bHasValue Then
            ' The upper grid wins whenever it has a selected row. Otherwise tblJob2's row 0 is
            ' read, and a missing row throws into the empty Catch.
            If tblJob1.SelectedRows.Count > 0 Then
                Try
                    tReturn.Add(tblJob1.SelectedRows(0).Cells(0).Value.ToString)
                    ' If the text cell is Nothing, ToString throws after the value was already
                    ' added, leaving a one-element list.
                    tReturn.Add(tblJob1.SelectedRows(0).Cells(1).Value.ToString)
                Catch
                End Try
            Else
                Try
                    tReturn.Add(tblJob2.SelectedRows(0).Cells(0).Value.ToString)
                    tReturn.Add(tblJob2.SelectedRows(0).Cells(1).Value.ToString)
                Catch
                End Try
            End If
        End If
        Return tReturn
    End Function

    ''' <summary>
    ''' Returning True marks the key as handled, so F1, F12 and any option-enabled Home, End or
    ''' Enter presses don't reach the focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_WadJob"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.F12
                ' F12 saves a PNG snapshot of the whole form. The filename is the cleaned form
                ' title, an underscore, and the Date2ISODate text with hyphens removed.
                Using sfdDialog As New SaveFileDialog

                    sfdDialog.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    sfdDialog.Filter = "PNG (*.png)|*.png"
                    sfdDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        sfdDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        sfdDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    Using bmMyBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim rcTarget As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))
                        ' The form is captured before the save dialog opens, so the dialog itself
                        ' is not in the image.
                        Me.DrawToBitmap(bmMyBitmap, rcTarget)
                        If sfdDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            bmMyBitmap.Save(sfdDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using

                End Using
            Case Keys.Home
                Try
                    ' A missing "Home" key throws KeyNotFoundException, which the Catch turns into
                    ' normal key handling. When set, Home acts like Save.
                    If oOptions("Home") Then
                        Me.bHasValue = True
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    ' When set, End closes without setting bHasValue, so it acts like Cancel.
                    If oOptions("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter
                Try
                    If oOptions("TabReturn") Then
                        ' With TabReturn, Enter moves focus to the next control instead of
                        ' triggering its default action.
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


    ''' <summary>
    ''' Handling DataError suppresses the DataGridView's default error dialog for bad cell values.
    ''' </summary>
    Private Sub tblJob1_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblJob1.DataError
    End Sub

    Private Sub tblJob2_DataError(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblJob2.DataError
    End Sub

    Private Sub tblJob1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblJob1.GotFocus
        ' Cell tooltips show only while the grid has focus and are turned off again in LostFocus.
        tblJob1.ShowCellToolTips = True
    End Sub

    Private Sub tblJob1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblJob1.LostFocus
        tblJob1.ShowCellToolTips = False
    End Sub

    Private Sub tblJob2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblJob2.GotFocus
        tblJob2.ShowCellToolTips = True
    End Sub

    Private Sub tblJob2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblJob2.LostFocus
        tblJob2.ShowCellToolTips = False
    End Sub

    Private Sub WadJob_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
        ' Only the Database from the most recent query is held in dbData, so that instance is the
        ' one disposed here.
        dbData?.Dispose()
        oLanguage?.Dispose()
    End Sub

End Class
