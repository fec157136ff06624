''' <summary>
''' Shows a grid of database rows for the user to pick one, and exposes the first-column value of
''' the chosen row through Selected. The constructor sets the mode: vehicle categories, reaction
''' categories filtered by the sTestart code, or report aliases when bReports is set. On Load the
''' form reads the style, colour and language options, calls PopulateData to bind the grid, then
''' preselects the row whose first cell equals sActualValue. Save, a double-click or an enabled Home
''' key store the first cell of the selected row and close the form. Cancel and an enabled End key
''' close it without storing anything, so Selected stays empty. F12 saves a PNG image of the form.
''' </summary>
Public Class WadSelection : Inherits System.Windows.Forms.Form

#Region "Deklarations"
    ''' <summary>
    ''' Supplies the Style setting, the translated captions through CT, and FormChangeLanguage; it
    ''' is disposed in WadSelection_Disposed.
    ''' </summary>
    Private oLanguage As New Language
    ''' <summary>
    ''' Gives PopulateData its Database access and gives the F12 screenshot its default folder
    ''' through sErrorLogPath.
    ''' </summary>
    Private tConnection As DB_Connection = Nothing
    ''' <summary>
    ''' Holds the back colour for alternating grid rows; it is set in Load before PopulateData
    ''' applies it.
    ''' </summary>
    Private oAlternatingRowsColor As Color

    ''' <summary>
    ''' Starts as an empty dictionary, so Load's ContainsKey calls still work when a constructor
    ''' receives Nothing for the options.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private sLanguageId As String

    ''' <summary>
    ''' An empty value, with bReports False, selects the vehicle category query; any other value
    ''' selects a reaction category query.
    ''' </summary>
    Private sTestart As String = ""
    ''' <summary>
    ''' Holds the caller's result; it stays "" unless a save, double-click or Home confirmation sets
    ''' it from the first grid column.
    ''' </summary>
    Private sSelected As String = ""
    Private bReports As Boolean
    ''' <summary>
    ''' When not blank, Load selects the first grid row whose first cell text equals this value.
    ''' </summary>
    Private sActualValue As String = ""
#End Region

#Region "Properties"

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Property Selected() As String - Gibt zurück 
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    Public ReadOnly Property Selected() As String
        Get
            ' After the form closes, callers read this to get the picked first-column value, or ""
            ' if the user cancelled.
            Return sSelected
        End Get
    End Property

#End Region

#Region "Constructor"
    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), Optional ByVal sTestart As String = "") - Template 
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="tConnection">Pflicht</param>
    ''' <param name="oOptions">Pflicht</param>
    ''' <param name="sTestart">Optional</param>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), Optional ByVal sTestart As String = "")
        ' InitializeComponent has to run before FormChangeLanguage so the controls to be
        ' translated already exist.
        MyBase.New()
        InitializeComponent()
        ' Without options the form keeps its empty dictionary and the default Style, and Load
        ' later falls back to its default colour and language.
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                ' Style is set before FormChangeLanguage so the language pass uses the caller's
                ' style.
                Me.oLanguage.Style = oOptions("Style")
            End If
            Me.oOptions = oOptions
        End If

        ' Change the language settings
        Me.oLanguage.FormChangeLanguage(Me, "")

        ' Both sActualValue and bReports stay at their defaults, so no row is preselected and the
        ' vehicle or reaction queries are used.
        Me.tConnection = tConnection
        Me.sTestart = sTestart
        Me.bReports = False
    End Sub
    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sTestart As String, ByVal sActualValue As String)
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="tConnection">Pflicht</param>
    ''' <param name="oOptions">Pflicht</param>
    ''' <param name="sTestart">Pflicht</param>
    ''' <param name="sActualValue">Pflicht</param>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sTestart As String, ByVal sActualValue As String)
        ' Same setup as the first constructor, but it also keeps a value to preselect once the
        ' grid is filled.
        MyBase.New()
        InitializeComponent()
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = oOptions("Style")
            End If
            Me.oOptions = oOptions
        End If

        ' Change the language settings
        Me.oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        ' Load later compares each row's first cell against this value.
        Me.sActualValue = sActualValue
        Me.sTestart = sTestart
        Me.bReports = False
    End Sub
    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bReports As Boolean)
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="tConnection">Pflicht</param>
    ''' <param name="oOptions">Pflicht</param>
    ''' <param name="bReports">Pflicht</param>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal bReports As Boolean)
        ' Report mode: PopulateData lists report aliases instead of symbols.
        MyBase.New()
        InitializeComponent()
        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = oOptions("Style")
            End If
            Me.oOptions = oOptions
        End If

        ' Change the language settings
        Me.oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        ' sTestart is cleared, but PopulateData tests bReports first, so the report query is
        ' chosen whenever bReports is True.
        Me.sTestart = ""
        Me.bReports = bReports
        ' The caption is set after FormChangeLanguage, so this translated title is the last
        ' caption applied to the form.
        Me.Text = Me.oLanguage.CT("Bericht löschen")
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Private Sub WadSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load - Initializing the Form
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="sender">Pflicht</param>
    ''' <param name="e">Pflicht</param>
    Private Sub WadSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' get selected form options
        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The stored option is passed to Color.FromArgb as a packed ARGB value.
            Me.oAlternatingRowsColor = Color.FromArgb(Me.oOptions("AlternatingRowsColor"))
        Else
            ' Fixed RGB fallback colour, used when no AlternatingRowsColor option is given.
            Me.oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        If Me.oOptions.ContainsKey("language") Then
            ' The language id is spliced into each SQL query's LangID filter in PopulateData.
            Me.sLanguageId = Me.oOptions("language").ToString
        Else
            Me.sLanguageId = "2001"
        End If

        ' PopulateData needs sLanguageId and the row colour, so it must run after both are set
        ' above.
        Me.PopulateData()

        ' Preselection runs only after the grid is bound. If the query failed, the grid has no
        ' rows and the loop does nothing.
        If Not String.IsNullOrWhiteSpace(sActualValue) Then
            For intRow As Integer = 0 To Me.tblData.Rows.Count - 1
                If Me.tblData.Rows(intRow).Cells(0).Value.ToString() = Me.sActualValue Then
                    Me.tblData.Rows(intRow).Selected = True
                    ' Stops at the first match, so among duplicate first-cell values only the
                    ' earliest row is selected.
                    Exit Sub
                End If
            Next
        End If

    End Sub

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click

        ' With nothing selected, sSelected keeps its previous value, which is "" unless set
        ' earlier, and the form still closes.
        If Me.tblData.SelectedRows.Count > 0 Then
            Me.sSelected = Me.tblData.Item(0, Me.tblData.SelectedRows(0).Index).Value.ToString
        End If
        Me.Close()

    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean - Processes a command key
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="msg">Pflicht</param>
    ''' <param name="keyData">Pflicht</param>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Every branch that does not call MyBase.ProcessCmdKey falls through to Return True, which
        ' marks the key as handled.
        Select Case keyData

            ' F12 saves a screenshot of the form as a PNG file.
            Case Keys.F12 : Using SaveDialog As SaveFileDialog = New SaveFileDialog
                    SaveDialog.Title = Me.Text & " " & Me.oLanguage.CT("als Bild speichern")
                    SaveDialog.Filter = "PNG (*.png)|*.png"
                    ' The default name is the form title with invalid file-name characters
                    ' removed, then "_", then the current ISO date with its dashes taken out, then
                    ' ".png".
                    SaveDialog.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now).Replace("-", "") & ".png"

                    ' Uses the connection's log folder when one is set, and the application's base
                    ' directory otherwise.
                    If Not String.IsNullOrEmpty(Me.tConnection.sErrorLogPath) Then
                        SaveDialog.InitialDirectory = Me.tConnection.sErrorLogPath
                    Else
                        SaveDialog.InitialDirectory = Directorys.GetBaseDirectory()
                    End If

                    ' The bitmap has the full outer size of the form, so the title bar and borders
                    ' are included.
                    Using bmpMyBitmap As New Bitmap(Me.Width, Me.Height)
                        Dim rectDrawArea As New Rectangle(New Point(0, 0), New Size(Me.Width, Me.Height))

                        ' The image is captured before the save dialog opens, so the dialog does
                        ' not appear in it.
                        Me.DrawToBitmap(bmpMyBitmap, rectDrawArea)

                        If SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then bmpMyBitmap.Save(SaveDialog.FileName, System.Drawing.Imaging.ImageFormat.Png)
                    End Using

                    ' End of using SaveDialog
                End Using

            ' Home confirms the current row only when the Home option is True. If the option is
            ' missing or no row is selected, the exception is caught and the key gets normal
            ' handling.
            Case Keys.Home
                ' Confirm dialog
                Try
                    If Me.oOptions("Home") Then
                        Me.sSelected = Me.tblData.Item(0, Me.tblData.SelectedRows(0).Index).Value.ToString
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            ' End closes without a selection only when the Ende option is True. A missing key gets
            ' normal handling through the Catch.
            Case Keys.End
                ' Cancel
                Try
                    If Me.oOptions("Ende") Then
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            ' With TabReturn enabled, Enter becomes a Tab press that moves focus, and the Enter
            ' key itself is swallowed.
            Case Keys.Enter
                Try
                    If Me.oOptions("TabReturn") Then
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

        ' no further processing
        Return True

    End Function

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Private Sub PopulateData() - Populates the data
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    Private Sub PopulateData()

        ' There are three modes. Symbol lookup applies when there is no test code and no report
        ' flag. The report list is chosen whenever bReports is set. Reaction lookup covers any
        ' other sTestart.
        If String.IsNullOrEmpty(Me.sTestart) AndAlso Not Me.bReports Then
            ' The table name given here must match the name read back from GetDataSet.Tables
            ' below.
            Using db As New Database(Me.tConnection, "tblData")
                Dim strSql As String = "SELECT vehicle_short, vehicle_def FROM tblVehicleCat WHERE LangID = " & Me.sLanguageId & " ORDER BY vehicle_short "

                ' The grid is bound only when SqlDataSet returns a blank string. Otherwise the
                ' grid stays unbound and empty.
                If String.IsNullOrWhiteSpace(db.SqlDataSet(strSql)) Then
                    Me.tblData.DataSource = db.GetDataSet.Tables("tblData")
                    Me.tblData.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor

                    ' Column 0 holds the short symbol and column 1 its description; the code
                    ' relies on this order matching the SELECT list.
                    Me.tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    Me.tblData.Columns(0).HeaderText = Me.oLanguage.CT("Symbol")
                    Me.tblData.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Me.tblData.Columns(1).HeaderText = Me.oLanguage.CT("SymbolBeschreibung")
                End If
                ' End of using db
            End Using

        ElseIf Me.bReports Then
            ' The report list has a single column, and that is the value Selected returns in this
            ' mode.
            Using db As New Database(Me.tConnection, "tblReportOptions")
                Dim strSql As String = "SELECT list_alias FROM tblReportOptions"

                If String.IsNullOrWhiteSpace(db.SqlDataSet(strSql)) Then
                    Me.tblData.DataSource = db.GetDataSet.Tables("tblReportOptions")
                    Me.tblData.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor

                    Me.tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Me.tblData.Columns(0).HeaderText = Me.oLanguage.CT("Zu löschender Bericht")
                End If
                ' End of using db
            End Using

        Else
            Using db As New Database(Me.tConnection, "tblData")
                Dim strSql As String

                ' The order of the checks matters. "5" lists every active reaction. "2" maps to
                ' testart 6. Codes above 5 match exactly. Any other code also includes testart 5;
                ' for example "3" gives testart = 3 OR testart = 5.
                If Me.sTestart = "5" Then
                    strSql = "SELECT react_symbol, react_definition FROM tblReactionCat WHERE activekey = 1 AND LangID = " & Me.sLanguageId & " ORDER BY reactid "
                ElseIf Me.sTestart = "2" Then
                    strSql = "SELECT react_symbol, react_definition FROM tblReactionCat WHERE activekey = 1 AND testart = 6 AND LangID = " & Me.sLanguageId & " ORDER BY reactid "
                ElseIf System.Convert.ToInt32(Me.sTestart) > 5 Then
                    strSql = "SELECT react_symbol, react_definition FROM tblReactionCat WHERE activekey = 1 AND testart = " & Me.sTestart & " AND LangID = " & Me.sLanguageId & " ORDER BY reactid "
                Else
                    strSql = "SELECT react_symbol, react_definition FROM tblReactionCat WHERE activekey = 1 AND (testart = " & Me.sTestart & " OR testart = 5) AND LangID = " & Me.sLanguageId & " ORDER BY reactid "
                End If

                ' As in the other branches, a non-blank return from SqlDataSet leaves the grid
                ' unbound.
                If String.IsNullOrWhiteSpace(db.SqlDataSet(strSql)) Then
                    Me.tblData.DataSource = db.GetDataSet.Tables("tblData")
                    Me.tblData.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor

                    Me.tblData.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    Me.tblData.Columns(0).HeaderText = Me.oLanguage.CT("Symbol")
                    Me.tblData.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    Me.tblData.Columns(1).HeaderText = Me.oLanguage.CT("SymbolBeschreibung")
                End If
                ' End of using db
            End Using
        End If

    End Sub

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Private Sub tblData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblData.CellDoubleClick - Handles Celldoubleclick event of the DataGridView
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="sender">Pflicht</param>
    ''' <param name="e">Pflicht</param>
    Private Sub tblData_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblData.CellDoubleClick
        ' The guard keeps SelectedRows(0) from being read when no row is selected.
        If Me.tblData.SelectedRows.Count = 0 Then Exit Sub
        ' Column 0 is read whatever cell was clicked, so the result is the row's symbol or report
        ' alias.
        Me.sSelected = Me.tblData.Item(0, Me.tblData.SelectedRows(0).Index).Value.ToString
        Me.Close()
    End Sub

    '' Error handler
    Private Sub tblData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblData.DataError
    End Sub

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Private Sub tblData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.GotFocus - Handles Gotfocus event of the DataGridView
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="sender">Pflicht</param>
    ''' <param name="e">Pflicht</param>
    Private Sub tblData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.GotFocus
        ' Cell tooltips are shown only while the grid has focus, and LostFocus turns them off
        ' again.
        Me.tblData.ShowCellToolTips = True
    End Sub

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Private Sub tblData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.LostFocus - handles LostFocus event of the DataGridView
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="sender">Pflicht</param>
    ''' <param name="e">Pflicht</param>
    Private Sub tblData_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblData.LostFocus
        Me.tblData.ShowCellToolTips = False
    End Sub

    ''' <summary>
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' Private Sub WadSelection_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed - Disposing the Form
    ''' +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    ''' </summary>
    ''' <param name="sender">Pflicht</param>
    ''' <param name="e">Pflicht</param>
    Private Sub WadSelection_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' The Language object is owned by the form and released together with it.
        If Me.oLanguage IsNot Nothing Then
            Me.oLanguage.Dispose()
        End If

    End Sub

#End Region

End Class
