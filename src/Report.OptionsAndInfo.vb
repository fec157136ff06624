' Stores a report's settings and primary-key index in the report database and reads summary
' statistics back from it. SaveReportOption and LoadReportOption write and read the single
' REPORT_OPTIONS row for the current Report, including password-derived hashes for encryption and
' locking; ChangeLockedPass checks the old lock password against that same hash before saving. The
' primary-key helpers keep the in-memory dicPrimaryKeys map (key text to group GUID) in step with
' REPORT_INDEX, building the key from dicActualPrimaryKeyParts. Every count and date query shares
' dbData, clears its data set first and overwrites sInternError with the query's result. Prefetch
' hands the connection and dicDecodedText to a background worker.
Imports System.ComponentModel
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text
Imports ICSharpCode
Imports SevenZip
Imports Lzma

Partial Public Class Report
    Implements IDisposable


#Region "Members"

#End Region

#Region "R/W Report Options"

    ''' <summary>
    ''' Records the current record's primary key for group ActualGuid, both in REPORT_INDEX and in
    ''' dicPrimaryKeys. Returns True when primary keys are off, when the key was stored, or when an
    ''' earlier error in sInternError skipped the write. Returns False when the key is blank,
    ''' already mapped, or its GUID is still held by another key.
    ''' </summary>
    Private Function SaveActualPrimaryKeyGroup(ByRef bEmptyKey As Boolean) As Boolean
        If bPrimaryKey Then
            Dim sActualPrimaryKey As String = GetActualPrimaryKey()
            ' bEmptyKey is set before any early return, so a caller can tell a blank key from a
            ' duplicate even though both return False.
            If String.IsNullOrWhiteSpace(sActualPrimaryKey) Then
                bEmptyKey = True
            Else
                bEmptyKey = False
            End If
            If sActualPrimaryKey.Trim <> "" AndAlso Not dicPrimaryKeys.ContainsKey(sActualPrimaryKey) Then
                ' Drops the old key text that pointed at this GUID, so an edited key replaces the
                ' old one instead of leaving both in the map. GetActualPrimaryKey returns "" when
                ' the GUID has no entry.
                dicPrimaryKeys.Remove(GetActualPrimaryKey(ActualGuid))
                ' Errors accumulate with &= here. Once sInternError holds text, the index write
                ' and the map update are both skipped, and the method still falls through to
                ' Return True.
                If String.IsNullOrWhiteSpace(sInternError) Then
                    If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                        dbData.DataTableName = ReportDatabaseSchema & ".REPORT_INDEX"
                    Else
                        dbData.DataTableName = "REPORT_INDEX"
                    End If
                    dbData.ClearDataSet()
                    dbData.ClearValues()
                    dbData.AddValue("GROUP_ID", ActualGuid, True, False)
                    dbData.AddValue("REPORT", Me.Report, True, False)
                    dbData.AddValue("PRIMARY_KEY", sActualPrimaryKey, True, False)
                    Dim sUpdateCommand As String = ""
                    If Not String.IsNullOrWhiteSpace(sActualForeignKeyId) Then
                        dbData.AddValue("FOREIGN_KEY", sActualForeignKeyId, True, False)

                        ' In this branch the DATE_ADDED and DATE_UPDATED values come from REPORT
                        ' rows whose GROUP_ID equals the foreign key id. The REPORT_INDEX row to
                        ' update is still chosen by ActualGuid plus FOREIGN_KEY. Single quotes are
                        ' doubled so that ids containing quotes stay valid SQL literals.
                        sInternError &= dbData.UpdateInsert("GROUP_ID, REPORT, PRIMARY_KEY, FOREIGN_KEY", dbData.GetValueString, "1,2,4", "", False)
                        sUpdateCommand &= "UPDATE REPORT_INDEX SET DATE_ADDED =  (SELECT MIN(DATE_ADDED) FROM REPORT WHERE GROUP_ID = '" & Replace(sActualForeignKeyId, "'", "''")
                        sUpdateCommand &= "'), DATE_UPDATED = (SELECT MAX(DATE_UPDATED) FROM REPORT WHERE GROUP_ID = '" & Replace(sActualForeignKeyId, "'", "''")
                        sUpdateCommand &= "') WHERE  GROUP_ID = '" & Replace(ActualGuid, "'", "''") & "' AND FOREIGN_KEY = '" & Replace(sActualForeignKeyId, "'", "''") & "' "
                        sInternError &= dbData.ExecuteSql(sUpdateCommand)
                    Else
                        ' With no foreign key, the index dates are the earliest DATE_ADDED and
                        ' latest DATE_UPDATED among this group's own REPORT rows.
                        sInternError &= dbData.UpdateInsert("GROUP_ID, REPORT, PRIMARY_KEY", dbData.GetValueString, "1,2", "", False)
                        sUpdateCommand &= "UPDATE REPORT_INDEX SET DATE_ADDED =  (SELECT MIN(DATE_ADDED) FROM REPORT WHERE GROUP_ID = '" & Replace(ActualGuid, "'", "''")
                        sUpdateCommand &= "'), DATE_UPDATED = (SELECT MAX(DATE_UPDATED) FROM REPORT WHERE GROUP_ID = '" & Replace(ActualGuid, "'", "''")
                        sUpdateCommand &= "') WHERE  GROUP_ID = '" & Replace(ActualGuid, "'", "''") & "' "
                        sInternError &= dbData.ExecuteSql(sUpdateCommand)
                    End If
                    If dicPrimaryKeys.ContainsValue(ActualGuid) Then
                        Return False
                    Else
                        dicPrimaryKeys.Add(sActualPrimaryKey, ActualGuid)
                    End If
                End If
            Else
                ' Blank keys and keys already present in the map land here, even a key owned by
                ' this same GUID. Both cases return False, and only bEmptyKey separates them.
                If String.IsNullOrWhiteSpace(sActualPrimaryKey) Then
                    Return False
                Else
                    Return False
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Builds the current key by concatenating dicActualPrimaryKeyParts in index order 0 to
    ''' Count-1, with no separator. For example, parts {0:"AB",1:"C"} and {0:"A",1:"BC"} both give
    ''' "ABC". The result is "" when primary keys are off.
    ''' </summary>
    Private Function GetActualPrimaryKey() As String
        Dim sPrimaryKeyText As String = ""
        If bPrimaryKey Then
            ' When the map is empty, the upper bound is -1 and the array has zero length, so the
            ' method returns "".
            Dim asKeys(dicActualPrimaryKeyParts.Count - 1) As String
            For nCount As Integer = 0 To dicActualPrimaryKeyParts.Count - 1
                ' Indexes that are missing become empty strings, and indexes at or above Count are
                ' never read. For parts {0:"A", 2:"C"}, Count is 2, so indexes 0 and 1 give "A" &
                ' "" = "A".
                If dicActualPrimaryKeyParts.ContainsKey(nCount) Then
                    asKeys(nCount) = dicActualPrimaryKeyParts(nCount)
                Else
                    asKeys(nCount) = ""
                End If
            Next
            For nCount As Integer = 0 To dicActualPrimaryKeyParts.Count - 1
                sPrimaryKeyText &= asKeys(nCount)
            Next
        End If
        Return sPrimaryKeyText
    End Function

    ''' <summary>
    ''' Reverse lookup that scans dicPrimaryKeys for the first key whose value equals sGuid. Returns
    ''' "" when nothing matches or primary keys are off.
    ''' </summary>
    Private Function GetActualPrimaryKey(sGuid As String) As String
        If bPrimaryKey Then
            For Each r As KeyValuePair(Of String, String) In dicPrimaryKeys
                If r.Value = sGuid Then
                    Return r.Key
                End If
            Next
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Forward lookup from key text to group GUID. Returns "" when the key is unknown or primary
    ''' keys are off.
    ''' </summary>
    Private Function GetGuidFromPrimaryKey(sPrimaryKey As String) As String
        If bPrimaryKey Then
            If (dicPrimaryKeys.ContainsKey(sPrimaryKey)) Then
                Return dicPrimaryKeys(sPrimaryKey).ToString
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Reports whether the current key text is already owned by a different group, which would make
    ''' saving it a duplicate.
    ''' </summary>
    Private Function ExistPrimaryKey() As Boolean
        If bPrimaryKey Then
            Dim sActualPrimaryKey As String = GetActualPrimaryKey()
            ' The map is loaded lazily on first use. The key was built beforehand because building
            ' it does not read this map.
            If dicPrimaryKeys Is Nothing Then LoadPrimaryKeys()
            ' A record without an identity gets a new GUID here, and the GUID stays assigned
            ' afterwards. Because a fresh GUID matches no stored value, any existing key counts as
            ' a duplicate.
            If (Me.ActualGuid Is Nothing) Then
                Me.ActualGuid = Guid.NewGuid.ToString()
            End If
            If dicPrimaryKeys.ContainsKey(sActualPrimaryKey) Then
                ' Only the stored value is trimmed, while ActualGuid is compared as is.
                If ActualGuid = dicPrimaryKeys(sActualPrimaryKey).Trim Then
                    'Ez maga
                    Return False
                Else
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same check for a key supplied by the caller. Unlike the overload above, this one does not
    ''' create a GUID: ActualGuid must already be set, because Trim is called on it.
    ''' </summary>
    Private Function ExistPrimaryKey(sActualPrimaryKey As String) As Boolean
        If bPrimaryKey Then
            If dicPrimaryKeys Is Nothing Then LoadPrimaryKeys()
            If dicPrimaryKeys.ContainsKey(sActualPrimaryKey) Then
                If ActualGuid.Trim() = dicPrimaryKeys(sActualPrimaryKey).Trim() Then
                    'Ez maga
                    Return False
                Else
                    Return True
                End If
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Removes the map entry whose value is ActualGuid. Returns False if no entry has it, and True
    ''' if one was removed or primary keys are off.
    ''' </summary>
    Private Function DeletetActualPrimaryKey() As Boolean
        If bPrimaryKey Then
            If dicPrimaryKeys Is Nothing Then LoadPrimaryKeys()
            For Each r As KeyValuePair(Of String, String) In dicPrimaryKeys
                If r.Value = ActualGuid Then
                    ' Returning straight after Remove matters. Continuing the For Each over a
                    ' Dictionary after changing it would throw on the next step.
                    dicPrimaryKeys.Remove(r.Key)
                    Return True
                End If
            Next
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Loads the REPORT_OPTIONS row for Me.Report into the report's fields, then derives the
    ''' display size from the stored size and the zoom mode. Returns False, leaving every field
    ''' untouched, when no row exists.
    ''' </summary>
    Private Function LoadReportOption() As Boolean
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT_OPTIONS"
        Else
            dbData.DataTableName = "REPORT_OPTIONS"
        End If
        dbData.ClearDataSet()
        dbData.ClearValues()
        Dim sValues() As String = Nothing
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            ' The column order of this SELECT fixes the sValues indexes 0 to 11 read below.
            ' Reordering either one breaks the mapping.
            dbData.SqlDataSet("SELECT REPORT, GROUP_NAME, DESCRIPTION, DEFAULT_REPORT, EXPORT_DIRECTORY, EXPORT_WITH_HEADER, CRYPT, CRYPT_HASH, LOCKED_HASH, Locked, SIZE_WIDTH, SIZE_HEIGHT FROM " & ReportDatabaseSchema & ".REPORT_OPTIONS WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
        Else
            dbData.SqlDataSet("SELECT REPORT, GROUP_NAME, DESCRIPTION, DEFAULT_REPORT, EXPORT_DIRECTORY, EXPORT_WITH_HEADER, CRYPT, CRYPT_HASH, LOCKED_HASH, Locked, SIZE_WIDTH, SIZE_HEIGHT FROM REPORT_OPTIONS WHERE REPORT = '" & Replace(Me.Report, "'", "''") & "'")
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            ' Me.Report takes the stored text, so the name becomes exactly as the row holds it.
            Me.Report = sValues(0)
            GroupName = sValues(1)
            Description = sValues(2)
            ' CBool needs numeric or True/False text. SaveReportOption writes these flags as "1"
            ' or "0".
            DefaultReport = CBool(sValues(3))
            ExportDirectory = sValues(4)
            bExportWithHeader = CBool(sValues(5))
            bEncripted = CBool(sValues(6))
            sCryptHash = sValues(7)
            sLockedHash = sValues(8)
            bLocked = CBool(sValues(9))
            ' The size and zoom are applied only when both size columns hold text.
            If sValues(10).Length > 0 AndAlso sValues(11).Length > 0 Then
                If AutoZoom Or Fullscreen Then
                    ' AutoZoom fits the report into 95% of the working area. For a 1920x1040 area
                    ' and a stored 800x600 size, the factors are 1824/800 = 2.28 and 988/600 ≈
                    ' 1.6467.
                    Dim nZoomFactor1 As Single = System.Windows.Forms.SystemInformation.WorkingArea.Width * 0.95 / CInt(sValues(10))
                    Dim nZoomFactor2 As Single = System.Windows.Forms.SystemInformation.WorkingArea.Height * 0.95 / CInt(sValues(11))
                    If Fullscreen Then
                        ' Fullscreen replaces both factors with the full primary-screen bounds and
                        ' no margin.
                        nZoomFactor1 = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / CInt(sValues(10))
                        nZoomFactor2 = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / CInt(sValues(11))
                    End If
                    ' Keeping the smaller factor keeps the aspect ratio and makes both sides fit.
                    ' In the example above, 1.6467 gives 1317x988.
                    If nZoomFactor1 < nZoomFactor2 Then
                        nZoomFactor = nZoomFactor1
                    Else
                        nZoomFactor = nZoomFactor2
                    End If
                End If
                ' When neither mode is on, nZoomFactor keeps whatever value it already had, and
                ' any value other than 1 still scales the stored size.
                If nZoomFactor <> 1 Then
                    ReportSize = New Size(CInt(CInt(sValues(10)) * nZoomFactor), CInt(CInt(sValues(11)) * nZoomFactor))
                Else
                    ReportSize = New Size(CInt(sValues(10)), CInt(sValues(11)))
                End If
            End If
            ' ResizeReport runs even when no size was stored.
            ResizeReport()
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes the current report settings as one REPORT_OPTIONS row. Errors are appended to
    ''' sInternError, and the method returns False in that case.
    ''' </summary>
    Public Function SaveReportOption() As Boolean
        Dim sError As String
        ' With no connection string, dbData is rebuilt from the ReportPath extension on every
        ' call. Any other extension leaves dbData as it was.
        If String.IsNullOrWhiteSpace(tConnection.sConnectionString) Then
            Dim sFileExtension As String = Files.GetFileExtension(ReportPath).ToLower
            Select Case (sFileExtension)
                Case ".mdb"
                    tConnection.sDataSource = ReportPath
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                    tConnection.bTrustedConnection = False
                    tConnection.bLog = True
                    tConnection.bTransaction = True
                    tConnection.bCreateDatabaseFile = True
                    tConnection.sProvider = Functions.GetOLEDBProviderString(True, False)
                    dbData = New Database(tConnection, "")
                ' This differs from .mdb only in the second flag passed to GetOLEDBProviderString.
                Case ".accdb"
                    tConnection.sDataSource = ReportPath
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_ACCESS
                    tConnection.bTrustedConnection = False
                    tConnection.bLog = True
                    tConnection.bTransaction = True
                    tConnection.bCreateDatabaseFile = True
                    tConnection.sProvider = Functions.GetOLEDBProviderString(True, True)
                    dbData = New Database(tConnection, "")
                ' SQLite needs no OLE DB provider, so sProvider is not set for it.
                Case ".db3"
                    tConnection.sDataSource = ReportPath
                    tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
                    tConnection.bTrustedConnection = False
                    tConnection.bLog = True
                    tConnection.bTransaction = True
                    tConnection.bCreateDatabaseFile = True
                    dbData = New Database(tConnection, "")

            End Select
        End If
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            dbData.DataTableName = ReportDatabaseSchema & ".REPORT_OPTIONS"
        Else
            dbData.DataTableName = "REPORT_OPTIONS"
        End If
        dbData.ClearDataSet()
        dbData.ClearValues()
        dbData.AddValue("REPORT", Me.Report, True, False)
        dbData.AddValue("GROUP_NAME", GroupName, True, False)
        dbData.AddValue("DESCRIPTION", Description, True, False)
        ' Flags are stored as "1"/"0" text, passed with the third AddValue argument False, while
        ' text columns pass True.
        If DefaultReport Then
            dbData.AddValue("DEFAULT_REPORT", "1", False, False)
        Else
            dbData.AddValue("DEFAULT_REPORT", "0", False, False)
        End If
        ' ReportSize is written as it stands. After LoadReportOption has applied a zoom factor,
        ' this is the scaled size, not the size that was loaded.
        dbData.AddValue("SIZE_WIDTH", ReportSize.Width.ToString, False, False)
        dbData.AddValue("SIZE_HEIGHT", ReportSize.Height.ToString, False, False)
        dbData.AddValue("EXPORT_DIRECTORY", ExportDirectory, True, False)
        If bExportWithHeader Then
            dbData.AddValue("EXPORT_WITH_HEADER", "1", False, False)
        Else
            dbData.AddValue("EXPORT_WITH_HEADER", "0", False, False)
        End If
        If bEncripted Then
            dbData.AddValue("CRYPT", "1", False, False)
            ' A new hash is computed only when a password was just entered. Otherwise the hash
            ' loaded earlier is written back, so saving without re-entering the password keeps
            ' encryption intact.
            If Not String.IsNullOrEmpty(Me.sCryptPass) Then
                Dim sKeyfileBytes As String = ""
                If Not String.IsNullOrWhiteSpace(sKeyfile) Then
                    ' The keyfile's contents, read as UTF-8 text, become part of the hashed input.
                    ' The same keyfile is therefore needed whenever the password is checked.
                    Using rKey As New ReadWrite(sKeyfile)
                        rKey.CodePage = System.Text.Encoding.UTF8
                        sKeyfileBytes = rKey.ReadFileToString()
                    End Using
                End If
                ' The input is password, then sHash2, then keyfile text, hashed with nRounds +
                ' 799985 rounds. Any change to this formula makes stored hashes stop matching.
                dbData.AddValue("CRYPT_HASH", Crypt.GetSHA512HashHex(sCryptPass & sHash2 & sKeyfileBytes, nRounds + 799985), True, False)
            Else
                dbData.AddValue("CRYPT_HASH", sCryptHash, True, False)
            End If
        Else
            dbData.AddValue("CRYPT", "0", False, False)
            ' Turning encryption off also clears the stored hash.
            dbData.AddValue("CRYPT_HASH", "", True, False)
        End If
        If bLocked Then
            If Not String.IsNullOrEmpty(Me.sLockedPass) Then
                Dim sKeyfileBytes As String = ""
                If Not String.IsNullOrWhiteSpace(sKeyfile) Then
                    Using rKey As New ReadWrite(sKeyfile)
                        rKey.CodePage = System.Text.Encoding.UTF8
                        sKeyfileBytes = rKey.ReadFileToString()
                    End Using
                End If
                ' This lock-hash formula (sHash3, nRounds + 599979) must stay identical to the
                ' check in ChangeLockedPass, or existing lock passwords stop matching.
                dbData.AddValue("LOCKED_HASH", Crypt.GetSHA512HashHex(sLockedPass & sHash3 & sKeyfileBytes, nRounds + 599979), True, False)
            Else
                dbData.AddValue("LOCKED_HASH", sLockedHash, True, False)
            End If
            ' Turning the lock off clears LOCKED_HASH, which is what lets ChangeLockedPass accept
            ' an empty old password later.
            dbData.AddValue("LOCKED", "1", False, False)
        Else
            dbData.AddValue("LOCKED_HASH", "", True, False)
            dbData.AddValue("LOCKED", "0", False, False)
        End If
        ' The column list must name the AddValue calls above in the same order they were added.
        sError = dbData.InsertUpdate("REPORT,GROUP_NAME,DESCRIPTION,DEFAULT_REPORT,SIZE_WIDTH,SIZE_HEIGHT,EXPORT_DIRECTORY,EXPORT_WITH_HEADER,CRYPT,CRYPT_HASH,LOCKED_HASH,LOCKED", dbData.GetValueString, "1", "", False)
        If Not String.IsNullOrWhiteSpace(sError) Then
            sInternError &= sError
            Return False
        Else
            Return True
        End If
    End Function

#End Region


#Region "Database Informations"

    ''' <summary>
    ''' Checks sOldPass against the stored lock hash. The caller must set sLockedPass to the new
    ''' password beforehand: an empty value unlocks the report and any other value locks it. The new
    ''' state is then saved.
    ''' </summary>
    Public Function ChangeLockedPass(ByVal sOldPass As String) As Boolean
        Dim sKeyfileBytes As String = ""
        If Not String.IsNullOrWhiteSpace(sKeyfile) Then
            Using rKey As New ReadWrite(sKeyfile)
                rKey.CodePage = System.Text.Encoding.UTF8
                sKeyfileBytes = rKey.ReadFileToString()
            End Using
        End If
        ' Matches when the recomputed hash equals the stored one, or when no lock hash exists and
        ' the old password is empty.
        If Crypt.GetSHA512HashHex(sOldPass & sHash3 & sKeyfileBytes, nRounds + 599979) = sLockedHash OrElse (sLockedHash = "" AndAlso sOldPass = "") Then
            If sLockedPass = "" Then
                bLocked = False
            Else
                bLocked = True
            End If
            ' SaveReportOption hashes sLockedPass, so the new password is stored in hashed form.
            Return SaveReportOption()
        Else
            ' On a wrong old password, the pending new password is cleared so that a later save
            ' cannot store it.
            sLockedPass = ""
            Return False
        End If
    End Function

    ''' <summary>
    ''' Counts REPORT rows with DELETED = 0, for this report or, with bFullDatabase, for every
    ''' report.
    ''' </summary>
    Public Function GetNumberOfReportEntries(Optional bFullDatabase As Boolean = False) As Long
        Dim sValues() As String = Nothing
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                ' Unlike the save methods, these queries assign sInternError, replacing any
                ' earlier error text.
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT WHERE DELETED = 0")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            End If
        End If
        ' COUNT returns one row even for an empty table, so this branch normally runs. The zero
        ' branch covers a failed query.
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return CLng(sValues(0))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Counts the distinct NAME values among this report's rows that are not deleted.
    ''' </summary>
    Public Function GetNumberOfReportColumns() As Integer
        Dim sValues() As String = Nothing
        dbData.ClearDataSet()
        If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
            sInternError = dbData.SqlDataSet("SELECT DISTINCT NAME FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
        Else
            sInternError = dbData.SqlDataSet("SELECT DISTINCT NAME FROM REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            ' The count is the number of result rows. The row fetched just above is not used.
            Return dbData.DataRowCount
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Counts REPORT_BASE rows. This table is queried without a DELETED filter.
    ''' </summary>
    Public Function GetNumberOfReportBaseEntries(Optional bFullDatabase As Boolean = False) As Long
        Dim sValues() As String = Nothing
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT_BASE ")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT_BASE ")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT_BASE WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT_BASE WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            End If
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return CLng(sValues(0))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Counts REPORT_BASE rows whose FUNCTION2 is neither NULL nor empty text.
    ''' </summary>
    Public Function GetNumberOfReportBaseScripts(Optional bFullDatabase As Boolean = False) As Long
        Dim sValues() As String = Nothing
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT_BASE WHERE FUNCTION2 IS NOT NULL AND FUNCTION2 <> '' ")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT_BASE WHERE FUNCTION2 IS NOT NULL AND FUNCTION2 <> '' ")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT_BASE WHERE FUNCTION2 IS NOT NULL AND FUNCTION2 <> '' AND REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT_BASE WHERE FUNCTION2 IS NOT NULL AND FUNCTION2 <> '' AND REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            End If
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return CLng(sValues(0))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Counts REPORT_CATALOG rows, with no DELETED filter.
    ''' </summary>
    Public Function GetNumberOfCatalogeEntries(Optional bFullDatabase As Boolean = False) As Long
        Dim sValues() As String = Nothing
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT_CATALOG ")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT_CATALOG ")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM " & ReportDatabaseSchema & ".REPORT_CATALOG WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            Else
                sInternError = dbData.SqlDataSet("SELECT COUNT(1) FROM REPORT_CATALOG WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            End If
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return CLng(sValues(0))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Returns the latest REPORT_BASE DATE_UPDATED, or DateTime.MinValue when no row comes back.
    ''' </summary>
    Public Function GetReportBaseLastUpdate(Optional bFullDatabase As Boolean = False) As DateTime
        Dim sValues() As String = Nothing
        Dim dMinDate As DateTime = DateTime.MinValue
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM " & ReportDatabaseSchema & ".REPORT_BASE ")
            Else
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM REPORT_BASE ")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM " & ReportDatabaseSchema & ".REPORT_BASE WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            Else
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM REPORT_BASE WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' ")
            End If
        End If
        ' An aggregate without GROUP BY returns one row even when nothing matches. On an empty
        ' table, the value passed to StringToDateTime comes from a NULL cell, not from the
        ' MinValue fallback.
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return DateAndTime.StringToDateTime(sValues(0))
        Else
            Return dMinDate
        End If
    End Function

    ''' <summary>
    ''' Returns the earliest DATE_ADDED among REPORT rows that are not deleted, scoped like the
    ''' count methods.
    ''' </summary>
    Public Function GetMinDateAdded(Optional bFullDatabase As Boolean = False) As DateTime
        Dim sValues() As String = Nothing
        Dim dMinDate As DateTime = DateTime.MinValue
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_ADDED) FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_ADDED) FROM REPORT WHERE DELETED = 0")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_ADDED) FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_ADDED) FROM REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            End If
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return DateAndTime.StringToDateTime(sValues(0))
        Else
            Return dMinDate
        End If
    End Function

    ''' <summary>
    ''' Returns the latest DATE_ADDED among REPORT rows that are not deleted.
    ''' </summary>
    Public Function GetMaxDateAdded(Optional bFullDatabase As Boolean = False) As DateTime
        Dim sValues() As String = Nothing
        Dim dMinDate As DateTime = DateTime.MinValue
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_ADDED) FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_ADDED) FROM REPORT WHERE DELETED = 0")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_ADDED) FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_ADDED) FROM REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            End If
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return DateAndTime.StringToDateTime(sValues(0))
        Else
            Return dMinDate
        End If
    End Function

    ''' <summary>
    ''' Returns the earliest DATE_UPDATED among REPORT rows that are not deleted.
    ''' </summary>
    Public Function GetMinDateUpdated(Optional bFullDatabase As Boolean = False) As DateTime
        Dim sValues() As String = Nothing
        Dim dMinDate As DateTime = DateTime.MinValue
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_UPDATED) FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_UPDATED) FROM REPORT WHERE DELETED = 0")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_UPDATED) FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MIN(DATE_UPDATED) FROM REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            End If
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return DateAndTime.StringToDateTime(sValues(0))
        Else
            Return dMinDate
        End If
    End Function

    ''' <summary>
    ''' Returns the latest DATE_UPDATED among REPORT rows that are not deleted.
    ''' </summary>
    Public Function GetMaxDateUpdated(Optional bFullDatabase As Boolean = False) As DateTime
        Dim sValues() As String = Nothing
        Dim dMinDate As DateTime = DateTime.MinValue
        dbData.ClearDataSet()
        If bFullDatabase Then
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM " & ReportDatabaseSchema & ".REPORT WHERE DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM REPORT WHERE DELETED = 0")
            End If
        Else
            If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM " & ReportDatabaseSchema & ".REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            Else
                sInternError = dbData.SqlDataSet("SELECT MAX(DATE_UPDATED) FROM REPORT WHERE REPORT ='" & Replace(Me.Report, "'", "''") & "' AND DELETED = 0")
            End If
        End If
        If dbData.DataRowCount > 0 Then
            dbData.GetDataRow(sValues, 0)
            Return DateAndTime.StringToDateTime(sValues(0))
        Else
            Return dMinDate
        End If
    End Function

#End Region

#Region "Prefetch"

    ''' <summary>
    ''' Reports how many entries dicDecodedText holds at the moment of the call.
    ''' </summary>
    Public Function GetNumberOfPrefetchEntries() As Integer
        Return dicDecodedText.Count
    End Function
    ''' <summary>
    ''' Starts a prefetch on a BackgroundWorker and returns at once. Only DoWork is wired up, so
    ''' this method is not notified when the work finishes.
    ''' </summary>
    Public Sub Prefetch()
        Dim Worker As New BackgroundWorker
        AddHandler Worker.DoWork, AddressOf Worker_DoWork

        ' The worker receives one argument, so the connection and the target dictionary are packed
        ' into a PREFETCH_ASYNC.
        Dim tPreFetchAsync = New PREFETCH_ASYNC()

        tPreFetchAsync.tConnection = tConnection
        tPreFetchAsync.dicPrefetch = dicDecodedText

        ' RunWorkerAsync passes tPreFetchAsync to Worker_DoWork as its argument, and the work runs
        ' off the calling thread.
        Worker.RunWorkerAsync(tPreFetchAsync)
    End Sub

#End Region

End Class
