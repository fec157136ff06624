''' <summary>
''' A Windows Forms dialog for editing additional questions in tblAna_text and their answer options
''' in tblAna_auspr, with each change written to the database at once. Questions with addonfieldid
''' of 100000 or more appear in tblAnaText on the tpAdditionalQuestions tab, and lower ids appear in
''' tblAnaText2 on the other tab. Entering a question row loads its options into tblData or tblData2
''' through PopulateSubData or PopulateSubData2. Add, rename, reorder, activate and delete actions
''' go through SaveDataAnaText, SaveDataAnaAuspr(2) or direct DELETE statements, and when option
''' "HFG" is true the previous rows are passed to WadLogging first. Queries on tblAna_data decide
''' which questions and option codes may still be deleted, renamed or moved, and nAdmin above zero
''' turns the second tab's question and option lists read-only.
''' </summary>
Public Class WadAdditionalQuestionsEdit

    ' #########################################################################################################################
    ' Eigenschaften
    ' #########################################################################################################################
    Private oLanguage As New Language
    ''' <summary>
    ''' Option dictionary read by key throughout the form: Style, AlternatingRowsColor,
    ''' ClassicTabPage, HFG, Home, Ende and TabReturn. It starts as an empty dictionary, so when the
    ''' constructor receives Nothing the ContainsKey checks in Load and the save routines still work
    ''' and simply find no keys.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Created in the constructor from the same connection, and only written to when option "HFG"
    ''' is true, always with the statement about to run and the row text read before it runs.
    ''' </summary>
    Private oLogging As WadLogging
    ''' <summary>
    ''' Set once in Load, from the option or a fixed default, and applied as the alternating row
    ''' colour of all four grids each time they are rebuilt.
    ''' </summary>
    Private oAlternatingRowsColor As Drawing.Color
    ''' <summary>
    ''' Shared by every Database instance the form creates. It also supplies nDatabaseTypeIndex,
    ''' which picks the date literal format in SaveDataAnaText, and sErrorLogPath, which is the
    ''' first choice of folder for the F12 screenshot.
    ''' </summary>
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Any value above zero makes the second tab read-only. Load hides its buttons,
    ''' PopulateSubData2 hides the move arrows, and ProcessCmdKey, ActivateRow and DeactivateRow
    ''' skip second-tab edits through their "&lt; 1" checks.
    ''' </summary>
    Private nAdmin As Integer
    ''' <summary>
    ''' addonfieldid of the question whose options tblData currently shows. tblAnaText_RowEnter
    ''' compares against it to skip reloading the same question, and it is empty when tblAnaText has
    ''' no rows.
    ''' </summary>
    Private sActualId As String = ""
    ''' <summary>
    ''' Counterpart of sActualId for tblAnaText2 and tblData2, kept separately so switching tabs
    ''' does not force either options grid to reload.
    ''' </summary>
    Private sActualId2 As String = ""
    ''' <summary>
    ''' Layout style from option "Style". Zero allows the ClassicTabPage background choice in Load,
    ''' and the value is passed to every WadAdditionalQuestionsImput dialog so the input dialogs
    ''' share the form's style.
    ''' </summary>
    Private nStyle As Integer = 0

    ' #########################################################################################################################
    ' Konstruktor
    ' #########################################################################################################################
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal nAdmin As Integer)

        ' Controls must exist before anything below touches them. Style is applied to oLanguage
        ' before FormChangeLanguage so the translation pass sees the chosen style. Convert.ToInt32
        ' throws for a non-numeric Style value, and since nothing catches it here, construction
        ' fails.
        Call Me.InitializeComponent()
        If Not oOptions Is Nothing Then
            ' set Layout Style - Must be first Action
            If oOptions.ContainsKey("Style") Then
                oLanguage.Style = oOptions("Style")
                nStyle = Convert.ToInt32(oOptions("Style"))
            End If
            ' set Options
            Me.oOptions = oOptions
        End If

        ' Language
        Call oLanguage.FormChangeLanguage(Me, "")

        ' Set Connection
        Me.tConnection = tConnection
        ' Kept for Load and the edit routines. The button placement below runs on the designer
        ' positions before the form is shown.
        Me.nAdmin = nAdmin

        ' Get Logging Options
        oLogging = New WadLogging(tConnection)

        lbStatus.Text = ""

        ' Each of these checks moves a button down so it starts 10 pixels below the bottom of the
        ' button above it, but only when the two overlap. For example, with pbAddRow at Top 100
        ' and Height 30, a pbDeleteRow above 130 is moved to 140.
        If pbDeleteRow.Top < pbAddRow.Top + pbAddRow.Height Then
            pbDeleteRow.Top = pbAddRow.Top + pbAddRow.Height + 10
        End If
        If pbDeleteRow2.Top < pbAddRow2.Top + pbAddRow2.Height Then
            pbDeleteRow2.Top = pbAddRow2.Top + pbAddRow2.Height + 10
        End If
        ' The order matters. pbRename is placed below pbAddRow2 first, and pbDeleteRow2 is checked
        ' a second time against pbRename's new position. In the same way, pbRename2 is placed
        ' before pbDelete2Row2 is checked against it, so each stack ends up as add, rename,
        ' delete.
        If pbRename.Top < pbAddRow2.Top + pbAddRow2.Height Then
            pbRename.Top = pbAddRow2.Top + pbAddRow2.Height + 10
        End If
        If pbRename2.Top < pbAdd2Row2.Top + pbAdd2Row2.Height Then
            pbRename2.Top = pbAdd2Row2.Top + pbAdd2Row2.Height + 10
        End If
        If pbDeleteRow2.Top < pbRename.Top + pbRename.Height Then
            pbDeleteRow2.Top = pbRename.Top + pbRename.Height + 10
        End If
        If pbDelete2Row2.Top < pbRename2.Top + pbRename2.Height Then
            pbDelete2Row2.Top = pbRename2.Top + pbRename2.Height + 10
        End If

    End Sub

    ' #########################################################################################################################
    ' Lade-Methode
    ' #########################################################################################################################
    Private Sub WadAdditionalQuestionsEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Init
        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds a packed ARGB integer, so alpha is taken from it as well. CInt
            ' throws for a non-numeric value, which would abort Load. Without the option, a fixed
            ' RGB colour is used.
            oAlternatingRowsColor = Drawing.Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Else
            oAlternatingRowsColor = Drawing.Color.FromArgb(254, 254, 216)
        End If

        ' set Backcolor
        If nStyle = 0 Then
            ' Only with nStyle 0 do the two tab pages switch to the system control colour: when
            ' ClassicTabPage is true or the key is absent. An explicit false keeps the designer
            ' colour.
            If oOptions.ContainsKey("ClassicTabPage") Then
                If CBool(oOptions("ClassicTabPage")) Then
                    tpAdditionalQuestions.BackColor = System.Drawing.SystemColors.Control
                    tpAdditionalQuestionsIvdk.BackColor = System.Drawing.SystemColors.Control
                End If
            Else
                tpAdditionalQuestions.BackColor = System.Drawing.SystemColors.Control
                tpAdditionalQuestionsIvdk.BackColor = System.Drawing.SystemColors.Control
            End If
        End If

        ' disable add row if no admin
        If nAdmin > 0 Then
            ' With nAdmin above zero, the second tab's add, delete and rename buttons are both
            ' disabled and hidden, so neither clicks nor the layout reveal them. F5 to F7 are
            ' blocked separately in ProcessCmdKey.
            pbAdd2Row.Enabled = False
            pbAdd2Row2.Enabled = False
            pbDelete2Row.Enabled = False
            pbDelete2Row2.Enabled = False
            pbRename2.Enabled = False
            pbAdd2Row.Visible = False
            pbAdd2Row2.Visible = False
            pbDelete2Row.Visible = False
            pbDelete2Row2.Visible = False
            pbRename2.Visible = False
            ' The grid grows by the vertical span the hidden option buttons used to take, from the
            ' top of pbAdd2Row2 to the bottom of pbDelete2Row2. For example, tops of 200 and 280
            ' with height 30 add 110 pixels, and tblAnaText2 is matched so both grids end level.
            tblData2.Height += pbDelete2Row2.Top - pbAdd2Row2.Top + pbDelete2Row2.Height
            tblAnaText2.Height = tblData2.Height
        End If

        ' Populate Data
        Me.PopulateData()
        ' PopulateData2 runs second and overwrites lbStatus with the second tab's first question.
        ' The block below therefore resets the status to the selection in tblAnaText, because the
        ' first tab is the one shown at start.
        Me.PopulateData2()
        Try
            If tblAnaText.RowCount > 0 Then
                ' SelectedRows.Item(0) throws when no row is selected, and the catch then leaves
                ' the status empty instead of failing Load.
                lbStatus.Text = tblAnaText.Item(0, tblAnaText.SelectedRows.Item(0).Index).Value.ToString & " - " & tblAnaText.Item(1, tblAnaText.SelectedRows.Item(0).Index).Value.ToString
            Else
                lbStatus.Text = ""
            End If
        Catch ex As Exception
            lbStatus.Text = ""
        End Try

    End Sub

    ' #########################################################################################################################
    ' Handle Events
    ' #########################################################################################################################
    Private Sub pbCancel_Click(sender As Object, e As EventArgs) Handles pbCancel.Click

        ' Closes without any save step, because every edit in this form has already been written
        ' to the database when it was made.
        Call Me.Close()

    End Sub

    ''' <summary>
    ''' Each button handler only delegates to the routine that ProcessCmdKey also calls, so a button
    ''' and its F-key behave the same. Changes to an action belong in the routine, not here.
    ''' </summary>
    Private Sub pbAdd2Row_Click(sender As Object, e As EventArgs) Handles pbAdd2Row.Click
        Add2Row()
        Return
    End Sub

    Private Sub pbDelete2Row_Click(sender As Object, e As EventArgs) Handles pbDelete2Row.Click
        Delete2Row()
        Return
    End Sub

    Private Sub pbAdd2Row2_Click(sender As Object, e As EventArgs) Handles pbAdd2Row2.Click
        Add2Row2()
        Return
    End Sub

    Private Sub pbDelete2Row2_Click(sender As Object, e As EventArgs) Handles pbDelete2Row2.Click
        Delete2Row2()
        Return
    End Sub

    Private Sub pbAddRow_Click(sender As Object, e As EventArgs) Handles pbAddRow.Click
        AddRow()
        Return
    End Sub

    Private Sub pbDeleteRow_Click(sender As Object, e As EventArgs) Handles pbDeleteRow.Click
        DeleteRow()
        Return
    End Sub

    Private Sub pbAddRow2_Click(sender As Object, e As EventArgs) Handles pbAddRow2.Click
        AddRow2()
        Return
    End Sub

    Private Sub pbDeleteRow2_Click(sender As Object, e As EventArgs) Handles pbDeleteRow2.Click
        DeleteRow2()
        Return
    End Sub

    ''' <summary>
    ''' Renaming has no hotkey. It is reachable only through this button, which tblData_RowEnter
    ''' enables only for option codes not referenced in tblAna_data.
    ''' </summary>
    Private Sub pbRename_Click(sender As Object, e As EventArgs) Handles pbRename.Click
        RenameRow()
        Return
    End Sub

    Private Sub pbRename2_Click(sender As Object, e As EventArgs) Handles pbRename2.Click
        RenameRow2()
        Return
    End Sub

    ''' <summary>
    ''' Rebuilds tblAnaText from scratch: it loads questions with ids of 100000 or more, defines
    ''' eight columns, fills the rows, derives the Active flag, hides helper columns, selects the
    ''' first row and loads that row's options. Other methods address cells by index, so the order
    ''' must stay: 0 id, 1 text, 2 valid_from, 3 valid_to, 4 text copy, 5 Active, 6 up, 7 down.
    ''' </summary>
    Private Sub PopulateData()
        ' ####################################################
        ' Daten holen
        ' ####################################################

        Dim sSql As String
        Dim tAddRow As DataGridViewRow
        Dim aData() As String

        ' Initialize the statement.
        sSql = "SELECT addonfieldid, addonfieldtext, valid_from, valid_to, addonfieldtext as addonfieldtext2 FROM tblAna_text "

        ' The 100000 boundary is the only thing that separates the two tabs' questions in the
        ' shared table. GetNextId(False) keeps new ids for this tab at or above it, and
        ' PopulateData2 selects the complementary range.
        sSql += "WHERE addonfieldid >= 100000"

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_text")

            ' Get Data
            oDatabase.SqlDataSet(sSql)

            ' #####################################################################################
            ' Define Table columns
            ' #####################################################################################
            tblAnaText.Columns.Clear()

            ' Creat TextBox Column (ID)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "addonfieldid"
                tblAnaText.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.MaxInputLength = 128
                tColumn.Name = "addonfieldtext"
                tblAnaText.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (valid_from)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "valid_from"
                tColumn.HeaderText = oLanguage.CT("von")
                tblAnaText.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (valid_to)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "valid_to"
                tColumn.HeaderText = oLanguage.CT("bis")
                tblAnaText.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana 2)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.MaxInputLength = 128
                tColumn.Name = "addonfieldtext2"
                tblAnaText.Columns.Add(tColumn)
            End Using

            ' Creat CheckBox Column (Active)
            Using tColumn As New DataGridViewCheckBoxColumn
                tColumn.HeaderText = oLanguage.CT("Aktiv")
                tColumn.Name = "Active"
                tColumn.Visible = True
                ' DisplayIndex 5 fixes the checkbox at the visible position matching its index.
                ' TrueValue 1 and FalseValue 0 make the cell hold integers, which DeleteRow tests
                ' with If and which ActivateRow and DeactivateRow pass to a Boolean parameter.
                tColumn.DisplayIndex = 5
                tColumn.TrueValue = 1
                tColumn.FalseValue = 0
                tColumn.SortMode = DataGridViewColumnSortMode.Automatic
                tblAnaText.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (up)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                ' The arrow button columns exist so this grid has the same eight-column layout as
                ' the options grids. On this grid they are hidden further down and are never
                ' painted with icons.
                tColumn.Text = "∧"
                tColumn.Name = "up"
                tColumn.ReadOnly = False
                tblAnaText.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (down)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                tColumn.Text = "∨"
                tColumn.Name = "down"
                tColumn.ReadOnly = False
                tblAnaText.Columns.Add(tColumn)
            End Using


            ' #####################################################################################
            ' Add Data to the table
            ' #####################################################################################

            aData = Nothing

            ' add Data
            For nCount1 As Integer = 0 To oDatabase.DataRowCount - 1

                ' get Data
                Call oDatabase.GetDataRow(aData, nCount1)

                ' insert the data into the table
                tAddRow = New DataGridViewRow
                Try
                    ' The eight values follow the column order: five query fields, Active as a
                    ' placeholder 0 that is recomputed below, and empty text for the two button
                    ' columns. If CreateCells throws, the empty catch still adds an empty row.
                    tAddRow.CreateCells(tblAnaText, aData(0), aData(1), aData(2), aData(3), aData(4), 0, "", "")
                Catch
                End Try
                tblAnaText.Rows.Add(tAddRow)

            Next

            ' add Active Flag
            Try
                For Each tRow As DataGridViewRow In tblAnaText.Rows
                    ' A question counts as active exactly when valid_to is blank. For example, a
                    ' row with an empty valid_to gets 1, and any end date gets 0. A Nothing cell
                    ' makes ToString throw, and the outer catch then ends the loop, leaving later
                    ' rows at 0.
                    If String.IsNullOrWhiteSpace(tRow.Cells(3).Value.ToString) Then
                        tRow.Cells(5).Value = 1
                    Else
                        tRow.Cells(5).Value = 0
                    End If
                Next
            Catch ex As Exception
                ' do nothing
            End Try

            ' #####################################################################################
            ' View the requirement and way data and handle suitable excpetions
            ' #####################################################################################
            Try
                ' formatting the table for view
                tblAnaText.ReadOnly = True
                tblAnaText.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

                ' hide id column
                tblAnaText.Columns(0).Visible = False

                ' resize other columns
                Try
                    tblAnaText.Columns(1).HeaderText = oLanguage.CT("Zusatzfrage")
                Catch
                    ' do nothing
                End Try
                tblAnaText.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblAnaText.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                ' Column 4 holds the text as loaded and is never shown. Only the options grids use
                ' their text copy for change detection.
                tblAnaText.Columns(4).Visible = False

                tblAnaText.Columns(6).Visible = False
                tblAnaText.Columns(7).Visible = False
                tblAnaText.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            Catch
                ' do nothing
            End Try

            ' sActualId is set before PopulateSubData loads the options, so a RowEnter for that
            ' same row afterwards finds the id unchanged and skips a second load.
            Try
                If tblAnaText.RowCount > 0 Then
                    sActualId = tblAnaText(0, 0).Value.ToString
                    tblAnaText.Rows(0).Selected = True
                Else
                    sActualId = ""
                End If
            Catch
                sActualId = ""
            End Try

            ' With no questions, sActualId is empty, and PopulateSubData then substitutes -99 so
            ' the options grid is rebuilt with its columns but for an id the question grid does
            ' not show.
            PopulateSubData(sActualId)

            Try
                If tblAnaText.RowCount > 0 Then
                    lbStatus.Text = sActualId & " - " & tblAnaText.Item(1, 0).Value.ToString
                Else
                    lbStatus.Text = ""
                End If
            Catch ex As Exception
                lbStatus.Text = ""
            End Try

            ' Diable Button if no Data
            If oDatabase.DataRowCount = 0 Then
                ' Adding an option reads the id of the selected question, so the add-option button
                ' is only enabled while at least one question was loaded. AddRow enables it again
                ' after the first question is created.
                pbAddRow2.Enabled = False
            Else
                pbAddRow2.Enabled = True
            End If

        End Using

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return

    End Sub

    ''' <summary>
    ''' Rebuilds tblAnaText2 in the same way PopulateData builds tblAnaText, but for ids below
    ''' 100000, and then loads the first question's options into tblData2. The column indices 0 to 7
    ''' have the same meaning as in tblAnaText.
    ''' </summary>
    Private Sub PopulateData2()
        ' ####################################################
        ' Daten holen
        ' ####################################################

        Dim sSql As String
        Dim tAddRow As DataGridViewRow
        Dim aData() As String

        ' Initialize the statement.
        sSql = "SELECT addonfieldid, addonfieldtext, valid_from, valid_to, addonfieldtext as addonfieldtext2 FROM tblAna_text "

        sSql += "WHERE addonfieldid < 100000"

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_text")

            ' Get Data
            oDatabase.SqlDataSet(sSql)

            ' #####################################################################################
            ' Define Table columns
            ' #####################################################################################
            tblAnaText2.Columns.Clear()

            ' Creat TextBox Column (ID)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "addonfieldid"
                tblAnaText2.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.MaxInputLength = 128
                tColumn.Name = "addonfieldtext"
                tblAnaText2.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (valid_from)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "valid_from"
                tColumn.HeaderText = oLanguage.CT("von")
                tblAnaText2.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (valid_to)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "valid_to"
                tColumn.HeaderText = oLanguage.CT("bis")
                tblAnaText2.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana 2)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.MaxInputLength = 128
                tColumn.Name = "addonfieldtext2"
                tblAnaText2.Columns.Add(tColumn)
            End Using

            ' Creat CheckBox Column (Active)
            Using tColumn As New DataGridViewCheckBoxColumn
                tColumn.HeaderText = oLanguage.CT("Aktiv")
                tColumn.Name = "Active"
                tColumn.Visible = True
                tColumn.DisplayIndex = 5
                tColumn.TrueValue = 1
                tColumn.FalseValue = 0
                tColumn.SortMode = DataGridViewColumnSortMode.Automatic
                tblAnaText2.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (up)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                tColumn.Text = "∧"
                tColumn.Name = "up"
                tColumn.ReadOnly = False
                tblAnaText2.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (down)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                tColumn.Text = "∨"
                tColumn.Name = "down"
                tColumn.ReadOnly = False
                tblAnaText2.Columns.Add(tColumn)
            End Using


            ' #####################################################################################
            ' Add Data to the table
            ' #####################################################################################

            aData = Nothing

            ' add Data
            For nCount1 As Integer = 0 To oDatabase.DataRowCount - 1

                ' get Data
                Call oDatabase.GetDataRow(aData, nCount1)

                ' insert the data into the table
                tAddRow = New DataGridViewRow
                Try
                    ' Cells are created from tblAnaText as template grid, whose eight columns
                    ' built by PopulateData match the types and order of those in tblAnaText2. The
                    ' row is then added to tblAnaText2.
                    tAddRow.CreateCells(tblAnaText, aData(0), aData(1), aData(2), aData(3), aData(4), 0, "", "")
                Catch
                End Try
                tblAnaText2.Rows.Add(tAddRow)

            Next

            ' add Active Flag
            Try
                For Each tRow As DataGridViewRow In tblAnaText2.Rows
                    If String.IsNullOrWhiteSpace(tRow.Cells(3).Value.ToString) Then
                        tRow.Cells(5).Value = 1
                    Else
                        tRow.Cells(5).Value = 0
                    End If
                Next
            Catch ex As Exception
                ' do nothing
            End Try

            ' #####################################################################################
            ' View the requirement and way data and handle suitable excpetions
            ' #####################################################################################
            Try
                ' formatting the table for view
                tblAnaText2.ReadOnly = True
                tblAnaText2.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

                ' hide id column
                tblAnaText2.Columns(0).Visible = False

                ' resize other columns
                Try
                    tblAnaText2.Columns(1).HeaderText = oLanguage.CT("Zusatzfrage")
                Catch
                    ' do nothing
                End Try
                tblAnaText2.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblAnaText2.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

                tblAnaText2.Columns(4).Visible = False

                tblAnaText2.Columns(6).Visible = False
                tblAnaText2.Columns(7).Visible = False
                tblAnaText2.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

            Catch
                ' do nothing
            End Try

            Try
                ' There is no RowCount check here. On an empty grid, Item(0, 0) throws, and the
                ' catch sets sActualId2 to empty, which PopulateSubData2 turns into -99.
                sActualId2 = tblAnaText2.Item(0, 0).Value.ToString
            Catch
                sActualId2 = ""
            End Try
            Try
                tblAnaText2.Rows(0).Selected = True
            Catch
                ' do nothing
            End Try
            PopulateSubData2(sActualId2)

            Try
                ' This overwrites the status that PopulateData set just before. Load restores the
                ' first tab's status afterwards, while a later refresh of only this tab leaves the
                ' second tab's text shown.
                lbStatus.Text = sActualId2 & " - " & tblAnaText2.Item(1, 0).Value.ToString
            Catch
                lbStatus.Text = ""
            End Try

            ' Diable Button if no Data
            If oDatabase.DataRowCount = 0 Then
                ' Same rule as for pbAddRow2: adding an option to the second tab needs a selected
                ' question in tblAnaText2.
                pbAdd2Row2.Enabled = False
            Else
                pbAdd2Row2.Enabled = True
            End If

        End Using

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return

    End Sub

    ''' <summary>
    ''' Rebuilds the options grid tblData for one question: it queries tblAna_auspr by addonfieldid,
    ''' defines six columns, fills the rows, and then decides from tblAna_data whether the move
    ''' arrows may be shown. Column indices used elsewhere: 0 addonfieldid, 1 auspr_codeid, 2 text,
    ''' 3 text copy, 4 up, 5 down.
    ''' </summary>
    Private Sub PopulateSubData(ByVal sID As String)
        ' ####################################################
        ' Daten holen
        ' ####################################################

        Dim sSql As String
        Dim tAddRow As DataGridViewRow
        Dim aData() As String

        ' A blank id is replaced by -99 so SqlNumber always receives a number and the WHERE clause
        ' stays well formed.
        If String.IsNullOrWhiteSpace(sID) Then
            sID = "-99"
        End If

        ' Initialize the statement.
        sSql = "SELECT addonfieldid, auspr_codeid, auspr_text, auspr_text as auspr_text2 FROM tblAna_auspr "

        ' Sorting by auspr_codeid makes each grid row index equal to its code when the codes run
        ' 0, 1, 2 without gaps. SaveDataAnaAuspr relies on this, because it writes the row index
        ' back as auspr_codeid.
        sSql += "WHERE addonfieldid = " & SqlNumber(sID) & " ORDER BY auspr_codeid "

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_auspr")

            ' Get Data 
            oDatabase.SqlDataSet(sSql)

            ' #####################################################################################
            ' Define Table columns
            ' #####################################################################################
            ' Under Mono a grid whose current cell is kept takes no new columns after Clear.
            tblData.CurrentCell = Nothing
            Try
                ' Clear can throw while the grid is still in an edit or selection state, so a
                ' failure is ignored and the columns below are added regardless.
                tblData.Columns.Clear()
            Catch
                ' do nothing
            End Try

            ' Create ID Column Column (ID)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "addonfieldid"
                tblData.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (ID)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "auspr_codeid"
                tColumn.HeaderText = oLanguage.CT("ID")
                tblData.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "auspr_text"
                tColumn.MaxInputLength = 40
                tblData.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana 2)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.MaxInputLength = 40
                tColumn.Name = "auspr_text2"
                tblData.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (up)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                tColumn.Text = "∧"
                tColumn.Name = "up"
                tColumn.ReadOnly = False
                tblData.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (down)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                tColumn.Text = "∨"
                tColumn.Name = "down"
                tColumn.ReadOnly = False
                tblData.Columns.Add(tColumn)
            End Using


            ' #####################################################################################
            ' Add Data to the table
            ' #####################################################################################

            aData = Nothing

            ' add Data
            For nCount1 As Integer = 0 To oDatabase.DataRowCount - 1

                ' get Data
                Call oDatabase.GetDataRow(aData, nCount1)

                ' insert the data into the table
                tAddRow = New DataGridViewRow
                Try
                    ' Column 3 receives the same text as column 2. SaveDataAnaAuspr writes a row
                    ' only when the two differ, when the arrows are visible, or when deleting, so
                    ' a freshly loaded row counts as unchanged.
                    tAddRow.CreateCells(tblData, aData(0), aData(1), aData(2), aData(3), "", "")
                Catch
                End Try
                tblData.Rows.Add(tAddRow)

            Next

        End Using

        ' #####################################################################################
        ' View the requirement and way data and handle suitable excpetions
        ' #####################################################################################
        Try
            ' formatting the table for view
            tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

            ' hide id column
            tblData.Columns(0).Visible = False
            tblData.Columns(1).Visible = True
            ' Code and text columns are made unsortable because the row order must stay the code
            ' order. A user sort would make row indices stop matching codes, and saves and moves
            ' work by index.
            tblData.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblData.Columns(1).ReadOnly = True
            tblData.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblData.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            Try
                ' The text column is titled with the selected question's text so the user sees
                ' which question the options belong to. With no questions, a translated generic
                ' caption is used, and a blank question text leaves the header as it was.
                If tblAnaText.RowCount > 0 Then
                    If Not String.IsNullOrWhiteSpace(tblAnaText.SelectedRows(0).Cells(1).Value.ToString) Then
                        tblData.Columns(2).HeaderText = tblAnaText.SelectedRows(0).Cells(1).Value.ToString
                    End If
                Else
                    tblData.Columns(2).HeaderText = oLanguage.CT("Zusatzfragenausprägung")
                End If
            Catch ex As Exception
                tblData.Columns(2).HeaderText = oLanguage.CT("Zusatzfragenausprägung")
            End Try
            tblData.Columns(2).ReadOnly = True

            tblData.Columns(3).Visible = False
            ' Moving an option swaps texts between codes, which would change what existing
            ' tblAna_data rows refer to. So the arrows are shown only while no tblAna_data row
            ' references this question, and their visibility also tells SaveDataAnaAuspr to write
            ' every row.
            If HasData(sID) Then
                tblData.Columns(4).Visible = False
                tblData.Columns(5).Visible = False
            Else
                tblData.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblData.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If

        Catch
            ' do nothing
        End Try

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return

    End Sub

    ''' <summary>
    ''' Same as PopulateSubData but for tblData2 and tblAnaText2. The arrows are additionally hidden
    ''' when nAdmin is above zero.
    ''' </summary>
    Private Sub PopulateSubData2(ByVal sID As String)
        ' ####################################################
        ' Daten holen
        ' ####################################################

        Dim sSql As String
        Dim tAddRow As DataGridViewRow
        Dim aData() As String

        If String.IsNullOrWhiteSpace(sID) Then
            sID = "-99"
        End If

        ' Initialize the statement.
        sSql = "SELECT addonfieldid, auspr_codeid, auspr_text, auspr_text as auspr_text2 FROM tblAna_auspr "

        sSql += "WHERE addonfieldid = " & SqlNumber(sID) & " ORDER BY auspr_codeid "

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_auspr")

            ' Get Data 
            oDatabase.SqlDataSet(sSql)

            ' #####################################################################################
            ' Define Table columns
            ' #####################################################################################
            Try
                ' Unlike PopulateSubData, no CurrentCell reset comes before this Clear. Any
                ' failure of Clear is ignored in the same way.
                tblData2.Columns.Clear()
            Catch
                ' do nothing
            End Try

            ' Create ID Column Column (ID)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "addonfieldid"
                tblData2.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (ID)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "auspr_codeid"
                tColumn.HeaderText = oLanguage.CT("ID")
                tblData2.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.Name = "auspr_text"
                tColumn.MaxInputLength = 40
                tblData2.Columns.Add(tColumn)
            End Using

            ' Creat TextBox Column (Text Ana 2)
            Using tColumn As New DataGridViewTextBoxColumn
                tColumn.MaxInputLength = 40
                tColumn.Name = "auspr_text2"
                tblData2.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (up)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                tColumn.Text = "∧"
                tColumn.Name = "up"
                tColumn.ReadOnly = False
                tblData2.Columns.Add(tColumn)
            End Using

            ' Creat Button Column (down)
            Using tColumn As New DataGridViewButtonColumn
                tColumn.HeaderText = ""
                tColumn.Text = "∨"
                tColumn.Name = "down"
                tColumn.ReadOnly = False
                tblData2.Columns.Add(tColumn)
            End Using


            ' #####################################################################################
            ' Add Data to the table
            ' #####################################################################################

            aData = Nothing

            ' add Data
            For nCount1 As Integer = 0 To oDatabase.DataRowCount - 1

                ' get Data
                Call oDatabase.GetDataRow(aData, nCount1)

                ' insert the data into the table
                tAddRow = New DataGridViewRow
                Try
                    tAddRow.CreateCells(tblData2, aData(0), aData(1), aData(2), aData(3), "", "")
                Catch
                End Try
                tblData2.Rows.Add(tAddRow)

            Next

        End Using

        ' #####################################################################################
        ' View the requirement and way data and handle suitable excpetions
        ' #####################################################################################
        Try
            ' formatting the table for view
            tblData2.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor

            ' hide id column
            tblData2.Columns(0).Visible = False
            tblData2.Columns(1).Visible = True
            tblData2.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            tblData2.Columns(1).ReadOnly = True
            tblData2.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            tblData2.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            Try
                ' SelectedRows(0) throws when tblAnaText2 has no selection, and the catch then
                ' uses the generic translated caption.
                If Not String.IsNullOrWhiteSpace(tblAnaText2.SelectedRows(0).Cells(1).Value.ToString) Then
                    tblData2.Columns(2).HeaderText = tblAnaText2.SelectedRows(0).Cells(1).Value.ToString
                End If
            Catch ex As Exception
                tblData2.Columns(2).HeaderText = oLanguage.CT("Zusatzfragenausprägung")
            End Try
            tblData2.Columns(2).ReadOnly = True

            tblData2.Columns(3).Visible = False
            ' Besides the tblAna_data check, nAdmin above zero hides the arrows, so a read-only
            ' user cannot reorder options. With arrows hidden, SaveDataAnaAuspr2 writes only
            ' changed rows.
            If HasData(sID) Or nAdmin > 0 Then
                tblData2.Columns(4).Visible = False
                tblData2.Columns(5).Visible = False
            Else
                tblData2.Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                tblData2.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
            End If

        Catch
            ' do nothing
        End Try

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return

    End Sub

    ''' <summary>
    ''' Tells whether tblAna_data holds any row for this question. DISTINCT on the filtered id
    ''' yields at most one row, and a non-empty first value means true. This decides arrow
    ''' visibility and option delete rights.
    ''' </summary>
    Private Function HasData(ByVal sID As String) As Boolean

        Dim sSql As String

        ' Initialize the statement.
        sSql = "SELECT DISTINCT addonfieldid FROM tblAna_data "

        ' SqlNumber formats the id for inclusion in the statement. The same pattern is used by
        ' every query that filters tblAna_data or tblAna_auspr by id.
        sSql += "WHERE addonfieldid = " & SqlNumber(sID) & " "

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_data")

            ' Get Value
            oDatabase.SqlDataSet(sSql)

            If oDatabase.DataRowCount > 0 Then
                Dim aData() As String = Nothing
                Call oDatabase.GetDataRow(aData, 0)
                If aData(0).Length > 0 Then
                    Return True
                End If
            End If

        End Using

        Return False

    End Function

    ''' <summary>
    ''' Runs the same query as HasData and is used where a whole question is about to be deactivated
    ''' or deleted. True blocks deleting the question in DeleteRow and DeleteRow2.
    ''' </summary>
    Private Function IsDataInUse(ByVal sID As String) As Boolean

        Dim sSql As String

        ' Initialize the statement.
        sSql = "SELECT DISTINCT addonfieldid FROM tblAna_data "

        sSql += "WHERE addonfieldid = " & SqlNumber(sID) & " "

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_data")

            ' Get Value
            oDatabase.SqlDataSet(sSql)

            If oDatabase.DataRowCount > 0 Then
                Dim aData() As String = Nothing
                Call oDatabase.GetDataRow(aData, 0)
                If aData(0).Length > 0 Then
                    Return True
                End If
            End If

        End Using

        Return False

    End Function

    ''' <summary>
    ''' Narrows the check to one option code of a question. True means tblAna_data references that
    ''' exact addonfieldid and auspr_codeid pair, which blocks deleting or renaming that option.
    ''' </summary>
    Private Function IsDataInUse(ByVal sID As String, ByVal sCode As String) As Boolean

        Dim sSql As String

        ' Initialize the statement.
        sSql = "SELECT DISTINCT addonfieldid FROM tblAna_data "

        sSql += "WHERE addonfieldid = " & SqlNumber(sID) & " AND auspr_codeid = " & SqlNumber(sCode) & " "

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_data")

            ' Get Value
            oDatabase.SqlDataSet(sSql)

            If oDatabase.DataRowCount > 0 Then
                Dim aData() As String = Nothing
                Call oDatabase.GetDataRow(aData, 0)
                If aData(0).Length > 0 Then
                    Return True
                End If
            End If

        End Using

        Return False

    End Function

    ''' <summary>
    ''' Returns the highest auspr_codeid that tblAna_data uses for this question, or -99 when the
    ''' query gives no row or an empty value. tblData_RowEnter allows deleting only rows whose index
    ''' is above it.
    ''' </summary>
    Private Function MaxDataRowInUse(ByVal sID As String) As Integer

        Dim sSql As String

        ' Initialize the statement.
        sSql = "SELECT MAX(auspr_codeid) FROM tblAna_data "

        sSql += "WHERE addonfieldid = " & SqlNumber(sID)

        ' Initialize a Database object
        Using oDatabase As New Database(Me.tConnection, "tblAna_data")

            ' Get Value
            oDatabase.SqlDataSet(sSql)

            If oDatabase.DataRowCount > 0 Then
                Dim aData() As String = Nothing
                Call oDatabase.GetDataRow(aData, 0)
                If aData(0).Length > 0 Then
                    ' Convert.ToInt32 throws when the column returns a value that is not an
                    ' integer, and no catch here handles it. Callers inside a Try, such as the
                    ' RowEnter handlers, then leave the buttons unchanged.
                    Return Convert.ToInt32(aData(0))
                End If
            End If

        End Using

        Return -99

    End Function

    ''' <summary>
    ''' Form-wide hotkeys. Every handled key falls through to Return True and is consumed, while
    ''' unhandled keys and option checks that fail go to the base implementation. F5, F6 and F7 act
    ''' on the tab currently selected.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' ####################################################
        ' Hotkeys
        ' ####################################################

        Select Case keyData
            ' F1 sets the help keyword, help file and topic-id navigation on the form's
            ' HelpProvider. The index is looked up through WadFunctions.GetHelpIndex.
            Case Keys.F1
                ' ####################################################
                ' Help
                ' ####################################################

                Call hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_zusatzfragenverwaltung"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                Call hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)

            ' F12 saves a PNG of the whole form. The suggested file name is the window title with
            ' invalid characters removed, an underscore, and the ISO date with its dashes dropped,
            ' so yyyy-MM-dd becomes yyyyMMdd.
            Case Keys.F12
                ' ####################################################
                ' Capture window
                ' ####################################################

                Using tDialog As New SaveFileDialog
                    tDialog.Title = Me.Text + " " + oLanguage.CT("als Bild speichern")
                    tDialog.Filter = "PNG (*.png)|*.png"
                    tDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & DateAndTime.Date2ISODate(DateTime.Now).Replace("-", "") & ".png"
                    ' The error log folder of the connection is preferred. When it is blank, the
                    ' application base directory is used.
                    If Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) Then
                        tDialog.InitialDirectory = tConnection.sErrorLogPath
                    Else
                        tDialog.InitialDirectory = Directorys.GetBaseDirectory
                    End If

                    ' The form is drawn into the bitmap before the dialog opens, so the save
                    ' dialog does not appear in the image. Cancelling the dialog simply discards
                    ' the bitmap.
                    Using tBitmap As New Drawing.Bitmap(Me.Width, Me.Height)

                        Dim tRectangle As New Rectangle(New Point(0, 0), New Drawing.Size(Me.Width, Me.Height))
                        Call Me.DrawToBitmap(tBitmap, tRectangle)

                        If tDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                            Call tBitmap.Save(tDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If

                    End Using
                End Using

            ' On the first tab, F5 adds a question. On the other tab, it adds a second-tab
            ' question only when nAdmin is below 1, matching the buttons that Load hides.
            Case Keys.F5
                If tcMain.SelectedTab.Name = "tpAdditionalQuestions" Then
                    AddRow()
                Else
                    If nAdmin < 1 Then Add2Row()
                End If

            ' F6 adds an option to the selected question of the current tab. The second-tab
            ' variant is again limited to nAdmin below 1.
            Case Keys.F6
                If tcMain.SelectedTab.Name = "tpAdditionalQuestions" Then
                    AddRow2()
                Else
                    If nAdmin < 1 Then Add2Row2()
                End If

            ' F7 toggles or deletes the selected question through DeleteRow or Delete2Row. No key
            ' deletes an option, so that is left to the buttons.
            Case Keys.F7
                If tcMain.SelectedTab.Name = "tpAdditionalQuestions" Then
                    DeleteRow()
                Else
                    If nAdmin < 1 Then Delete2Row()
                End If

            Case Keys.Home
                Try
                    ' A missing "Home" key throws KeyNotFoundException, and the catch turns that
                    ' into default key handling, so the option only takes effect when present and
                    ' true.
                    If CBool(oOptions("Home")) Then Me.Close() Else Return MyBase.ProcessCmdKey(msg, keyData)
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.End
                Try
                    If CBool(oOptions("Ende")) Then
                        ' Button2 is the default, so pressing Enter on the question keeps the form
                        ' open. Only an explicit Yes closes it.
                        If MessageBox.Show(oLanguage.CT("Abbrechen ohne Daten speichern?"), "", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                            Me.Close()
                        End If
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Keys.Return
                Try
                    ' With option TabReturn true, Enter is turned into a Tab keystroke so it moves
                    ' focus to the next control instead of its usual action.
                    If CBool(oOptions("TabReturn")) Then SendKeys.Send("{TAB}") Else Return MyBase.ProcessCmdKey(msg, keyData)
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)

        End Select

        ' Reached for F1, F12, F5, F6, F7 and for the Home, End and Return cases that acted, so
        ' these keys do not reach the focused control.
        Return True

    End Function

    ''' <summary>
    ''' Handling DataError with an empty body stops the DataGridView from showing its default error
    ''' dialog for bad cell values, for example during sorting. The three handlers below do the same
    ''' for the other grids.
    ''' </summary>
    Private Sub tblAnaText_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles tblAnaText.DataError
        ' #########################################################################################################################
        ' Interception of errors when sorting DataGrid
        ' #########################################################################################################################

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return
    End Sub

    Private Sub tblData_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles tblData.DataError
        ' #########################################################################################################################
        ' Interception of errors when sorting DataGrid
        ' #########################################################################################################################

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return
    End Sub

    Private Sub tblAnaText2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles tblAnaText2.DataError
        ' #########################################################################################################################
        ' Interception of errors when sorting DataGrid
        ' #########################################################################################################################

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return
    End Sub

    Private Sub tblData2_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles tblData2.DataError
        ' #########################################################################################################################
        ' Interception of errors when sorting DataGrid
        ' #########################################################################################################################

        ' #########################################################################################################################
        ' Cancel/Quit
        ' #########################################################################################################################
        Return
    End Sub

    ''' <summary>
    ''' Shared by both options grids. For the arrow columns 4 and 5, the cell is first painted
    ''' normally and then an icon from the embedded "Bitmaps" resource is drawn over the button
    ''' text. The icon square has a side of cell height minus 6, is centred horizontally and sits 3
    ''' pixels below the top.
    ''' </summary>
    Private Sub tblData_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles tblData.CellPainting, tblData2.CellPainting

        If e.RowIndex > -1 Then
            Select Case e.ColumnIndex

                Case 4
                    ' When Functions.IsMono is true, the default painting is kept, and the button
                    ' shows its text arrow instead of the bitmap.
                    If Functions.IsMono Then Return

                    ' Mark the Formatting as Handled.
                    e.Handled = True
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)

                    Dim resourceManager As Resources.ResourceManager
                    ' The resource base name is the assembly's simple name with spaces replaced by
                    ' underscores, followed by ".Bitmaps". A rename of the assembly or of the
                    ' resource file breaks the lookup.
                    resourceManager = New Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
                    Using oImage As Drawing.Image = CType(resourceManager.GetObject("Up32x32"), Drawing.Image)
                        ' Worked example: a cell at X 100 that is 60 wide and 24 high gives a side
                        ' of 18 and a left edge of 100 + 30 - 9 = 121, with top at Y + 3. The "/"
                        ' divisions yield Double values that are rounded back to Integer.
                        e.Graphics.DrawImage(oImage, New Rectangle(e.CellBounds.X + (e.CellBounds.Width / 2) - ((e.CellBounds.Height - 6) / 2), e.CellBounds.Y + 3, e.CellBounds.Height - 6, e.CellBounds.Height - 6))
                    End Using

                Case 5

                    If Functions.IsMono Then Return

                    ' Mark the Formatting as Handled.
                    e.Handled = True
                    e.Paint(e.CellBounds, DataGridViewPaintParts.All)

                    Dim resourceManager As Resources.ResourceManager
                    resourceManager = New Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(0).Replace(" "c, "_"c) & ".Bitmaps", Me.GetType.Assembly)
                    Using oImage As Drawing.Image = CType(resourceManager.GetObject("Down32x32"), Drawing.Image)
                        e.Graphics.DrawImage(oImage, New Rectangle(e.CellBounds.X + (e.CellBounds.Width / 2) - ((e.CellBounds.Height - 6) / 2), e.CellBounds.Y + 3, e.CellBounds.Height - 6, e.CellBounds.Height - 6))
                    End Using

            End Select
        End If

    End Sub

    Private Sub tblAnaText_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tblAnaText.RowEnter
        ' The options are reloaded only when the entered row belongs to a different question,
        ' which avoids rebuilding tblData when RowEnter fires again for the same row.
        If Not sActualId = tblAnaText(0, e.RowIndex).Value.ToString Then
            sActualId = tblAnaText(0, e.RowIndex).Value.ToString
            Call PopulateSubData(sActualId)

            Try
                lbStatus.Text = tblAnaText.Item(0, tblAnaText.SelectedRows.Item(0).Index).Value.ToString & " - " & tblAnaText.Item(1, tblAnaText.SelectedRows.Item(0).Index).Value.ToString
            Catch ex As Exception
                lbStatus.Text = ""
            End Try
        End If
    End Sub

    Private Sub tblAnaText2_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tblAnaText2.RowEnter
        If Not sActualId2 = tblAnaText2(0, e.RowIndex).Value.ToString Then
            sActualId2 = tblAnaText2(0, e.RowIndex).Value.ToString
            Call PopulateSubData2(sActualId2)

            Try
                lbStatus.Text = tblAnaText2.Item(0, tblAnaText2.SelectedRows.Item(0).Index).Value.ToString & " - " & tblAnaText2.Item(1, tblAnaText2.SelectedRows.Item(0).Index).Value.ToString
            Catch ex As Exception
                lbStatus.Text = ""
            End Try
        End If
    End Sub

    Private Sub tblData_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tblData.RowEnter
        Try
            ' The variable holds the negation of IsDataInUse, so true means tblAna_data does not
            ' reference this option's code. Column 0 gives the question id and column 1 gives the
            ' option code.
            Dim bIsDataInUse As Boolean = Not IsDataInUse(tblData.Item(0, e.RowIndex).Value.ToString, tblData.Item(1, e.RowIndex).Value.ToString)

            ' Decides whether this option may be deleted. For an unused question, it follows the
            ' code check. Otherwise only rows above the highest code in tblAna_data qualify: with
            ' codes 0 to 4 and a maximum used code of 2, rows 3 and 4 are deletable and rows 0 to
            ' 2 are not.
            If Not HasData(tblData.Item(0, e.RowIndex).Value.ToString) Then
                pbDeleteRow2.Enabled = bIsDataInUse
            ElseIf MaxDataRowInUse(tblData.Item(0, e.RowIndex).Value.ToString) < e.RowIndex Then
                pbDeleteRow2.Enabled = True
            Else
                pbDeleteRow2.Enabled = False
            End If

            ' Renaming changes the text stored under a code, so it is allowed only when no
            ' tblAna_data row uses this exact code. Any exception leaves both buttons as they
            ' were.
            pbRename.Enabled = bIsDataInUse
        Catch
        End Try
    End Sub

    Private Sub tblData_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tblData.CellClick
        ' Column 4 is the up arrow and column 5 the down arrow. Clicks reach them only while
        ' PopulateSubData shows the arrows, which means the question is unused in tblAna_data.
        If e.ColumnIndex = 4 Then
            ' Prüfen ob nicht die oberste Zeile
            If e.RowIndex > 0 Then
                ' Änderung der Reihenfolge
                Dim sStep As String = tblData.Item(2, e.RowIndex).Value.ToString
                ' Only the texts in column 2 are swapped, while the codes in column 1 stay in
                ' place. For example, with row 0 "A" and row 1 "B", pressing up on row 1 gives
                ' code 0 "B" and code 1 "A". The save then writes every row, because the arrows
                ' are visible.
                tblData.Item(2, e.RowIndex).Value = tblData.Item(2, e.RowIndex - 1).Value
                tblData.Item(2, e.RowIndex - 1).Value = sStep

                ' Übernehmen der Ansicht
                tblData.EndEdit()
                ' EndEdit commits the cell values before SaveDataAnaAuspr reads column 2. The
                ' question id is taken from the selected row of tblAnaText.
                tblData.Refresh()

                ' Sichern der Reihenfolge
                SaveDataAnaAuspr(tblAnaText.SelectedRows.Item(0).Cells(0).Value.ToString, False)
            End If
        ElseIf e.ColumnIndex = 5 Then
            ' Prüfen ob nicht die unterste Zeile
            If e.RowIndex < tblData.Rows.Count - 1 Then
                ' Änderung der Reihenfolge
                Dim sStep As String = tblData.Item(2, e.RowIndex).Value.ToString
                tblData.Item(2, e.RowIndex).Value = tblData.Item(2, e.RowIndex + 1).Value
                tblData.Item(2, e.RowIndex + 1).Value = sStep

                ' Übernehmen der Ansicht
                tblData.EndEdit()
                tblData.Refresh()

                ' Sichern der Reihenfolge
                SaveDataAnaAuspr(tblAnaText.SelectedRows.Item(0).Cells(0).Value.ToString, False)
            End If
        End If
    End Sub

    Private Sub tblData2_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tblData2.RowEnter
        Try
            ' Same delete and rename rules as tblData_RowEnter, applied to tblData2 and its
            ' buttons.
            Dim bIsDataInUse As Boolean = Not IsDataInUse(tblData2.Item(0, e.RowIndex).Value.ToString, tblData2.Item(1, e.RowIndex).Value.ToString)

            If Not HasData(tblData2.Item(0, e.RowIndex).Value.ToString) Then
                pbDelete2Row2.Enabled = bIsDataInUse
            ElseIf MaxDataRowInUse(tblData2.Item(0, e.RowIndex).Value.ToString) < e.RowIndex Then
                pbDelete2Row2.Enabled = True
            Else
                pbDelete2Row2.Enabled = False
            End If

            pbRename2.Enabled = bIsDataInUse
        Catch
        End Try
    End Sub

    Private Sub tblData2_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles tblData2.CellClick
        If e.ColumnIndex = 4 Then
            ' Prüfen ob nicht die oberste Zeile
            If e.RowIndex > 0 Then
                ' Änderung der Reihenfolge
                Dim sStep As String = tblData2.Item(2, e.RowIndex).Value.ToString
                ' Same text swap as in tblData_CellClick, saved through SaveDataAnaAuspr2 for the
                ' question selected in tblAnaText2.
                tblData2.Item(2, e.RowIndex).Value = tblData2.Item(2, e.RowIndex - 1).Value
                tblData2.Item(2, e.RowIndex - 1).Value = sStep

                ' Übernehmen der Ansicht
                tblData2.EndEdit()
                tblData2.Refresh()

                ' Sichern der Reihenfolge
                SaveDataAnaAuspr2(tblAnaText2.SelectedRows.Item(0).Cells(0).Value.ToString, False)
            End If
        ElseIf e.ColumnIndex = 5 Then
            ' Prüfen ob nicht die unterste Zeile
            If e.RowIndex < tblData2.Rows.Count - 1 Then
                ' Änderung der Reihenfolge
                Dim sStep As String = tblData2.Item(2, e.RowIndex).Value.ToString
                tblData2.Item(2, e.RowIndex).Value = tblData2.Item(2, e.RowIndex + 1).Value
                tblData2.Item(2, e.RowIndex + 1).Value = sStep

                ' Übernehmen der Ansicht
                tblData2.EndEdit()
                tblData2.Refresh()

                ' Sichern der Reihenfolge
                SaveDataAnaAuspr2(tblAnaText2.SelectedRows.Item(0).Cells(0).Value.ToString, False)
            End If
        End If
    End Sub

    Private Sub ActivateRow()
        ' The target grid is chosen from the selected tab, not from the caller, so DeleteRow and
        ' Delete2Row rely on their own tab being shown. The row is the one of the first selected
        ' cell.
        If tcMain.SelectedTab.Name = "tpAdditionalQuestions" Then
            tblAnaText.Item(5, tblAnaText.SelectedCells.Item(0).RowIndex).Value = 1
            ' Reactivating clears the end date, because an empty valid_to is what PopulateData
            ' reads as active. The save then writes valid_to empty, since the Active value 1
            ' converts to True.
            tblAnaText.Item(3, tblAnaText.SelectedCells.Item(0).RowIndex).Value = ""
            tblAnaText.EndEdit()

            SaveDataAnaText(tblAnaText.Item(0, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(1, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(2, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(3, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(5, tblAnaText.SelectedCells.Item(0).RowIndex).Value)
        Else
            ' On the second tab, activation is skipped entirely for nAdmin above zero, so neither
            ' the grid nor the database changes.
            If nAdmin < 1 Then
                tblAnaText2.Item(5, tblAnaText2.SelectedCells.Item(0).RowIndex).Value = 1
                tblAnaText2.Item(3, tblAnaText2.SelectedCells.Item(0).RowIndex).Value = ""
                tblAnaText2.EndEdit()

                SaveDataAnaText(tblAnaText2.Item(0, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(1, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(2, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(3, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(5, tblAnaText2.SelectedCells.Item(0).RowIndex).Value)
            End If
        End If
    End Sub

    Private Sub DeactivateRow()
        If tcMain.SelectedTab.Name = "tpAdditionalQuestions" Then
            tblAnaText.Item(5, tblAnaText.SelectedCells.Item(0).RowIndex).Value = 0
            ' An existing end date is kept. Only a blank one is set to today's short date string,
            ' which SaveDataAnaText converts with String2ISODate before writing.
            If String.IsNullOrWhiteSpace(tblAnaText.Item(3, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString) Then
                tblAnaText.Item(3, tblAnaText.SelectedCells.Item(0).RowIndex).Value = DateTime.Now.ToShortDateString
            End If
            tblAnaText.EndEdit()

            ' All five values are read back from the grid after EndEdit, and the Active cell value
            ' 0 converts to False for the bActive parameter.
            SaveDataAnaText(tblAnaText.Item(0, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(1, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(2, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(3, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText.Item(5, tblAnaText.SelectedCells.Item(0).RowIndex).Value)
        Else
            If nAdmin < 1 Then
                tblAnaText2.Item(5, tblAnaText2.SelectedCells.Item(0).RowIndex).Value = 0
                If String.IsNullOrWhiteSpace(tblAnaText2.Item(3, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString) Then
                    tblAnaText2.Item(3, tblAnaText2.SelectedCells.Item(0).RowIndex).Value = DateTime.Now.ToShortDateString
                End If
                tblAnaText2.EndEdit()

                SaveDataAnaText(tblAnaText2.Item(0, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(1, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(2, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(3, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString, tblAnaText2.Item(5, tblAnaText2.SelectedCells.Item(0).RowIndex).Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Produces the next free question id as a string. With bIvdk true it is MAX + 1 over ids below
    ''' 100000, or "1" when that yields an empty value. Otherwise it is MAX + 1 over all ids, raised
    ''' to at least 100000. It returns "" when the query returns no row.
    ''' </summary>
    Private Function GetNextId(ByVal bIvdk As Boolean) As String

        ' Created without Using, so the Finally block below disposes it on every return path.
        Dim oDatabase As New Database(tConnection, "tblAna_text")
        Dim sSql As String
        Dim aData() As String

        Try
            If bIvdk Then
                ' Get Data
                sSql = "SELECT MAX (addonfieldid) + 1 FROM tblAna_text WHERE addonfieldid < 100000"
                oDatabase.SqlDataSet(sSql)
                If oDatabase.DataRowCount > 0 Then
                    aData = Nothing
                    oDatabase.GetDataRow(aData, 0)
                    If aData(0).Length > 0 Then
                        Return aData(0)
                    Else
                        Return "1"
                    End If
                End If
            Else
                ' Get Data
                sSql = "SELECT MAX (addonfieldid) + 1 FROM tblAna_text"
                oDatabase.SqlDataSet(sSql)
                If oDatabase.DataRowCount > 0 Then
                    aData = Nothing
                    oDatabase.GetDataRow(aData, 0)
                    If aData(0).Length > 0 Then
                        Try
                            ' Worked example: a maximum of 57 gives "58", which is below 100000
                            ' and becomes "100000". A maximum of 100004 gives "100005" unchanged.
                            ' A value Convert cannot parse is returned as read.
                            If Convert.ToInt32(aData(0)) < 100000 Then aData(0) = "100000"
                        Catch
                        End Try
                        Return aData(0)
                    Else
                        Return "100000"
                    End If
                End If
            End If
        Finally
            If Not oDatabase Is Nothing Then oDatabase.Dispose()
        End Try

        Return ""

    End Function

    ''' <summary>
    ''' Writes one question row. Values are collected with AddValue, and InsertUpdate is called
    ''' twice: with True its result goes to the log, and with False the result is kept in sSql. An
    ''' empty final result counts as success.
    ''' </summary>
    Private Function SaveDataAnaText(ByVal sAddonFieldId As String, ByVal sAddonFieldText As String, ByVal sValidFrom As String, ByVal sValidTo As String, ByVal bActive As Boolean) As Boolean

        Dim sSql As String = ""

        Using oDatabase As New Database(tConnection, "tblAna_text")

            ' Get Value
            Call oDatabase.AddValue("addonfieldid", sAddonFieldId, False, False)
            ' With a blank id, the text is replaced by "NULL", passed with the same flags as the
            ' id rather than as quoted text.
            If String.IsNullOrWhiteSpace(sAddonFieldId) Then
                Call oDatabase.AddValue("addonfieldtext", "NULL", False, False)
            Else
                Call oDatabase.AddValue("addonfieldtext", sAddonFieldText, True, False)
            End If
            ' Date literals depend on the database type: SQL Server gets the ISO date plus
            ' "T00:00:00", ODBC gets the ISO date between "#" characters, and other types get the
            ' plain ISO date. The valid_to rules are the same in all three branches.
            Select Case tConnection.nDatabaseTypeIndex
                Case DB_Connection.eDatabaseType.DB_SQL_SERVER
                    Call oDatabase.AddValue("valid_from", DateAndTime.String2ISODate(sValidFrom) & "T00:00:00", True, True)
                    ' For valid_to: an inactive question with blank text gets today's date, an
                    ' inactive question with text gets the given sValidTo, and an active question
                    ' gets an empty value, which PopulateData reads back as active.
                    If Not bActive AndAlso String.IsNullOrWhiteSpace(sAddonFieldText) Then
                        Call oDatabase.AddValue("valid_to", DateAndTime.Date2ISODate(DateTime.Now) & "T00:00:00", True, True)
                    ElseIf Not bActive Then
                        Call oDatabase.AddValue("valid_to", DateAndTime.String2ISODate(sValidTo) & "T00:00:00", True, True)
                    Else
                        Call oDatabase.AddValue("valid_to", "", True, True)
                    End If

                Case DB_Connection.eDatabaseType.DB_ODBC
                    Call oDatabase.AddValue("valid_from", "#" & DateAndTime.String2ISODate(sValidFrom) & "#", False, True)
                    If Not bActive AndAlso String.IsNullOrWhiteSpace(sAddonFieldText) Then
                        Call oDatabase.AddValue("valid_to", "#" & DateAndTime.Date2ISODate(DateTime.Now) & "#", False, True)
                    ElseIf Not bActive Then
                        Call oDatabase.AddValue("valid_to", "#" & DateAndTime.String2ISODate(sValidTo) & "#", False, True)
                    Else
                        Call oDatabase.AddValue("valid_to", "", True, True)
                    End If

                Case Else
                    Call oDatabase.AddValue("valid_from", DateAndTime.String2ISODate(sValidFrom), True, True)
                    If Not bActive AndAlso String.IsNullOrWhiteSpace(sAddonFieldText) Then
                        Call oDatabase.AddValue("valid_to", DateAndTime.Date2ISODate(DateTime.Now), True, True)
                    ElseIf Not bActive Then
                        Call oDatabase.AddValue("valid_to", DateAndTime.String2ISODate(sValidTo), True, True)
                    Else
                        Call oDatabase.AddValue("valid_to", "", True, True)
                    End If
            End Select

            ' Logging
            If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                ' Define Data
                Dim sDataHistory As String = ""

                ' Get History Data
                oDatabase.SqlDataSet("SELECT * FROM tblAna_text WHERE addonfieldid = " & SqlNumber(sAddonFieldId) & " ")
                ' The current stored row is read before the write, so the log entry pairs the new
                ' statement with the previous state of the row.
                oDatabase.GetDataRow(sDataHistory, 0)

                ' Log Change
                Call oLogging.WriteLog(oDatabase.InsertUpdate(oDatabase.GetColumnString, oDatabase.GetValueString, "1", "", True), sDataHistory)
            End If

            ' Save Data
            sSql += oDatabase.InsertUpdate(oDatabase.GetColumnString, oDatabase.GetValueString, "1", "", False)

        End Using

        ' True only when the InsertUpdate call returned empty text. Callers in this form ignore
        ' the result.
        If String.IsNullOrWhiteSpace(sSql) Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Rewrites the options of one question from tblData. The row index is written as auspr_codeid,
    ''' so codes always follow grid order from 0 upward. With bDelete true, codes above the last row
    ''' are removed afterwards.
    ''' </summary>
    Private Function SaveDataAnaAuspr(ByVal sAddonFieldId As String, ByVal bDelete As Boolean) As Boolean

        Dim sSql As String = ""


        ' A row is written when its text in column 2 differs from the copy in column 3, which is
        ' taken at load time. Every row is written while the move column is visible, because a
        ' reorder may have changed the text at any position. Every row is also written when rows
        ' are deleted, because the remaining rows may have moved to other codes.
        Using oDatabase As New Database(tConnection, "tblAna_auspr")

            ' save every line
            For nCounter As Integer = 0 To tblData.RowCount - 1
                ' Button Column changed !
                If tblData.Item(2, nCounter).Value.ToString <> tblData.Item(3, nCounter).Value.ToString Or tblData.Columns(4).Visible = True Or bDelete Then
                    ' clear values
                    Call oDatabase.ClearValues()

                    ' Get Value
                    Call oDatabase.AddValue("addonfieldid", sAddonFieldId, False, False)
                    ' The code comes from the row index, not from column 1. A reorder therefore
                    ' stores each text under its new position, and after a deletion the renumbered
                    ' rows close the gap.
                    Call oDatabase.AddValue("auspr_codeid", nCounter.ToString, False, False)
                    Call oDatabase.AddValue("auspr_text", tblData.Item(2, nCounter).Value.ToString, True, False)

                    ' Logging
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        ' Define Data
                        Dim sDataHistory As String = ""

                        ' Get History Data
                        oDatabase.SqlDataSet("SELECT * FROM tblAna_auspr WHERE addonfieldid = " & SqlNumber(sAddonFieldId) & " AND auspr_codeid = " & nCounter.ToString & " ")
                        ' The old row under this code is read before the write so it can be logged
                        ' together with the statement.
                        oDatabase.GetDataRow(sDataHistory, 0)

                        ' Log Change
                        Call oLogging.WriteLog(oDatabase.InsertUpdate(oDatabase.GetColumnString, oDatabase.GetValueString, "1,2", "", True), sDataHistory)
                    End If

                    ' Save Data
                    sSql += oDatabase.InsertUpdate(oDatabase.GetColumnString, oDatabase.GetValueString, "1,2", "", False)
                End If
            Next

            ' Worked example: five options with codes 0 to 4, one of which was deleted. The four
            ' remaining rows are rewritten as codes 0 to 3, and this DELETE removes every code
            ' above 3, which is the former code 4.
            If bDelete Then
                bDelete = False

                ' Delete all higher rows
                Dim sSqlDelete As String = "DELETE FROM tblAna_auspr WHERE addonfieldid = " & SqlNumber(sAddonFieldId) & " AND auspr_codeid > " & (tblData.RowCount - 1).ToString

                ' Logging
                If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                    ' Define Data
                    Dim sHistoryRows As String = ""

                    ' Get History Data
                    oDatabase.SqlDataSet("SELECT * FROM tblAna_auspr WHERE addonfieldid = " & SqlNumber(sAddonFieldId) & " AND auspr_codeid > " & (tblData.RowCount - 1).ToString)
                    Dim sDataHistory As String = ""
                    For nCount As Integer = 0 To oDatabase.DataRowCount - 1
                        Call oDatabase.GetDataRow(sDataHistory, nCount)
                        sHistoryRows += sDataHistory + Environment.NewLine
                    Next
                    ' The result set used for the history is cleared before ExecuteSql, so the
                    ' delete runs on the same Database object without old rows left in it.
                    oDatabase.ClearDataSet()

                    ' Log Change
                    Call oLogging.WriteLog(sSqlDelete, sHistoryRows)
                End If

                ' Save Data
                sSql += oDatabase.ExecuteSql(sSqlDelete)
            End If

        End Using

        ' True only when every InsertUpdate and the DELETE returned empty text.
        If String.IsNullOrWhiteSpace(sSql) Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Same write and delete logic as SaveDataAnaAuspr, but it reads tblData2 and its arrow column.
    ''' Callers pass the id selected in tblAnaText2.
    ''' </summary>
    Private Function SaveDataAnaAuspr2(ByVal sAddonFieldId As String, ByVal bDelete As Boolean) As Boolean

        Dim sSql As String = ""

        Using oDatabase As New Database(tConnection, "tblAna_auspr")
            ' save every line
            For nCounter As Integer = 0 To tblData2.RowCount - 1
                ' Button Column changed !
                If tblData2.Item(2, nCounter).Value.ToString <> tblData2.Item(3, nCounter).Value.ToString Or tblData2.Columns(4).Visible = True Or bDelete Then
                    ' clear values
                    Call oDatabase.ClearValues()

                    ' Get Value
                    Call oDatabase.AddValue("addonfieldid", sAddonFieldId, False, False)
                    Call oDatabase.AddValue("auspr_codeid", nCounter.ToString, False, False)
                    Call oDatabase.AddValue("auspr_text", tblData2.Item(2, nCounter).Value.ToString, True, False)

                    ' Logging
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        ' Define Data
                        Dim sDataHistory As String = ""

                        ' Get History Data
                        oDatabase.SqlDataSet("SELECT * FROM tblAna_auspr WHERE addonfieldid = " & SqlNumber(sAddonFieldId) & " AND auspr_codeid = " & nCounter.ToString & " ")
                        oDatabase.GetDataRow(sDataHistory, 0)

                        ' Log Change
                        Call oLogging.WriteLog(oDatabase.InsertUpdate(oDatabase.GetColumnString, oDatabase.GetValueString, "1,2", "", True), sDataHistory)
                    End If

                    ' Save Data
                    sSql += oDatabase.InsertUpdate(oDatabase.GetColumnString, oDatabase.GetValueString, "1,2", "", False)
                End If
            Next

            If bDelete Then
                bDelete = False

                ' Delete all higher rows
                Dim sSqlDelete As String = "DELETE FROM tblAna_auspr WHERE addonfieldid = " & SqlNumber(sAddonFieldId) & " AND auspr_codeid > " & (tblData2.RowCount - 1).ToString

                ' Logging
                If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                    ' Define Data
                    Dim sHistoryRows As String = ""

                    ' Get History Data
                    oDatabase.SqlDataSet("SELECT * FROM tblAna_auspr WHERE addonfieldid = " & SqlNumber(sAddonFieldId) & " AND auspr_codeid > " & (tblData2.RowCount - 1).ToString)
                    Dim sDataHistory As String = ""
                    For nCount As Integer = 0 To oDatabase.DataRowCount - 1
                        Call oDatabase.GetDataRow(sDataHistory, nCount)
                        sHistoryRows += sDataHistory + Environment.NewLine
                    Next
                    oDatabase.ClearDataSet()

                    ' Log Change
                    Call oLogging.WriteLog(sSqlDelete, sHistoryRows)
                End If

                ' Save Data
                sSql += oDatabase.ExecuteSql(sSqlDelete)
            End If

        End Using

        If String.IsNullOrWhiteSpace(sSql) Then Return True

        Return False

    End Function

    ''' <summary>
    ''' Removes one question from the first tab, and the id passed in must belong to the selected
    ''' row. A row with blank valid_from is only dropped from the grid. An unused question loses its
    ''' options and then its text row in the database. A used question only has its Active cell set
    ''' to 0.
    ''' </summary>
    Private Sub DeleteRow(ByVal sAddonFieldId As String)

        ' ####################################################
        ' Typ löschen
        ' ####################################################

        Dim sSql As String
        Dim sExecute As String

        If String.IsNullOrWhiteSpace(tblAnaText.Item(2, tblAnaText.SelectedCells.Item(0).RowIndex).Value.ToString) Then
            Try
                ' remove row
                tblAnaText.Rows.RemoveAt(tblAnaText.SelectedCells.Item(0).RowIndex)
                ' adjust idnex
                For nCount As Integer = 0 To tblAnaText.RowCount - 1
                    ' The renumbering of column 0 is replaced right away, because PopulateData
                    ' rebuilds the grid from the database.
                    tblAnaText.Item(0, nCount).Value = (nCount + 1).ToString
                Next
                ' read daten
                Call PopulateData()
            Catch
            End Try
        Else
            ' prüfen ob im ANA verwendet
            If Not IsDataInUse(sAddonFieldId) Then

                ' Delete Items
                sSql = "DELETE FROM tblAna_auspr WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " "

                ' Options are deleted before the question, so no tblAna_auspr rows remain without
                ' their tblAna_text row. Each delete is logged first when "HFG" is true.
                Using oDatabase As New Database(tConnection, "tblAna_text")

                    ' Logging
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        oDatabase.ClearDataSet()
                        Dim sHistoryRows As String = ""
                        oDatabase.SqlDataSet(" SELECT * FROM tblAna_auspr WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " ")
                        Dim sSingleHistoryRow As String = ""
                        For nCount As Integer = 0 To oDatabase.DataRowCount - 1
                            Call oDatabase.GetDataRow(sSingleHistoryRow, nCount)
                            sHistoryRows += sSingleHistoryRow + Environment.NewLine
                        Next
                        Call oLogging.WriteLog(sSql, sHistoryRows)
                    End If

                    ' Execute
                    sExecute = oDatabase.ExecuteSql(sSql) + Environment.NewLine

                    ' sExecute collects the result text of both deletes, separated by a newline.
                    sSql = "DELETE FROM tblAna_text WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " "

                    ' Logging
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        oDatabase.ClearDataSet()
                        Dim sHistoryRows As String = ""
                        oDatabase.SqlDataSet(" SELECT * FROM tblAna_text WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " ")
                        Dim sSingleHistoryRow As String = ""
                        For nCount As Integer = 0 To oDatabase.DataRowCount - 1
                            Call oDatabase.GetDataRow(sSingleHistoryRow, nCount)
                            sHistoryRows += sSingleHistoryRow + Environment.NewLine
                        Next
                        Call oLogging.WriteLog(sSql, sHistoryRows)
                    End If

                    ' Execute
                    sExecute += oDatabase.ExecuteSql(sSql)

                    If Not String.IsNullOrWhiteSpace(sExecute) Then
                        sExecute = sExecute
                    End If

                    ' remove row
                    Try
                        ' remove row
                        tblAnaText.Rows.RemoveAt(tblAnaText.SelectedCells.Item(0).RowIndex)
                        ' adjust idnex
                        For nCount As Integer = 0 To tblAnaText.RowCount - 1
                            tblAnaText.Item(0, nCount).Value = (nCount + 1).ToString
                        Next
                    Catch
                    End Try

                End Using

                ' read data
                Call PopulateData()

            Else
                ' A question in use is not deleted. Only the Active cell changes in the grid, and
                ' nothing is saved here.
                tblAnaText.Item(5, tblAnaText.SelectedCells.Item(0).RowIndex).Value = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Second-tab counterpart of DeleteRow(String): it works on tblAnaText2 and reloads it with
    ''' PopulateData2. The options are deleted before the question row.
    ''' </summary>
    Private Sub DeleteRow2(ByVal sAddonFieldId As String)

        ' ####################################################
        ' Typ löschen
        ' ####################################################

        Dim sSql As String
        Dim sExecute As String

        If String.IsNullOrWhiteSpace(tblAnaText2.Item(2, tblAnaText2.SelectedCells.Item(0).RowIndex).Value.ToString) Then
            Try
                ' remove row
                tblAnaText2.Rows.RemoveAt(tblAnaText2.SelectedCells.Item(0).RowIndex)
                ' adjust idnex
                For nCount As Integer = 0 To tblAnaText2.RowCount - 1
                    tblAnaText2.Item(0, nCount).Value = (nCount + 1).ToString
                Next
                ' read daten
                Call PopulateData2()
            Catch
            End Try
        Else
            ' prüfen ob im ANA verwendet
            If Not IsDataInUse(sAddonFieldId) Then
                ' Cleared before the two deletes append their result text.
                sExecute = ""

                ' Delete Items
                sSql = "DELETE FROM tblAna_auspr WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " "

                Using oDatabase As New Database(tConnection, "tblAna_text")

                    ' Logging
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        oDatabase.ClearDataSet()
                        Dim sHistoryRows As String = ""
                        oDatabase.SqlDataSet(" SELECT * FROM tblAna_auspr WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " ")
                        Dim sSingleHistoryRow As String = ""
                        For nCount As Integer = 0 To oDatabase.DataRowCount - 1
                            Call oDatabase.GetDataRow(sSingleHistoryRow, nCount)
                            sHistoryRows += sSingleHistoryRow + Environment.NewLine
                        Next
                        Call oLogging.WriteLog(sSql, sHistoryRows)
                    End If

                    ' Execute
                    sExecute = oDatabase.ExecuteSql(sSql) + Environment.NewLine

                    sSql = "DELETE FROM tblAna_text WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " "

                    ' Logging
                    If oOptions.ContainsKey("HFG") AndAlso oOptions("HFG") Then
                        oDatabase.ClearDataSet()
                        Dim sHistoryRows As String = ""
                        oDatabase.SqlDataSet(" SELECT * FROM tblAna_text WHERE addonfieldid =" & SqlNumber(sAddonFieldId) & " ")
                        Dim sSingleHistoryRow As String = ""
                        For nCount As Integer = 0 To oDatabase.DataRowCount - 1
                            Call oDatabase.GetDataRow(sSingleHistoryRow, nCount)
                            sHistoryRows += sSingleHistoryRow + Environment.NewLine
                        Next
                        Call oLogging.WriteLog(sSql, sHistoryRows)
                    End If

                    ' Execute
                    sExecute += oDatabase.ExecuteSql(sSql)

                    If Not String.IsNullOrWhiteSpace(sExecute) Then
                        sExecute = sExecute
                    End If

                End Using

                ' remove row
                Try
                    ' remove row
                    tblAnaText2.Rows.RemoveAt(tblAnaText2.SelectedCells.Item(0).RowIndex)
                    ' adjust idnex
                    For nCount As Integer = 0 To tblAnaText2.RowCount - 1
                        tblAnaText2.Item(0, nCount).Value = (nCount + 1).ToString
                    Next
                Catch
                End Try

                ' read data
                Call PopulateData2()
            Else
                tblAnaText2.Item(5, tblAnaText.SelectedCells.Item(0).RowIndex).Value = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds a first-tab question. The input dialog returns the entered text, and blank means
    ''' cancel. The new row is placed at the end with the next id, today as valid_from and Active 1,
    ''' then saved, and the options grid is cleared for it.
    ''' </summary>
    Private Sub AddRow()
        ' ####################################################
        ' Anamnesetyp hinzufügen
        ' ####################################################

        Using oImput As New WadAdditionalQuestionsImput(False, nStyle)

            ' Get Input
            Dim sInput As String = oImput.ShowDialog

            ' Check Reuslt
            If Not String.IsNullOrWhiteSpace(sInput) Then

                ' insert the data into the table
                Using tAddRow As New DataGridViewRow

                    ' get next id
                    Dim sId As String = GetNextId(False)
                    ' sActualId is set before the row is inserted and selected, so the RowEnter
                    ' that follows sees the same id and does not query options. The options grid
                    ' is instead cleared explicitly below.
                    sActualId = sId

                    tAddRow.CreateCells(tblAnaText, sId, sInput, DateTime.Now.ToShortDateString, "", "", 1, "", "")
                    Try
                        ' InsertRange at RowCount appends the row and makes it current. If that
                        ' throws, Rows.Add is used and the first row's text cell is selected
                        ' instead.
                        tblAnaText.Rows.InsertRange(tblAnaText.RowCount, tAddRow)
                        tblAnaText.CurrentCell = tblAnaText.Rows(tblAnaText.RowCount - 1).Cells(1)
                    Catch
                        tblAnaText.Rows.Add(tAddRow)
                        tblAnaText.Rows(0).Cells(1).Selected = True
                    End Try
                    tblAnaText.CurrentRow.Selected = True
                    tblAnaText.Focus()

                    ' Save Data
                    Call SaveDataAnaText(sId, sInput, DateTime.Now.ToShortDateString, "", True)

                    ' The new question has no options yet, so tblData keeps its columns, loses its
                    ' rows, and takes the new question's text as the header of its text column.
                    Try
                        If Not String.IsNullOrWhiteSpace(tblAnaText.SelectedRows(0).Cells(1).Value.ToString) Then
                            tblData.Columns(2).HeaderText = tblAnaText.SelectedRows(0).Cells(1).Value.ToString
                            tblData.Rows.Clear()
                        End If
                    Catch ex As Exception
                        tblData.Columns(2).HeaderText = oLanguage.CT("Zusatzfragenausprägung")
                        tblData.Rows.Clear()
                    End Try

                    Try
                        lbStatus.Text = tblAnaText.Item(0, tblAnaText.SelectedRows.Item(0).Index).Value.ToString & " - " & tblAnaText.Item(1, tblAnaText.SelectedRows.Item(0).Index).Value.ToString
                    Catch ex As Exception
                        lbStatus.Text = ""
                    End Try

                    ' Set Add Row to Enabled
                    pbAddRow2.Enabled = True
                End Using
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Adds an option to the question selected in tblAnaText and saves it. The new code is the
    ''' current row count, so with codes 0 to 2 the new option gets 3, which keeps the codes
    ''' contiguous.
    ''' </summary>
    Private Sub AddRow2()
        ' ####################################################
        ' Ausprägung hinzufügen
        ' ####################################################

        Using oImput As New WadAdditionalQuestionsImput(True, nStyle)

            ' Get Input
            Dim sInput As String = oImput.ShowDialog

            ' Check Reuslt
            If Not String.IsNullOrWhiteSpace(sInput) Then

                ' insert the data into the table
                Using tAddRow As New DataGridViewRow
                    ' Column 3 is left empty so the new row's text differs from its copy and
                    ' SaveDataAnaAuspr writes it even while the arrows are hidden.
                    tAddRow.CreateCells(tblData, tblAnaText.SelectedRows.Item(0).Cells(0).Value.ToString, tblData.RowCount, sInput, "", "", "")
                    Try
                        ' Item(4, 0) throws on an empty grid, and the outer catch then adds the
                        ' row with Rows.Add. Otherwise the row is appended and its text cell
                        ' selected in either branch.
                        If tblData.Item(4, 0).Visible Then
                            Try
                                tblData.Rows.InsertRange(tblData.RowCount, tAddRow)
                                tblData.Rows(tblData.RowCount - 1).Cells(2).Selected = True
                            Catch
                                tblData.Rows.Add(tAddRow)
                                tblData.Rows(tblData.RowCount - 1).Cells(2).Selected = True
                            End Try
                        Else
                            Try
                                tblData.Rows.InsertRange(tblData.RowCount, tAddRow)
                            Catch
                                tblData.Rows.Add(tAddRow)
                            End Try
                            tblData.Rows(tblData.RowCount - 1).Cells(2).Selected = True
                        End If
                    Catch
                        Try
                            tblData.Rows.Add(tAddRow)
                        Catch
                        End Try
                    End Try

                    tblData.Focus()
                    ' EndEdit before the save so SaveDataAnaAuspr reads committed values.
                    tblData.EndEdit()

                    ' Save Row
                    Call SaveDataAnaAuspr(tblAnaText.SelectedRows.Item(0).Cells(0).Value.ToString, False)
                End Using

            End If
        End Using

    End Sub

    ''' <summary>
    ''' Renames the current option. The dialog is prefilled with the existing text. Column 3 still
    ''' holds the loaded text, so the changed row is written under its unchanged code.
    ''' tblData_RowEnter enables this only for codes not used in tblAna_data.
    ''' </summary>
    Private Sub RenameRow()
        ' ####################################################
        ' Ausprägung umbenennen
        ' ####################################################

        Using oImput As New WadAdditionalQuestionsImput(tblData.Item(2, tblData.CurrentCell.RowIndex).Value.ToString, True, nStyle)

            ' Get Input
            Dim sInput As String = oImput.ShowDialog

            ' Check Reuslt
            If Not String.IsNullOrWhiteSpace(sInput) Then

                ' A blank result leaves the option unchanged, so this only runs for a non-blank
                ' entry.
                tblData.Item(2, tblData.CurrentCell.RowIndex).Value = sInput
                tblData.Focus()
                tblData.EndEdit()

                ' Save Row
                Call SaveDataAnaAuspr(tblAnaText.SelectedRows.Item(0).Cells(0).Value.ToString, False)
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Same rename for tblData2, saved for the question selected in tblAnaText2.
    ''' </summary>
    Private Sub RenameRow2()
        ' ####################################################
        ' Ausprägung umbenennen
        ' ####################################################

        Using oImput As New WadAdditionalQuestionsImput(tblData2.Item(2, tblData2.CurrentCell.RowIndex).Value.ToString, True, nStyle)

            ' Get Input
            Dim sInput As String = oImput.ShowDialog

            ' Check Reuslt
            If Not String.IsNullOrWhiteSpace(sInput) Then

                tblData2.Item(2, tblData2.CurrentCell.RowIndex).Value = sInput
                tblData2.Focus()
                tblData2.EndEdit()

                ' Save Row
                Call SaveDataAnaAuspr2(tblAnaText2.SelectedRows.Item(0).Cells(0).Value.ToString, False)
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Second-tab counterpart of AddRow: the id comes from GetNextId(True), which takes the range
    ''' below 100000. The row, save, options grid reset and status work as in AddRow, on tblAnaText2
    ''' and tblData2.
    ''' </summary>
    Private Sub Add2Row()
        ' ####################################################
        ' Anamnesetyp hinzufügen
        ' ####################################################

        Using oImput As New WadAdditionalQuestionsImput(False, nStyle)

            ' Get Input
            Dim sInput As String = oImput.ShowDialog

            ' Check Reuslt
            If Not String.IsNullOrWhiteSpace(sInput) Then

                ' get next id
                Dim sId As String = GetNextId(True)
                ' Set before the row is inserted, as in AddRow, so RowEnter does not reload
                ' tblData2 for the new question.
                sActualId2 = sId

                ' insert the data into the table
                Using tAddRow As New DataGridViewRow
                    tAddRow.CreateCells(tblAnaText2, sId, sInput, DateTime.Now.ToShortDateString, "", "", 1, "", "")
                    Try
                        tblAnaText2.Rows.InsertRange(tblAnaText2.RowCount, tAddRow)
                        tblAnaText2.CurrentCell = tblAnaText2.Rows(tblAnaText2.RowCount - 1).Cells(1)
                    Catch
                        tblAnaText2.Rows.Add(tAddRow)
                        tblAnaText2.Rows(0).Cells(1).Selected = True
                    End Try
                End Using

                tblAnaText2.CurrentRow.Selected = True
                tblAnaText2.Focus()

                ' Save Data
                Call SaveDataAnaText(sId, sInput, DateTime.Now.ToShortDateString, "", True)

                Try
                    If Not String.IsNullOrWhiteSpace(tblAnaText2.SelectedRows(0).Cells(1).Value.ToString) Then
                        tblData2.Columns(2).HeaderText = tblAnaText2.SelectedRows(0).Cells(1).Value.ToString
                        tblData2.Rows.Clear()
                    End If
                Catch ex As Exception
                    tblData2.Columns(2).HeaderText = oLanguage.CT("Zusatzfragenausprägung")
                    tblData2.Rows.Clear()
                End Try

                Try
                    lbStatus.Text = tblAnaText2.Item(0, tblAnaText2.SelectedRows.Item(0).Index).Value.ToString & " - " & tblAnaText2.Item(1, tblAnaText2.SelectedRows.Item(0).Index).Value.ToString
                Catch ex As Exception
                    lbStatus.Text = ""
                End Try

                ' Set Add Row to Enabled
                pbAdd2Row2.Enabled = True
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Second-tab counterpart of AddRow2: the code is tblData2's row count and the row is saved
    ''' through SaveDataAnaAuspr2.
    ''' </summary>
    Private Sub Add2Row2()
        ' ####################################################
        ' Ausprägung hinzufügen
        ' ####################################################

        Using oImput As New WadAdditionalQuestionsImput(True, nStyle)

            ' Get Input
            Dim sInput As String = oImput.ShowDialog

            ' Check Reuslt
            If Not String.IsNullOrWhiteSpace(sInput) Then

                ' insert the data into the table
                Using tAddRow As New DataGridViewRow
                    tAddRow.CreateCells(tblData2, tblAnaText2.SelectedRows.Item(0).Cells(0).Value.ToString, tblData2.RowCount, sInput, "", "", "")
                    Try
                        ' The visibility test reads tblData's arrow cell. When tblData has no rows
                        ' it throws, and the outer catch falls back to Rows.Add on tblData2.
                        If tblData.Item(4, 0).Visible Then
                            Try
                                tblData2.Rows.InsertRange(tblData2.RowCount, tAddRow)
                                tblData2.Rows(tblData2.RowCount - 1).Cells(2).Selected = True
                            Catch
                                tblData2.Rows.Add(tAddRow)
                                tblData2.Rows(tblData2.RowCount - 1).Cells(2).Selected = True
                            End Try
                        Else
                            Try
                                tblData2.Rows.InsertRange(tblData2.RowCount, tAddRow)
                            Catch
                                tblData2.Rows.Add(tAddRow)
                            End Try
                            tblData2.Rows(tblData2.RowCount - 1).Cells(2).Selected = True
                        End If
                    Catch
                        Try
                            tblData2.Rows.Add(tAddRow)
                        Catch
                        End Try
                    End Try
                End Using

                tblData2.Focus()
                tblData2.EndEdit()

                ' Save Row
                Call SaveDataAnaAuspr2(tblAnaText2.SelectedRows.Item(0).Cells(0).Value.ToString, False)

            End If
        End Using

    End Sub

    ''' <summary>
    ''' F7 and delete-button action for the first tab, which works as a toggle. An inactive question
    ''' is reactivated. An active one in use is deactivated. An active unused one is deleted after
    ''' confirmation, or deactivated when the user declines.
    ''' </summary>
    Private Sub DeleteRow()
        Dim nRow As Integer

        ' Get Selected Row
        Try
            ' The selected row is preferred and the current row is the fallback. With neither,
            ' nothing happens.
            nRow = tblAnaText.SelectedRows.Item(0).Index
        Catch
            Try
                nRow = tblAnaText.CurrentRow.Index
            Catch
                Return
            End Try
        End Try

        ' Try Activate Row and Delete if needed
        Try
            ' The Active cell holds 1 or 0 and converts to Boolean in the If. A Nothing value or
            ' another failure lands in the catch, which reactivates the row.
            If tblAnaText.Item(5, nRow).Value Then
                If IsDataInUse(tblAnaText.Item(0, nRow).Value.ToString) Then
                    Call DeactivateRow()
                Else
                    If MessageBox.Show(oLanguage.CT("Diese Zusatzfrage ist nicht in Verwendung!") + Environment.NewLine + oLanguage.CT("Wollen Sie die Zusatzfrage löschen?"), oLanguage.CT("Zusatzfragenverwaltung"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Call DeleteRow(tblAnaText.Item(0, nRow).Value.ToString)
                    Else
                        Call DeactivateRow()
                    End If
                End If
            Else
                Call ActivateRow()
            End If
        Catch
            Call ActivateRow()
        End Try

        Try
            ' When the handled row is the one whose options are shown, the method returns here.
            ' Otherwise it commits and refreshes the grid's edit state.
            If sActualId = tblAnaText.Item(0, nRow).Value.ToString Then
                Return
            End If
        Catch
        End Try

        tblAnaText.EndEdit()
        tblAnaText.RefreshEdit()
        Return

    End Sub

    ''' <summary>
    ''' Deletes the option of the first selected cell in tblData unless tblAna_data uses its code.
    ''' The rows are renumbered and then saved with bDelete true, which rewrites every code and
    ''' removes the now surplus highest one.
    ''' </summary>
    Private Sub DeleteRow2()
        ' ####################################################
        ' Ausprägung löschen
        ' ####################################################

        If IsDataInUse(tblData.Item(0, tblData.SelectedCells.Item(0).RowIndex).Value.ToString, tblData.Item(1, tblData.SelectedCells.Item(0).RowIndex).Value.ToString) Then Return

        ' remove row
        Try
            ' remove row
            tblData.Rows.RemoveAt(tblData.SelectedCells.Item(0).RowIndex)
            ' adjust idnex
            For nCount As Integer = 0 To tblData.RowCount - 1
                ' Codes in column 1 are renumbered to match the row order. For example, deleting
                ' row 1 of codes 0, 1, 2 leaves codes 0, 1, and the save deletes the old code 2.
                tblData.Item(1, nCount).Value = nCount.ToString
            Next
        Catch
        End Try

        ' Save Row
        tblData.EndEdit()
        tblData.Refresh()

        ' Save Row
        Call SaveDataAnaAuspr(tblAnaText.SelectedRows.Item(0).Cells(0).Value.ToString, True)

    End Sub

    ''' <summary>
    ''' Second-tab counterpart of DeleteRow(). ActivateRow and DeactivateRow choose the grid from
    ''' the selected tab, so this works as intended while the second tab is shown, which is the only
    ''' place its button and F7 call it.
    ''' </summary>
    Private Sub Delete2Row()
        ' ####################################################
        ' Anamnesetyp löschen
        ' ####################################################
        Dim nRow As Integer

        ' Get Selected Row
        Try
            nRow = tblAnaText2.SelectedRows.Item(0).Index
        Catch
            Try
                nRow = tblAnaText2.CurrentRow.Index
            Catch
                Return
            End Try
        End Try

        ' Try Activate Row and Delete if needed
        Try
            If tblAnaText2.Item(5, nRow).Value Then
                If IsDataInUse(tblAnaText2.Item(0, nRow).Value.ToString) Then
                    Call DeactivateRow()
                Else
                    If MessageBox.Show(oLanguage.CT("Diese Zusatzfrage ist nicht in Verwendung!") + Environment.NewLine + oLanguage.CT("Wollen Sie die Zusatzfrage löschen?"), oLanguage.CT("Zusatzfragenverwaltung"), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                        Call DeleteRow2(tblAnaText2.Item(0, nRow).Value.ToString)
                    Else
                        Call DeactivateRow()
                    End If
                End If
            Else
                Call ActivateRow()
            End If
        Catch
            Call ActivateRow()
        End Try

        Try
            If sActualId2 = tblAnaText2.Item(0, nRow).Value.ToString Then
                Return
            End If
        Catch
        End Try

        tblAnaText2.EndEdit()
        tblAnaText2.RefreshEdit()
        Return

    End Sub

    ''' <summary>
    ''' Second-tab counterpart of DeleteRow2: it checks the code in tblData2, renumbers, and saves
    ''' with bDelete true through SaveDataAnaAuspr2.
    ''' </summary>
    Private Sub Delete2Row2()
        ' ####################################################
        ' Ausprägung löschen
        ' ####################################################

        If IsDataInUse(tblData2.Item(0, tblData2.SelectedCells.Item(0).RowIndex).Value.ToString, tblData2.Item(1, tblData2.SelectedCells.Item(0).RowIndex).Value.ToString) Then Return

        ' remove row
        Try
            ' remove row
            tblData2.Rows.RemoveAt(tblData2.SelectedCells.Item(0).RowIndex)
            ' adjust idnex
            For nCount As Integer = 0 To tblData2.RowCount - 1
                tblData2.Item(1, nCount).Value = nCount.ToString
            Next
        Catch
        End Try

        ' Save Row
        tblData2.EndEdit()
        tblData2.Refresh()

        ' Save Row
        Call SaveDataAnaAuspr2(tblAnaText2.SelectedRows.Item(0).Cells(0).Value.ToString, True)

    End Sub

    Private Sub tcMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcMain.Selecting
        ' Selecting fires before the new tab is shown, so the status already reflects the incoming
        ' tab's selected question. It is empty when that grid has no selection.
        If e.TabPage.Name = "tpAdditionalQuestions" Then
            Try
                lbStatus.Text = tblAnaText.Item(0, tblAnaText.SelectedRows.Item(0).Index).Value.ToString & " - " & tblAnaText.Item(1, tblAnaText.SelectedRows.Item(0).Index).Value.ToString
            Catch ex As Exception
                lbStatus.Text = ""
            End Try
        Else
            Try
                lbStatus.Text = tblAnaText2.Item(0, tblAnaText2.SelectedRows.Item(0).Index).Value.ToString & " - " & tblAnaText2.Item(1, tblAnaText2.SelectedRows.Item(0).Index).Value.ToString
            Catch ex As Exception
                lbStatus.Text = ""
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Cell tooltips are enabled only while a grid has focus. The same pair of handlers exists for
    ''' each of the four grids.
    ''' </summary>
    Private Sub tblData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.GotFocus
        tblData.ShowCellToolTips = True
    End Sub

    Private Sub tblData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.LostFocus
        tblData.ShowCellToolTips = False
    End Sub

    Private Sub tblData2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData2.GotFocus
        tblData2.ShowCellToolTips = True
    End Sub

    Private Sub tblData2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData2.LostFocus
        tblData2.ShowCellToolTips = False
    End Sub

    Private Sub tblAnaText_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblAnaText.GotFocus
        tblAnaText.ShowCellToolTips = True
    End Sub

    Private Sub tblAnaText_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblAnaText.LostFocus
        tblAnaText.ShowCellToolTips = False
    End Sub

    Private Sub tblAnaText2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblAnaText2.GotFocus
        tblAnaText2.ShowCellToolTips = True
    End Sub

    Private Sub tblAnaText2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblAnaText2.LostFocus
        tblAnaText2.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' The Language instance created with the form is disposed with it.
    ''' </summary>
    Private Sub WadAdditionalQuestionsEdit_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

        ' Dispose Language
        If Not oLanguage Is Nothing Then oLanguage.Dispose()

    End Sub

End Class
