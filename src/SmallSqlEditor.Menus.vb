' Menu handlers that turn the table and column lists of the current connection into SQL text for
' the editor, rewrite quoting and qualification in that text, and switch grid display options.
' Most generators read coTables, coColumns and mnuColumsNewLine, pass every identifier through
' SetBrecket, and insert at the caret through dfEditor.SelectedText. Names listed in dicView are
' views, and the TRUNCATE, DELETE, INSERT and UPDATE builders produce nothing for them. MenuClick
' and the system-tables toggle each rebuild dbData, both combo boxes and dicView, and then test
' the connection by asking for the database version.
Imports Controls1
Imports System.Text.RegularExpressions

Partial Public Class SmallSqlEditor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the quote pair from the menu caption, which is the translated label wrapped in one of
    ''' three quote characters; any other caption yields two spaces, so names come out unquoted.
    ''' Existing quote characters are removed first, and each "." becomes close+"."+open so every
    ''' part of a dotted name is quoted separately, e.g. with "[]" the name "dbo.Orders" becomes
    ''' "[dbo.Orders]" and then "[dbo].[Orders]". With the space pair the outer Trim removes the
    ''' padding and the replacement trims back to ".", leaving "dbo.Orders" as it was.
    ''' </summary>
    Private Function SetBrecket(sName As String) As String
        Dim sBrecket As String
        Select Case mnuBrecket.Text
            Case """" & oLanguage.CT("Klammerung") & """"
                sBrecket = """"""
            Case "[" & oLanguage.CT("Klammerung") & "]"
                sBrecket = "[]"
            Case "`" & oLanguage.CT("Klammerung") & "`"
                sBrecket = "``"
            Case Else
                sBrecket = "  "
        End Select

        sName = sName.Replace("""", "").Replace("[", "").Replace("]", "").Replace("`", "")
        ' Substring(0, 1) and Substring(1, 1) need a two-character pair, which every Select branch
        ' above supplies.
        sName = (sBrecket.Substring(0, 1) & sName.Trim() & sBrecket.Substring(1, 1)).Trim.Replace(".", (sBrecket.Substring(1, 1) & "." & sBrecket.Substring(0, 1)).Trim)

        Return sName
    End Function

    ''' <summary>
    ''' Builds a table-qualified list of every column, e.g. "[T].[a], [T].[b] ", and puts it in
    ''' place of the "*" of each SELECT in the whole editor text.
    ''' </summary>
    Private Sub mnuExpandColumn2_Click(sender As Object, e As EventArgs) Handles mnuExpandColumn2.Click
        Dim sColumn As String = ""

        Try
            For i As Integer = 0 To coColumns.Items.Count - 1 Step 1
                If Not String.IsNullOrWhiteSpace(sColumn) Then
                    sColumn &= ", "
                    If mnuColumsNewLine.Checked Then
                        sColumn &= Environment.NewLine
                    End If
                End If

                sColumn &= SetBrecket(coTables.Text) & "." & SetBrecket(coColumns.Items(i).ToString())
            Next

            ' The trailing space or newline keeps the following FROM apart from the last column.
            If mnuColumsNewLine.Checked AndAlso Not String.IsNullOrWhiteSpace(sColumn) Then
                sColumn &= Environment.NewLine
            ElseIf Not String.IsNullOrWhiteSpace(sColumn) Then
                sColumn &= " "
            End If

            ' Only the "*" of a select list (after SELECT, DISTINCT or TOP n) is replaced.
            dfEditor.Text = Regex.Replace(dfEditor.Text, "(\bselect\s+(?:distinct\s+)?(?:top\s+\d+\s+)?)\*", Function(m As Match) m.Groups(1).Value & sColumn, RegexOptions.IgnoreCase)
        Catch
            'ignore
        End Try
    End Sub

    ''' <summary>
    ''' Prefixes every whole occurrence of each column name with the trimmed table name. The
    ''' lookbehind skips names already preceded by a word character or a dot, so "T.a" is not
    ''' prefixed again, and Regex.Escape makes special characters in names match literally. The
    ''' table name is inserted without quoting.
    ''' </summary>
    Private Sub mnuTablename_Click(sender As Object, e As EventArgs) Handles mnuTablename.Click
        For i As Integer = 0 To coColumns.Items.Count - 1 Step 1
            dfEditor.Text = Regex.Replace(dfEditor.Text, "(?<![\w.])" & Regex.Escape(coColumns.Items(i).ToString()) & "(?!\w)", Function(m As Match) coTables.Text.Trim() & "." & m.Value)
        Next
    End Sub

    ''' <summary>
    ''' Quotes every occurrence of each column name in the editor. Existing quoted forms are
    ''' unwrapped first, so a name that was already quoted is not wrapped twice by the second
    ''' Replace.
    ''' </summary>
    Private Sub mnuColumname_Click(sender As Object, e As EventArgs) Handles mnuColumname.Click
        Dim sBrecket As String
        Select Case mnuBrecket.Text
            Case """" & oLanguage.CT("Klammerung") & """"
                sBrecket = """"""
            Case "[" & oLanguage.CT("Klammerung") & "]"
                sBrecket = "[]"
            Case "`" & oLanguage.CT("Klammerung") & "`"
                sBrecket = "``"
            Case Else
                sBrecket = "  "
        End Select

        For i As Integer = 0 To coColumns.Items.Count - 1 Step 1
            ' With the two-space pair this step looks for " name " and the next step pads each
            ' occurrence with a space on both sides.
            dfEditor.Text = dfEditor.Text.Replace(sBrecket.Substring(0, 1) & coColumns.Items(i).ToString() & sBrecket.Substring(1, 1), coColumns.Items(i).ToString())
            dfEditor.Text = dfEditor.Text.Replace(coColumns.Items(i).ToString(), sBrecket.Substring(0, 1) & coColumns.Items(i).ToString() & sBrecket.Substring(1, 1))
        Next
    End Sub

    ''' <summary>
    ''' Same unwrap-then-wrap sequence as mnuColumname_Click, applied to the current table name
    ''' only.
    ''' </summary>
    Private Sub mnuTablename2_Click(sender As Object, e As EventArgs) Handles mnuTablename2.Click
        Dim sBrecket As String
        Select Case mnuBrecket.Text
            Case """" & oLanguage.CT("Klammerung") & """"
                sBrecket = """"""
            Case "[" & oLanguage.CT("Klammerung") & "]"
                sBrecket = "[]"
            Case "`" & oLanguage.CT("Klammerung") & "`"
                sBrecket = "``"
            Case Else
                sBrecket = "  "
        End Select

        dfEditor.Text = dfEditor.Text.Replace(sBrecket.Substring(0, 1) & coTables.Text.Trim() & sBrecket.Substring(1, 1), coTables.Text.Trim())
        dfEditor.Text = dfEditor.Text.Replace(coTables.Text.Trim(), sBrecket.Substring(0, 1) & coTables.Text.Trim() & sBrecket.Substring(1, 1))
    End Sub

    Private Sub mnuSingleQuote_Click(sender As Object, e As EventArgs) Handles mnuSingleQuote.Click
        ' Changes every double quote in the whole text, including any inside string literals.
        dfEditor.Text = dfEditor.Text.Replace("""", "'")
    End Sub

    Private Sub mnuDoubleQuote_Click(sender As Object, e As EventArgs) Handles mnuDoubleQuote.Click
        dfEditor.Text = dfEditor.Text.Replace("'", """")
    End Sub

    ''' <summary>
    ''' Inserts at the caret, replacing any selection; for a view nothing is inserted.
    ''' </summary>
    Private Sub mnuTruncate_Click(sender As Object, e As EventArgs) Handles mnuTruncate.Click
        If Not dicView.ContainsKey(coTables.Text) Then
            dfEditor.SelectedText = "TRUNCATE TABLE " & SetBrecket(coTables.Text)
        End If
    End Sub

    ''' <summary>
    ''' Builds one TRUNCATE statement per table, skipping views. A separator is added only when text
    ''' already exists and the current item is not a view, so views leave no empty statements.
    ''' Tables A, view V, B give "TRUNCATE TABLE A ;" + newline + "TRUNCATE TABLE B", and the last
    ''' statement has no terminator.
    ''' </summary>
    Private Sub mnuTruncate2_Click(sender As Object, e As EventArgs) Handles mnuTruncate2.Click
        Try
            Dim sSql As String = ""
            For i As Integer = 0 To coTables.Items.Count - 1 Step 1
                If Not String.IsNullOrWhiteSpace(sSql) AndAlso Not dicView.ContainsKey(coTables.Items(i).ToString()) Then
                    If mnuColumsNewLine.Checked Then
                        sSql &= Environment.NewLine
                        sSql &= ";" & Environment.NewLine
                    Else
                        sSql &= " ;" & Environment.NewLine
                    End If
                End If

                If Not dicView.ContainsKey(coTables.Items(i).ToString()) Then
                    sSql &= "TRUNCATE TABLE " & SetBrecket(coTables.Items(i).ToString())
                End If
            Next

            dfEditor.SelectedText = sSql
        Catch
            'ignore
        End Try
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        If Not dicView.ContainsKey(coTables.Text) Then
            ' The statement ends at "= " so the user types the comparison value; the current
            ' column is the key.
            dfEditor.SelectedText = "DELETE FROM " & SetBrecket(coTables.Text) & " WHERE " & SetBrecket(coColumns.Text) & " = "
        End If
    End Sub

    ''' <summary>
    ''' The VALUES list reuses the column list in lower case as placeholders, e.g. "([Id], [Name] )
    ''' VALUES ([id], [name] )". Me.Refresh repaints the form before building.
    ''' </summary>
    Private Sub mnuInsert_Click(sender As Object, e As EventArgs) Handles mnuInsert.Click
        Dim sColumn As String = ""

        Me.Refresh()
        Try
            If Not dicView.ContainsKey(coTables.Text) Then
                For i As Integer = 0 To coColumns.Items.Count - 1 Step 1
                    If Not String.IsNullOrWhiteSpace(sColumn) Then
                        sColumn &= ", "
                        If mnuColumsNewLine.Checked Then
                            sColumn &= Environment.NewLine
                        End If
                    End If

                    sColumn &= SetBrecket(coColumns.Items(i).ToString())
                Next

                If mnuColumsNewLine.Checked AndAlso Not String.IsNullOrWhiteSpace(sColumn) Then
                    ' In newline mode the list is framed by line breaks so each column sits on its
                    ' own line between the parentheses.
                    sColumn = Environment.NewLine & sColumn & Environment.NewLine
                ElseIf Not String.IsNullOrWhiteSpace(sColumn) Then
                    sColumn &= " "
                End If

                dfEditor.SelectedText = "INSERT INTO " & SetBrecket(coTables.Text) & " (" & sColumn & ") VALUES (" & sColumn.ToLower & ")"
            End If
        Catch
            'ignore
        End Try
    End Sub

    ''' <summary>
    ''' Each column gets an empty " = " for the user to fill, e.g. "UPDATE [T] SET [a] = , [b] =
    ''' WHERE ". The trailing space added below separates the last "=" from WHERE.
    ''' </summary>
    Private Sub mnuUpdate2_Click(sender As Object, e As EventArgs) Handles mnuUpdate2.Click
        Dim sColumn As String = ""

        Me.Refresh()
        Try
            If Not dicView.ContainsKey(coTables.Text) Then
                For i As Integer = 0 To coColumns.Items.Count - 1 Step 1
                    If Not String.IsNullOrWhiteSpace(sColumn) Then
                        sColumn &= ", "
                        If mnuColumsNewLine.Checked Then
                            sColumn &= Environment.NewLine
                        End If
                    End If
                    sColumn &= SetBrecket(coColumns.Items(i).ToString()) & " = "
                Next

                If mnuColumsNewLine.Checked AndAlso Not String.IsNullOrWhiteSpace(sColumn) Then
                    sColumn = Environment.NewLine & sColumn & Environment.NewLine
                ElseIf Not String.IsNullOrWhiteSpace(sColumn) Then
                    sColumn &= " "
                End If

                dfEditor.SelectedText = "UPDATE " & SetBrecket(coTables.Text) & " SET " & sColumn & "WHERE "
            End If
        Catch
            'ignore
        End Try
    End Sub

    ''' <summary>
    ''' The current column is used in both SET and WHERE, and both values are left blank.
    ''' </summary>
    Private Sub mnuUpdate_Click(sender As Object, e As EventArgs) Handles mnuUpdate.Click
        Me.Refresh()

        Try
            If Not dicView.ContainsKey(coTables.Text) Then
                If mnuColumsNewLine.Checked Then
                    dfEditor.SelectedText = "UPDATE " & SetBrecket(coTables.Text) & " SET " & Environment.NewLine & SetBrecket(coColumns.Text) & " = " & Environment.NewLine & " WHERE " & SetBrecket(coColumns.Text) & " = "
                Else
                    dfEditor.SelectedText = "UPDATE " & SetBrecket(coTables.Text) & " SET " & SetBrecket(coColumns.Text) & " =  WHERE " & SetBrecket(coColumns.Text) & " = "
                End If
            End If
        Catch
            'ignore
        End Try
    End Sub

    ''' <summary>
    ''' There is no view check here, because selecting from a view is allowed.
    ''' </summary>
    Private Sub mnuSelectAll_Click(sender As Object, e As EventArgs) Handles mnuSelectAll.Click
        Me.Refresh()

        dfEditor.SelectedText = "SELECT * FROM " & SetBrecket(coTables.Text)
    End Sub

    ''' <summary>
    ''' Same list construction as mnuInsert_Click, but it is not limited to tables, so views can be
    ''' selected too.
    ''' </summary>
    Private Sub mnuSelect_Click(sender As Object, e As EventArgs) Handles mnuSelect.Click
        Dim sColumn As String = ""

        Me.Refresh()
        Try
            For i As Integer = 0 To coColumns.Items.Count - 1 Step 1
                If Not String.IsNullOrWhiteSpace(sColumn) Then
                    sColumn &= ", "
                    If mnuColumsNewLine.Checked Then
                        sColumn &= Environment.NewLine
                    End If
                End If
                sColumn &= SetBrecket(coColumns.Items(i).ToString())
            Next

            If mnuColumsNewLine.Checked AndAlso Not String.IsNullOrWhiteSpace(sColumn) Then
                sColumn = Environment.NewLine & sColumn & Environment.NewLine
            ElseIf Not String.IsNullOrWhiteSpace(sColumn) Then
                sColumn &= " "
            End If

            dfEditor.SelectedText = "SELECT " & sColumn & "FROM " & SetBrecket(coTables.Text)
        Catch ex As Exception
            'ignore
        End Try
    End Sub

    Private Sub mnuSelectConvert_Click(sender As Object, e As EventArgs) Handles mnuSelectConvert.Click
        Dim sColumn As String = ""

        Me.Refresh()
        Try
            Dim sColumns As String() = Nothing
            Dim sValues As String() = Nothing
            ' GetColumns fills two arrays read in parallel: names in sColumns and a type
            ' description in sValues at the same index.
            dbData.GetColumns(sColumns, sValues)

            'column span
            For y As Integer = 0 To coColumns.Items.Count() - 1 Step 1
                If Not String.IsNullOrWhiteSpace(sColumn) Then
                    sColumn &= ", "
                    If mnuColumsNewLine.Checked Then
                        sColumn &= Environment.NewLine
                    End If
                End If

                Dim sTyp As String = ""
                Try
                    For iCount As Integer = 0 To sColumns.Length - 1 Step 1
                        ' Quote characters are removed from the stored name before comparing, so
                        ' quoted and plain names match; if several entries match, the last one
                        ' decides the type.
                        If sColumns(iCount).Replace("[", "").Replace("]", "").Replace("`", "").Replace("""", "") = coColumns.Items(y).ToString() Then
                            ' The type is the first space-separated token. If the second token
                            ' contains "(", tokens are joined without spaces until one contains
                            ' ")", e.g. "decimal (10, 2) NOT NULL" becomes "decimal(10,2)". A
                            ' description of one token throws on index 1, and the inner Catch
                            ' keeps the first token.
                            Dim sColumnsInfo As String() = sValues(iCount).Trim().Split(" "c)

                            sTyp = sColumnsInfo(0)
                            Try
                                If sColumnsInfo(1).Contains("(") Then
                                    For ix As Integer = 1 To sColumnsInfo.Length - 1 Step 1
                                        sTyp &= sColumnsInfo(ix)
                                        If sColumnsInfo(ix).Contains(")") Then Exit For
                                    Next
                                End If
                            Catch ex As Exception
                                'ignore
                            End Try
                        End If
                    Next
                Catch ex As Exception
                    'ignore
                End Try

                ' Columns with no match fall back to varchar(50), so every column still gets a
                ' CAST.
                If String.IsNullOrWhiteSpace(sTyp) Then
                    sTyp = "varchar(50)"
                End If

                sColumn &= "CAST(" & SetBrecket(coColumns.Items(y).ToString()) & " AS " & sTyp & ") AS " & SetBrecket(coColumns.Items(y).ToString())
            Next

            If mnuColumsNewLine.Checked AndAlso Not String.IsNullOrWhiteSpace(sColumn) Then
                sColumn = Environment.NewLine & sColumn & Environment.NewLine
            ElseIf Not String.IsNullOrWhiteSpace(sColumn) Then
                sColumn &= " "
            End If

            dfEditor.SelectedText = "SELECT " & sColumn & "FROM " & SetBrecket(coTables.Text)
        Catch ex As Exception
            'ignore
        End Try
    End Sub

    ''' <summary>
    ''' Adds one submenu entry per stored connection name. MenuClick later uses the entry's text as
    ''' the key into dicConnection. Each entry is kept in oHandler so the form's Closing handler can
    ''' detach MenuClick again.
    ''' </summary>
    Private Sub AddConnection()
        Dim oMenuItem As New ToolStripMenuItem

        For Each sKey As String In dicConnection.Keys
            oMenuItem = New ToolStripMenuItem()
            oMenuItem.ForeColor = Me.mnuConnection.ForeColor
            oMenuItem.Name = "mnu" & sKey
            oMenuItem.Text = sKey
            Me.mnuConnection.DropDownItems.Add(oMenuItem)

            AddHandler oMenuItem.Click, AddressOf MenuClick
            Me.oHandler.Add(oMenuItem)
        Next
    End Sub

    ''' <summary>
    ''' Switches to the clicked connection. It resets the search position, clears both lists and
    ''' dicView, and builds a new dbData before loading tables and views.
    ''' </summary>
    Private Sub MenuClick(sender As Object, e As EventArgs)
        Dim sName As String = CType(sender, ToolStripMenuItem).Text

        nSearchColumn = 0
        nSearchRow = 0

        tConnection = dicConnection(sName)


        coColumns.Items.Clear()
        coColumns.Text = ""
        coTables.Items.Clear()
        coTables.Text = ""
        dicView.Clear()

        dbData = New cynedex.Database(tConnection, "Data")

        Dim sTables As String() = Nothing

        Try
            dbData.GetTables(sTables, bSystemTables)

            ' Single quotes are removed from names returned by the database before they are
            ' listed.
            For Each sTable As String In sTables
                coTables.Items.Add(sTable.Replace("'", ""))
            Next
        Catch
            'ignore
        End Try

        Try
            ' The first item is chosen before views are appended, so the default is a table. With
            ' no tables Items(0) throws and the text stays empty.
            coTables.Text = coTables.Items(0).ToString()
        Catch
            'ignore
        End Try

        sTables = Nothing

        Try
            dbData.GetViews(sTables, bSystemTables)
            For Each sTable As String In sTables
                coTables.Items.Add(sTable.Replace("'", ""))
                ' Views are recorded in dicView so the DML generators skip them. A duplicate name
                ' makes Add throw, which ends the loop and leaves later views out of the list.
                dicView.Add(sTable.Replace("'", ""), "")
            Next
        Catch
            'ignore
        End Try

        If coTables.Items.Count = 0 Then
            coTables.Enabled = False
        Else
            coTables.Enabled = True
        End If

        Try
            ' A version query doubles as the connection test. A non-empty result marks the
            ' connection live and turns the indicator green. An empty result stores the last error
            ' in sGlobalError and shows it in the status label. An exception sets the indicator
            ' red.
            Dim sVersion As String = dbData.GetDBVersion
            If Not String.IsNullOrWhiteSpace(sVersion) Then
                lbConnect.Text = oLanguage.CT("Verbunden")
                pbRed.Picture = PushButton.ePicture.Button_24x24_Green
                tConnection.bConnection = True
                ' DoEvents lets the label and picture repaint before the handler returns.
                Application.DoEvents()
            Else
                'disconnet
                tConnection.bConnection = False
                lbConnect.Text = ""
                sGlobalError = dbData.GetLastError
                lbStatus.Text = oLanguage.CT("Fehler") & " : " & dbData.GetLastError
            End If
        Catch
            tConnection.bConnection = False
            lbConnect.Text = ""
            pbRed.Picture = PushButton.ePicture.Button_24x24_Red
            tConnection.bConnection = False
            Application.DoEvents()
        End Try
    End Sub

    ''' <summary>
    ''' Detaches MenuClick from every item added by AddConnection. An item that fails the cast ends
    ''' the loop silently.
    ''' </summary>
    Private Sub SmallSqlEditor_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            For Each oItem As Object In oHandler
                RemoveHandler CType(oItem, ToolStripMenuItem).Click, AddressOf MenuClick
            Next
        Catch
            'Ignore
        End Try
    End Sub

    Private Sub ConnectionStringAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuConnectionString.Click
        Try
            ' If dbData is Nothing or the call throws, an empty box is shown instead.
            MessageBox.Show(dbData.ConnectionString(), "Connection String", MessageBoxButtons.OK)
        Catch
            MessageBox.Show("", "Connection String", MessageBoxButtons.OK)
        End Try
    End Sub

    Private Sub DatenbankversionAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles mnuDatabaseVersion.Click
        ' Opens a separate Database for the current connection and disposes it at End Using;
        ' dbData is left as it is.
        Using db = New Database(tConnection, "")

            MessageBox.Show(db.GetDBVersion(), "Datenbank")
        End Using
    End Sub

    ''' <summary>
    ''' Displayed-cell widths and fill mode exclude each other. Unchecking mnuAllColumns raises its
    ''' own CheckStateChanged, whose Else branch resets to None only when this item is also
    ''' unchecked, so the mode set here is kept.
    ''' </summary>
    Private Sub AutomatischeZeilenbreiteToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles mnuAutomaticColumnW.CheckStateChanged
        If mnuAutomaticColumnW.Checked Then
            mnuAllColumns.Checked = False
            tblEditor.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            tblEditor.Refresh()
        Else
            If mnuAllColumns.Checked = False Then
                tblEditor.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                tblEditor.Refresh()
            End If
        End If
    End Sub

    Private Sub AutomatischeZeilenhöheToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles mnuAutomaticColumnH.CheckStateChanged
        If mnuAutomaticColumnH.Checked Then
            Try
                tblEditor.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
                tblEditor.Refresh()
            Catch
                'ignore
            End Try
        Else
            Try
                tblEditor.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
                tblEditor.Refresh()
            Catch
                'ignore
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the width handler. Fill mode unchecks the displayed-cells option, and None is
    ''' applied only when neither option is on.
    ''' </summary>
    Private Sub AlleZeilenanzeigenToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles mnuAllColumns.CheckStateChanged
        If mnuAllColumns.Checked Then
            mnuAutomaticColumnW.Checked = False
            tblEditor.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Else
            If mnuAutomaticColumnW.Checked = False Then
                tblEditor.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                tblEditor.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' bSystemTables is passed to GetTables and GetViews below, so the lists are reloaded for the
    ''' same connection. The reload repeats MenuClick's steps but keeps the search position.
    ''' </summary>
    Private Sub SystemtabellenAnzeigenToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles mnuSystemTables.CheckStateChanged
        If mnuSystemTables.Checked Then
            bSystemTables = True
        Else
            bSystemTables = False
        End If

        Try
            coColumns.Items.Clear()
            coColumns.Text = ""
            coTables.Items.Clear()
            coTables.Text = ""
            dicView.Clear()

            dbData = New cynedex.Database(tConnection, "Data")

            Dim sTables As String() = Nothing

            Try
                dbData.GetTables(sTables, bSystemTables)
                For Each sTable As String In sTables
                    coTables.Items.Add(sTable.Replace("'", ""))
                Next
            Catch
                'ignore
            End Try

            Try
                coTables.Text = coTables.Items(0).ToString()
            Catch
                'ignore
            End Try

            sTables = Nothing

            Try
                dbData.GetViews(sTables, bSystemTables)
                For Each sTable As String In sTables
                    coTables.Items.Add(sTable.Replace("'", ""))
                    dicView.Add(sTable.Replace("'", ""), "")
                Next
            Catch
                'ignore
            End Try

            If coTables.Items.Count = 0 Then
                coTables.Enabled = False
            Else
                coTables.Enabled = True
            End If

            Try
                Dim sVersion As String = dbData.GetDBVersion
                If Not String.IsNullOrWhiteSpace(sVersion) Then
                    lbConnect.Text = oLanguage.CT("Verbunden")
                    pbRed.Picture = PushButton.ePicture.Button_24x24_Green
                    tConnection.bConnection = True
                    Application.DoEvents()
                Else
                    'disconnet
                    tConnection.bConnection = False
                    lbConnect.Text = ""
                    sGlobalError = dbData.GetLastError
                    lbStatus.Text = oLanguage.CT("Fehler") & " : " & dbData.GetLastError
                End If
            Catch
                tConnection.bConnection = False
                lbConnect.Text = ""
                pbRed.Picture = PushButton.ePicture.Button_24x24_Red
                tConnection.bConnection = False
                Application.DoEvents()
            End Try
        Catch
            'ignore
        End Try
    End Sub

    Private Sub mnuTransaction_Click(sender As Object, e As EventArgs) Handles mnuTransaction.Click
        ' The resource base name is the assembly's simple name with spaces turned to underscores
        ' plus ".Bitmaps", e.g. "My App" gives "My_App.Bitmaps". The image on the run-script
        ' button shows whether transaction mode is on.
        Dim resource As New System.Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(0).Replace(" "c, "_"c) + ".Bitmaps", Me.GetType().Assembly)
        If mnuTransaction.Checked Then
            pbScript.Image = (CType(resource.GetObject("NewRightTransaction20x20"), System.Drawing.Image))
        Else
            pbScript.Image = (CType(resource.GetObject("NewRight20x20"), System.Drawing.Image))
        End If
    End Sub

    ''' <summary>
    ''' Switches the result grid between read-only and editable. Editing also allows adding and
    ''' deleting rows and shows a translated marker label.
    ''' </summary>
    Private Sub DatenBearbeitenToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles mnuEdit.CheckStateChanged
        If mnuEdit.Checked Then
            Try
                tblEditor.ReadOnly = False
                tblEditor.AllowUserToAddRows = True
                tblEditor.AllowUserToDeleteRows = True
                lbReadOnly.Text = oLanguage.CT("Bearbeiten")
                tblEditor.Refresh()
            Catch
                'Ignore
            End Try
        Else
            Try
                tblEditor.ReadOnly = True
                tblEditor.AllowUserToAddRows = False
                tblEditor.AllowUserToDeleteRows = False
                lbReadOnly.Text = ""
                tblEditor.Refresh()
            Catch
                'Ignore
            End Try
        End If
    End Sub


    Private Sub tblEditor_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles tblEditor.CellValueChanged
        ' For other database types, each edited cell appends an UPDATE built from the whole row to
        ' the editor text, with a ";" terminator.
        If tConnection.nDatabaseTypeIndex <> DB_Connection.eDatabaseType.DB_SQLITE Then
            dfEditor.Text &= UpdateFullRow(e.ColumnIndex, e.RowIndex, False).Trim & ";"
        Else
            'Only if rowid, ctid  is at the end of row
            If Not String.IsNullOrWhiteSpace(tblEditor.Rows(e.RowIndex).Cells(tblEditor.Columns.Count - 1).Value.ToString) Then
                ' For SQLite, the UPDATE for the single value is appended only when the last grid
                ' column, which holds the row identifier, has a value.
                dfEditor.Text &= UpdateValue(e.ColumnIndex, e.RowIndex).Trim & ";"
            End If
        End If
    End Sub
End Class
