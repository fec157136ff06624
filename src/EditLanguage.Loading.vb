' Builds the language editor form: each constructor picks a language database file beside the
' program, points one shared connection at it and creates the table wrappers that use it. On load,
' the language combo box is filled and set to the default language, and then PopulateLanguage
' reloads all four grids for that language. Each grid has its own Database wrapper on the same
' connection. PopulateLanguage is skipped while bStart is True, and it sets bPopulate to True for
' the duration of a refill.
Imports cynedex.Functions
Imports cynedex.Directorys
Imports cynedex.Files

Partial Public Class EditLanguage
	Inherits System.Windows.Forms.Form

	Private WithEvents oImport As OfficeImput

  Private tConnection As New DB_Connection
  Private oLanguage As New Language
  Private sActualLanguage As String = ""
  Private bPopulate As Boolean = True
  Private sActualGroup As String = ""
  ''' <summary>
  ''' Field initializers run before InitializeComponent, so this holds the form's inherited default
  ''' BackColor rather than any colour the designer assigns.
  ''' </summary>
  Private oBackColor As Color = Me.BackColor
  Private tBackground As New Background
  Private nStyle As Integer = 0
  Private bMessage As Boolean = False

  Private bStart As Boolean = False

	''' <summary>
	''' The four constructors differ only in whether a style and an alternating row colour are
	''' passed; WhiteSmoke is used when no colour is given.
	''' </summary>
	Public Sub New()
		InitializeComponent()
    Me.prbStat.Visible = False
    Me.lbStat2.Text = ""
    Me.oLanguage.FormChangeLanguage(Me, "")
    Me.oAlternatingRowsColor = Color.WhiteSmoke
    ' InitConnection must run before the Database objects are created, because each one is given
    ' tConnection. Its Boolean result is discarded, so the wrappers are built even when no
    ' database file or provider was found.
    Me.InitConnection()
    Me.dbLanguage = New Database(Me.tConnection, "")
    Me.dbLanguage1 = New Database(Me.tConnection, "")
    Me.dbLanguage2 = New Database(Me.tConnection, "")
    Me.dbLanguage3 = New Database(Me.tConnection, "")
    Me.dbLanguage4 = New Database(Me.tConnection, "")
    Me.dbLanguageSettings = New Database(Me.tConnection, "LANGUAGE_SETTINGS")
    ' bMessage is raised when either zoom factor is not exactly 100 percent. For example, a
    ' setting of 1.25 gives CInt(125), which sets the flag, while 1.004 rounds to 100 and leaves
    ' it clear.
    If CInt(Me.oLanguage.GetZoomSetting * 100) <> 100 Then Me.bMessage = True
    If DesktopDpiZoom() <> 100 Then Me.bMessage = True
  End Sub

  Public Sub New(ByVal oAlternatingRowsColor As Color)
    InitializeComponent()
    Me.prbStat.Visible = False
    Me.lbStat2.Text = ""
    Me.oLanguage.FormChangeLanguage(Me, "")
    Me.oAlternatingRowsColor = oAlternatingRowsColor
    Me.InitConnection()
    Me.dbLanguage = New Database(Me.tConnection, "")
    Me.dbLanguage1 = New Database(Me.tConnection, "")
    Me.dbLanguage2 = New Database(Me.tConnection, "")
    Me.dbLanguage3 = New Database(Me.tConnection, "")
    Me.dbLanguage4 = New Database(Me.tConnection, "")
    Me.dbLanguageSettings = New Database(Me.tConnection, "LANGUAGE_SETTINGS")
    If CInt(Me.oLanguage.GetZoomSetting * 100) <> 100 Then Me.bMessage = True
    If DesktopDpiZoom() <> 100 Then Me.bMessage = True
  End Sub

  Public Sub New(ByVal nStyle As Integer)
    InitializeComponent()
    Me.prbStat.Visible = False
    Me.lbStat2.Text = ""
    ' The style is set on oLanguage before FormChangeLanguage, so the form is translated with that
    ' style.
    Me.oLanguage.Style = nStyle
    Me.nStyle = nStyle
    Me.oLanguage.FormChangeLanguage(Me, "")
    Me.oAlternatingRowsColor = Color.WhiteSmoke
    Me.InitConnection()
    Me.dbLanguage = New Database(Me.tConnection, "")
    Me.dbLanguage1 = New Database(Me.tConnection, "")
    Me.dbLanguage2 = New Database(Me.tConnection, "")
    Me.dbLanguage3 = New Database(Me.tConnection, "")
    Me.dbLanguage4 = New Database(Me.tConnection, "")
    Me.dbLanguageSettings = New Database(Me.tConnection, "LANGUAGE_SETTINGS")
    If CInt(Me.oLanguage.GetZoomSetting * 100) <> 100 Then Me.bMessage = True
    If DesktopDpiZoom() <> 100 Then Me.bMessage = True
  End Sub

  Public Sub New(ByVal nStyle As Integer, ByVal oAlternatingRowsColor As Color)
    InitializeComponent()
    Me.prbStat.Visible = False
    Me.lbStat2.Text = ""
    Me.oLanguage.Style = nStyle
    Me.nStyle = nStyle
    Me.oLanguage.FormChangeLanguage(Me, "")
    Me.oAlternatingRowsColor = oAlternatingRowsColor
    Me.InitConnection()
    Me.dbLanguage = New Database(Me.tConnection, "")
    Me.dbLanguage1 = New Database(Me.tConnection, "")
    Me.dbLanguage2 = New Database(Me.tConnection, "")
    Me.dbLanguage3 = New Database(Me.tConnection, "")
    Me.dbLanguage4 = New Database(Me.tConnection, "")
    Me.dbLanguageSettings = New Database(Me.tConnection, "LANGUAGE_SETTINGS")
    If CInt(Me.oLanguage.GetZoomSetting * 100) <> 100 Then Me.bMessage = True
    If DesktopDpiZoom() <> 100 Then Me.bMessage = True
  End Sub

  Private Sub EditLanguage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
    Me.PopulateLanguageSelection()
    ' bStart is cleared only after the combo box text has been set; PopulateLanguage returns at
    ' once while bStart is True.
    Me.bStart = False
    Me.PopulateLanguage(Me.coLanguage.Text)
  End Sub

  ''' <summary>
  ''' Fills the combo box and shows the culture name of the selected language in lbStat2. lbStat2
  ''' stays empty when the settings row cannot be read.
  ''' </summary>
  Private Sub PopulateLanguageSelection()
    Me.coLanguage.Items.Clear()
    For Each sLanguage As String In Me.oLanguage.GetLanguages
      Me.coLanguage.Items.Add(sLanguage)
    Next
    Try
      Me.coLanguage.Text = Me.oLanguage.GetDefaultLanguage()
      Me.dbLanguage.DataTableName = "LANGUAGE_SETTINGS"
      ' Single quotes are doubled so that a language name containing an apostrophe stays inside
      ' the SQL string literal.
      Me.dbLanguageSettings.SqlDataSet("SELECT CULTURE_ID, CULTURE_GROUP_ID, FONT_DIRECTION FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] ='" & Me.coLanguage.Text.Replace("'", "''") & "' ORDER BY ROWID")
      Try
        Dim sDataRow() As String = Nothing
        Me.dbLanguageSettings.GetDataRow(sDataRow, 0)
        ' The null-conditional index yields Nothing when no settings row was returned, so
        ' GetCultureName is called with Nothing instead of failing on the index.
        Me.lbStat2.Text = GetCultureName(sDataRow?(0))
      Catch
      End Try
    Catch
      ' Reached when reading the default language or the settings fails. The first listed language
      ' is used instead, and an empty list leaves the text unchanged.
      Try
        Me.coLanguage.Text = coLanguage.Items.Item(0).ToString()
      Catch
      End Try
    End Try
  End Sub

  ''' <summary>
  ''' Looks in the base directory in a fixed order: Language.db3, then Language.mdb, then
  ''' Language.accdb. The first file found decides the database type. It returns False if the file
  ''' check throws, if no file matches, or if an Access file has no OLE DB provider.
  ''' </summary>
  Private Function InitConnection() As Boolean
    Dim sLanguageDataBase As String = GetBaseDirectory()
    Dim sFileType As String = ""
    Try
      If ExistFile(System.IO.Path.Combine(GetBaseDirectory(), "Language.db3")) Then
        sLanguageDataBase = System.IO.Path.Combine(GetBaseDirectory(), "Language.db3")
        sFileType = ".db3"
      ElseIf ExistFile(System.IO.Path.Combine(GetBaseDirectory(), "Language.mdb")) Then
        sLanguageDataBase = System.IO.Path.Combine(GetBaseDirectory(), "Language.mdb")
        sFileType = ".mdb"
      ElseIf ExistFile(System.IO.Path.Combine(GetBaseDirectory(), "Language.accdb")) Then
        sLanguageDataBase = System.IO.Path.Combine(GetBaseDirectory(), "Language.accdb")
        sFileType = ".accdb"
      End If
    Catch
      Return False
    End Try
    ' When no file was found, sDataSource is left as the bare base directory and sFileType is
    ' empty, so control reaches the none label.
    Me.tConnection.sDataSource = sLanguageDataBase
    Select Case sFileType
      Case ".db3"

        Me.tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        Me.tConnection.sDataSource = System.IO.Path.Combine(GetBaseDirectory(), "Language.db3")
        Me.tConnection.bTrustedConnection = False
        Me.tConnection.bLog = True
        Me.tConnection.sExpandConnectionString = "UseUTF16Encoding=True"
        Me.mnuCreateLanguageDat.Visible = False
        Me.mnuRepairLanguageDat.Visible = True
        Return True
      Case ".mdb"

        Me.tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
        Dim sProvider As String = Functions.GetOLEDBProviderString(True, False)
        ' Without a provider an .mdb cannot be opened, so control jumps to the shared failure path
        ' that hides the repair menu.
        If String.IsNullOrWhiteSpace(sProvider) Then GoTo none
        Me.tConnection.sProvider = sProvider
        Me.mnuCreateLanguageDat.Visible = False
        Me.mnuRepairLanguageDat.Visible = True
        Me.tConnection.bLog = True
        Return True
      Case ".accdb"

        Me.tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
        Dim sProvider As String = Functions.GetOLEDBProviderString(True, True)
        ' An .accdb without a provider falls out of the Select and reaches the same failure path.
        If String.IsNullOrWhiteSpace(sProvider) = False Then
          Me.tConnection.sProvider = sProvider
          Me.mnuCreateLanguageDat.Visible = False
          Me.mnuRepairLanguageDat.Visible = True
          Me.tConnection.bLog = True
          Return True
        End If
    End Select
none:
    Me.mnuRepairLanguageDat.Visible = False
    Return False
  End Function

  ''' <summary>
  ''' Reloads all four grids for sLanguage. nSort 1 orders by DATE_UPDATED descending, 2 by
  ''' DATE_ADDED descending, and any other value by ROWID. A non-empty sSearch filters each query
  ''' with LIKE patterns.
  ''' </summary>
  Private Sub PopulateLanguage(ByVal sLanguage As String, Optional ByVal sSearch As String = "", Optional ByVal nSort As Integer = 0)
    If Me.bStart = True Then Return
    Dim sSearchReplacement As String = ""
    Dim sSearchLanguage As String = ""
    ' A Nothing language is treated as empty, and quotes are doubled, so O'Neil becomes O''Neil in
    ' the query.
    Dim sLanguageSql As String = If(sLanguage, "").Replace("'", "''")
    If String.IsNullOrEmpty(sSearch) = False Then
      Dim sSearchSql As String = sSearch.Replace("'", "''")
      ' The text grids are searched in control name, text and tooltip, and the replacement grid in
      ' control text and replacement. A search for it's becomes LIKE '%it''s%'.
      sSearchLanguage = " AND (CONTROL_NAME LIKE '%" & sSearchSql & "%' OR [TEXT] LIKE '%" & sSearchSql & "%' OR TOOL_TIP_TEXT LIKE '%" & sSearchSql & "%') "
      sSearchReplacement = " AND (CONTROL_TEXT LIKE '%" & sSearchSql & "%' OR REPLACEMENT LIKE '%" & sSearchSql & "%') "
    End If
    Me.bPopulate = True
    ' Refilling the dataset of a bound grid resets its rows; under Mono the current cell then
    ' points past them, which throws and leaves the grid empty. The grids are unbound first.
    For Each oGrid As DataGridView In {Me.tblLanguage, Me.tblLanguage2, Me.tblLanguage3, Me.tblLanguage4}
      oGrid.DataSource = Nothing
    Next
    Me.dbLanguage1.DataTableName = "LANGUAGES"
    Select Case nSort
      Case 1
        Me.dbLanguage1.SqlDataSet("SELECT ROWID, [LANGUAGE], [CONTROL], CONTROL_NAME, [TEXT], TOOL_TIP_TEXT FROM LANGUAGES WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchLanguage & " ORDER BY DATE_UPDATED DESC")
      Case 2
        Me.dbLanguage1.SqlDataSet("SELECT ROWID, [LANGUAGE], [CONTROL], CONTROL_NAME, [TEXT], TOOL_TIP_TEXT FROM LANGUAGES WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchLanguage & " ORDER BY DATE_ADDED DESC")
      Case Else
        Me.dbLanguage1.SqlDataSet("SELECT ROWID, [LANGUAGE], [CONTROL], CONTROL_NAME, [TEXT], TOOL_TIP_TEXT FROM LANGUAGES WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchLanguage & " ORDER BY ROWID")
    End Select


    Me.tblLanguage.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor
    Try
      Me.tblLanguage.DataSource = Me.dbLanguage1.GetDataSet().Tables("LANGUAGES")
      ' AcceptChanges marks the freshly loaded rows as unchanged, so only later edits in the grid
      ' count as pending changes.
      Me.dbLanguage1.GetDataSet().AcceptChanges()
    Catch ex As Exception
    End Try

    Me.dbLanguage2.DataTableName = "LANGUAGE_REPLACEMENTS"
    Select Case nSort
      Case 1
        Me.dbLanguage2.SqlDataSet("SELECT ROWID, [LANGUAGE], CONTROL, CONTROL_TEXT, REPLACEMENT FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchReplacement & " ORDER BY DATE_UPDATED DESC")
      Case 2
        Me.dbLanguage2.SqlDataSet("SELECT ROWID, [LANGUAGE], CONTROL, CONTROL_TEXT, REPLACEMENT FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchReplacement & " ORDER BY DATE_ADDED DESC")
      Case Else
        Me.dbLanguage2.SqlDataSet("SELECT ROWID, [LANGUAGE], CONTROL, CONTROL_TEXT, REPLACEMENT FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchReplacement & " ORDER BY ROWID")
    End Select

    Me.tblLanguage2.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor
    Try
      Me.tblLanguage2.DataSource = Me.dbLanguage2.GetDataSet().Tables("LANGUAGE_REPLACEMENTS")
      Me.dbLanguage2.GetDataSet().AcceptChanges()
    Catch ex As Exception
    End Try

    Me.dbLanguage3.ClearDataSet()
    Me.dbLanguage3.DataTableName = "LANGUAGES"

    ' The help grid lists only rows whose HELP_NAVIGATOR is not empty.
    Me.dbLanguage3.SqlDataSet("SELECT ROWID, [LANGUAGE], [CONTROL], CONTROL_NAME, [TEXT], SHOW_HELP, HELP_STRING, HELP_NAMESPACE, HELP_NAVIGATOR, HELP_KEYWORD FROM LANGUAGES WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchLanguage & " AND HELP_NAVIGATOR <> '' ORDER BY ROWID")

    Me.tblLanguage3.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor
    Try
      Me.tblLanguage3.DataSource = Me.dbLanguage3.GetDataSet().Tables("LANGUAGES")
      Me.dbLanguage3.GetDataSet().AcceptChanges()
      ' The query returns ten columns. The navigator combo column is added only when the grid
      ' holds exactly those ten, so a grid that already carries it, with eleven columns, does not
      ' get a second one.
      If Me.tblLanguage3.Columns.Count = 10 Then
        Using oComboBoxColumn As New DataGridViewComboBoxColumn
          oComboBoxColumn.HeaderText = Me.oLanguage.CT("Navigator")
          oComboBoxColumn.Name = "Nav"
          oComboBoxColumn.Items.Add("Topic") '0
          oComboBoxColumn.Items.Add("TableOfContents") '1
          oComboBoxColumn.Items.Add("Index") '2
          oComboBoxColumn.Items.Add("Find") '3
          oComboBoxColumn.Items.Add("AssociateIndex") '4
          oComboBoxColumn.Items.Add("KeywordIndex") '5
          oComboBoxColumn.Items.Add("TopicId") '6

          oComboBoxColumn.SortMode = DataGridViewColumnSortMode.NotSortable
          ' DisplayIndex 8 places the combo column among the help columns instead of after the
          ' last data column.
          oComboBoxColumn.DisplayIndex = 8
          Me.tblLanguage3.Columns.Add(oComboBoxColumn)
        End Using
      End If
    Catch ex As Exception
    End Try

    Me.dbLanguage4.DataTableName = "LANGUAGES"
    Me.dbLanguage4.SqlDataSet("SELECT ROWID, [LANGUAGE], [CONTROL], CONTROL_NAME, [TEXT], FONT_NAME, FONT_SIZE, FONT_STYLE, TEXT_ALIGN, DRAWING_POINT, DRAWING_SIZE FROM LANGUAGES WHERE [LANGUAGE] ='" & sLanguageSql & "' " & sSearchLanguage & " ORDER BY ROWID")

    Me.tblLanguage4.AlternatingRowsDefaultCellStyle.BackColor = Me.oAlternatingRowsColor
    Try
      Me.tblLanguage4.DataSource = Me.dbLanguage4.GetDataSet().Tables("LANGUAGES")
      Me.dbLanguage4.GetDataSet().AcceptChanges()
    Catch
    End Try

    ' The language is stored and settings and layout are applied only after every grid is bound,
    ' so ChangeSettings and SetTableLayout see the new data.
    Me.sActualLanguage = sLanguage
    Me.ChangeSettings(sLanguage)
    Me.SetTableLayout()
    Me.bPopulate = False
  End Sub

End Class
