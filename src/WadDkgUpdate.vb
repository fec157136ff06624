Imports System.IO

''' <summary>
''' DKG-Update: brings the test series (Testreihen) of the database up to the state of the update
''' database (dkgUpdate.db3, tables of the script DkgUpdateCreateSQLite and its logbook
''' tblLogBookDKG). Substances, test substances and the catalogues are taken over by their ids. A new
''' test series is added with its substances; a test series that is not used by any test yet is
''' replaced; a used one keeps its substances and takes over only its name and validity (block_from,
''' block_to), so tests already documented stay as they were. A file database is copied to
''' Backup\DKG_Backup_CyneDexDB_... beside it first.
''' </summary>
Public Class WadDkgUpdate

    Private oLanguage As New Language()
    Private tConnection As New DB_Connection
    Private tUpdate As New DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    Private sUpdateDbFile As String
    Private sDatabasePath As String
    Private bNorvivex As Boolean

    ''' <summary>
    ''' Catalogue tables of the update database with their key columns, in the order they are taken
    ''' over.
    ''' </summary>
    Private ReadOnly asCatalogues(,) As String = {{"tblTestArtCat", "testartid,langid"}, {"tblVehicleCat", "vehicleid,langid"},
                                                  {"tblManufacture", "manufactureid"}, {"tblSubstance", "substanceid"},
                                                  {"tblTestSubst", "testsubstid"}}

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal sUpdateDbFile As String,
                   ByVal sDatabasePath As String, ByVal bNorvivex As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then oLanguage.Style = CType(oOptions.Item("Style"), Language.ControlStyle)
            Me.oOptions = oOptions
        End If
        oLanguage.FormChangeLanguage(Me, "")

        Me.tConnection = tConnection
        Me.sUpdateDbFile = sUpdateDbFile
        Me.sDatabasePath = sDatabasePath
        Me.bNorvivex = bNorvivex

        tUpdate.sDataSource = sUpdateDbFile
        tUpdate.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tUpdate.bTrustedConnection = False
        tUpdate.sErrorLogPath = tConnection.sErrorLogPath
        tUpdate.sExternDllPath = tConnection.sExternDllPath

        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            tblBlocks.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(CInt(Me.oOptions.Item("AlternatingRowsColor")))
        Else
            tblBlocks.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(254, 254, 216)
        End If
        lbStat.Text = ""
        dfVersion.Text = ""

    End Sub

    Private Sub WadDkgUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If String.IsNullOrWhiteSpace(sUpdateDbFile) OrElse Not Files.ExistFile(sUpdateDbFile) Then
            pbStart.Enabled = False
            Exit Sub
        End If
        PopulateData()
    End Sub

    ''' <summary>
    ''' Shows the logbook entry of the update database and its test series with what the update
    ''' does to each.
    ''' </summary>
    Private Sub PopulateData()
        Dim asRow() As String = Nothing
        Using oUpdate As New Database(tUpdate, "tblLogBookDKG")
            If String.IsNullOrWhiteSpace(oUpdate.SqlDataSet("SELECT ldate, ltext FROM tblLogBookDKG")) AndAlso oUpdate.DataRowCount > 0 Then
                oUpdate.GetDataRow(asRow, 0)
                dfVersion.Text = DateAndTime.String2DateString(asRow(0), True) & " " & asRow(1)
            End If
        End Using
        Dim dtBlocks As DataTable = GetBlockActions()
        tblBlocks.DataSource = dtBlocks
        tblBlocks.Columns("blocknr").HeaderText = oLanguage.CT("Block-Nr")
        tblBlocks.Columns("blockname").HeaderText = oLanguage.CT("Testreihe")
        tblBlocks.Columns("action").HeaderText = oLanguage.CT("Aktualisierung")
        tblBlocks.Columns("blockid").Visible = False
        tblBlocks.Columns("blockname").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        tblBlocks.ClearSelection()
        lbStat.Text = dtBlocks.Rows.Count.ToString & " " & oLanguage.CT("Testreihen")
    End Sub

    ''' <summary>
    ''' The test series of the update database: blockid, blocknr, blockname and the action (new,
    ''' replace when not used yet, else name and validity only).
    ''' </summary>
    Private Function GetBlockActions() As DataTable
        Dim dtResult As New DataTable("tblBlockDkg")
        dtResult.Columns.Add("blockid", GetType(String))
        dtResult.Columns.Add("blocknr", GetType(String))
        dtResult.Columns.Add("blockname", GetType(String))
        dtResult.Columns.Add("action", GetType(String))
        Dim dicExisting As Dictionary(Of String, Boolean) = GetExistingBlocks()
        Using oUpdate As New Database(tUpdate, "tblBlock")
            If Not String.IsNullOrWhiteSpace(oUpdate.SqlDataSet("SELECT blockid, blocknr, blockname FROM tblBlock ORDER BY blocknr")) Then Return dtResult
            For nRow As Integer = 0 To oUpdate.DataRowCount - 1
                Dim asRow() As String = Nothing
                oUpdate.GetDataRow(asRow, nRow)
                Dim sAction As String
                If Not dicExisting.ContainsKey(asRow(0)) Then
                    sAction = oLanguage.CT("neu")
                ElseIf Not dicExisting(asRow(0)) Then
                    sAction = oLanguage.CT("ersetzen")
                Else
                    sAction = oLanguage.CT("Name und Gültigkeit")
                End If
                dtResult.Rows.Add(asRow(0), asRow(1), asRow(2), sAction)
            Next
        End Using
        Return dtResult
    End Function

    ''' <summary>
    ''' Test series of the database: blockid → used by a test (tblPatchTest).
    ''' </summary>
    Private Function GetExistingBlocks() As Dictionary(Of String, Boolean)
        Dim dicResult As New Dictionary(Of String, Boolean)
        Using oDatabase As New Database(tConnection, "tblBlock")
            If String.IsNullOrWhiteSpace(oDatabase.SqlDataSet("SELECT tblBlock.blockid, (SELECT COUNT(*) FROM tblPatchTest WHERE tblPatchTest.blockid = tblBlock.blockid) AS tests FROM tblBlock")) Then
                For nRow As Integer = 0 To oDatabase.DataRowCount - 1
                    Dim asRow() As String = Nothing
                    oDatabase.GetDataRow(asRow, nRow)
                    dicResult(asRow(0)) = asRow(1) <> "0"
                Next
            End If
        End Using
        Return dicResult
    End Function

    Private Sub pbStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbStart.Click
        If MessageBox.Show(oLanguage.CT("Testreihen jetzt aktualisieren?"), Me.Text, MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub
        pbStart.Enabled = False
        pbCancel.Enabled = False
        Cursor = Cursors.WaitCursor
        Dim sError As String = UpdateTestSeries()
        Cursor = Cursors.Default
        pbCancel.Enabled = True
        If String.IsNullOrWhiteSpace(sError) Then
            PopulateData()
            lbStat.Text = oLanguage.CT("DKG Update abgeschlossen")
            MessageBox.Show(lbStat.Text, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            lbStat.Text = oLanguage.CT("Fehler")
            MessageBox.Show(sError, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub SetStatus(ByVal sText As String, ByVal nValue As Integer)
        lbStat.Text = sText
        prbStat.Value = Math.Max(prbStat.Minimum, Math.Min(prbStat.Maximum, nValue))
        lbStat.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs the update (see the class summary) and writes the logbook entry of the update database
    ''' to tblLogBookSys.
    ''' </summary>
    ''' <returns>"" = OK, else the error texts</returns>
    Friend Function UpdateTestSeries() As String
        Dim sError As String = ""
        Dim eType As Database.eDatabaseType = CType(tConnection.nDatabaseTypeIndex, Database.eDatabaseType)

        ' Sicherung der Datenbankdatei
        If (tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE OrElse tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS) _
            AndAlso Files.ExistFile(tConnection.sDataSource) Then
            SetStatus(oLanguage.CT("Datensicherung"), 5)
            Try
                Dim sFolder As String = Path.Combine(If(String.IsNullOrWhiteSpace(sDatabasePath), Path.GetDirectoryName(tConnection.sDataSource), sDatabasePath), "Backup")
                Directory.CreateDirectory(sFolder)
                File.Copy(tConnection.sDataSource, Path.Combine(sFolder, "DKG_Backup_CyneDexDB_" & Date.Now.ToString("yyyyMMdd_HHmmss") & Path.GetExtension(tConnection.sDataSource)), True)
            Catch ex As Exception
                Return ex.Message
            End Try
        End If

        ' Kataloge, Substanzen und Testsubstanzen: by id, a row of the database is replaced.
        For nTable As Integer = 0 To asCatalogues.GetLength(0) - 1
            SetStatus(oLanguage.CT("Aktualisiere") & " " & asCatalogues(nTable, 0), 10 + 10 * nTable)
            sError &= TakeOver(asCatalogues(nTable, 0), asCatalogues(nTable, 1).Split(","c), "", eType)
        Next

        ' Testreihen
        SetStatus(oLanguage.CT("Aktualisiere Testreihen"), 70)
        Dim dicExisting As Dictionary(Of String, Boolean) = GetExistingBlocks()
        Dim lstNew As New List(Of String)
        Dim lstUsed As New List(Of String)
        Using oUpdate As New Database(tUpdate, "tblBlock")
            sError &= oUpdate.SqlDataSet("SELECT blockid FROM tblBlock")
            For nRow As Integer = 0 To oUpdate.DataRowCount - 1
                Dim sBlock As String = CLng(oUpdate.GetDataRowItem(0, nRow)).ToString
                If dicExisting.ContainsKey(sBlock) AndAlso dicExisting(sBlock) Then lstUsed.Add(sBlock) Else lstNew.Add(sBlock)
            Next
        End Using
        sError &= TakeOver("tblBlock", {"blockid"}, "", eType)
        If lstNew.Count > 0 Then
            Dim sNew As String = String.Join(",", lstNew)
            Using oDatabase As New Database(tConnection, "tblBlockSubst")
                sError &= oDatabase.ExecuteSql("DELETE FROM tblBlockSubst WHERE blockid IN (" & sNew & ")")
            End Using
            sError &= TakeOver("tblBlockSubst", Nothing, "WHERE blockid IN (" & sNew & ")", eType)
        End If

        ' Logbuch
        SetStatus(oLanguage.CT("Logbuch"), 95)
        Using oUpdate As New Database(tUpdate, "tblLogBookDKG")
            If String.IsNullOrWhiteSpace(oUpdate.SqlDataSet("SELECT ldate, ltyp, ltext FROM tblLogBookDKG")) Then
                For nRow As Integer = 0 To oUpdate.DataRowCount - 1
                    Dim sValues As String = ""
                    oUpdate.GetDataRow(sValues, nRow, "", eType, False, True)
                    Using oDatabase As New Database(tConnection, "tblLogBookSys")
                        sError &= oDatabase.Insert("ldate, ltyp, ltext", sValues)
                    End Using
                Next
            End If
        End Using
        SetStatus(oLanguage.CT("DKG Update abgeschlossen"), 100)
        Return sError
    End Function

    ''' <summary>
    ''' Copies the rows of sTable (restricted by sWhere) from the update database; a row of the
    ''' database with the same key (asKeys) is deleted first. Without keys the rows are only added.
    ''' </summary>
    Private Function TakeOver(ByVal sTable As String, ByVal asKeys() As String, ByVal sWhere As String, ByVal eType As Database.eDatabaseType) As String
        Dim sError As String
        Using oUpdate As New Database(tUpdate, sTable)
            sError = oUpdate.SqlDataSet("SELECT * FROM " & sTable & " " & sWhere)
            If Not String.IsNullOrWhiteSpace(sError) Then Return sTable & ": " & sError & Environment.NewLine
            Dim dTable As DataTable = oUpdate.GetDataSet.Tables(sTable)
            Dim sColumns As String = String.Join(", ", dTable.Columns.Cast(Of DataColumn).Select(Function(c) "[" & c.ColumnName & "]"))
            Using oDatabase As New Database(tConnection, sTable)
                For nRow As Integer = 0 To dTable.Rows.Count - 1
                    If asKeys IsNot Nothing Then
                        Dim dRow As DataRow = dTable.Rows(nRow)
                        Dim sKey As String = String.Join(" AND ", asKeys.Select(Function(k) k & If(IsDBNull(dRow(k)), " IS NULL", " = " & CLng(dRow(k)).ToString)))
                        sError &= oDatabase.ExecuteSql("DELETE FROM " & sTable & " WHERE " & sKey)
                    End If
                    Dim sValues As String = ""
                    oUpdate.GetDataRow(sValues, nRow, "", eType, False, False)
                    sError &= oDatabase.Insert(sColumns, sValues)
                Next
            End Using
        End Using
        If String.IsNullOrWhiteSpace(sError) Then Return ""
        Return sTable & ": " & sError & Environment.NewLine
    End Function

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    Private Sub WadDkgUpdate_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

End Class
