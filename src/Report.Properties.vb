' Holds the runtime state and settings of a report. This includes connection data, encryption and
' lock credentials, and dictionaries that cache loaded control data, primary keys and decoded
' text, along with buffers for export and printing. Both constructors set the same defaults, and
' the one taking a root control also passes the context-menu translations and delete question to
' it when it is a Frame. Several setters do real work: Editable switches a Frame root between edit
' mode and loaded data, PrimaryKeySort reloads keys only on a change, and ReportDatabase rebuilds
' dbData. The report-list properties query REPORT_OPTIONS or REPORT_INDEX, and the two Create
' functions run an embedded, compressed schema script against a file chosen in a save dialog.
Imports System.ComponentModel
Imports Lzma
Imports SevenZip
Imports System.Drawing.Printing
Imports Controls1

Partial Public Class Report
	Implements IDisposable


	''' <summary>
	''' Both dialogs are created once per Report and reused. The Create functions reset
	''' ofdSave.Filter before each use, but the transfer export switches OverwritePrompt off and
	''' that setting stays on this shared instance.
	''' </summary>
	Private ofdLoad As New OpenFileDialog
	Private ofdSave As New SaveFileDialog

	Private oLanguage As New Language
	Private bEditable As Boolean = False

	''' <summary>
	''' ReportPath and ReportDatabase read and write sDataSource and sDatabase on this object
	''' directly, and the Connection property returns this same instance.
	''' </summary>
	Private tConnection As New DB_Connection()
	Private sInternError As String = ""
	Private bConnected As Boolean = False
	Private bEncripted As Boolean = False
	Private bLocked As Boolean = False
	Private sCryptHash As String = ""
	''' <summary>
	''' The four credential fields are filled only through the write-only DataPass, LockedPass and
	''' Salt setters, and no property returns them.
	''' </summary>
	Private sCryptPass As String = ""
	Private sLockedHash As String = ""
	Private sLockedPass As String = ""


	Private oHandler As New Generic.List(Of Control)
	Private oKeyValidatedHandler As New Generic.List(Of Control)
	Private oControlValidatedHandler As New Generic.List(Of Control)

	Private bExportWithHeader As Boolean = True
	Private dicControlNames As New Generic.Dictionary(Of String, String)
	Private oChangeNameList As New Generic.List(Of String)

	' ACHTUNG HIER MUSS IMMER EIN GROßBUCHSTABE ALS UNTERLADER ANFANGEN
	Private dicData As New Generic.Dictionary(Of Integer, String)

	' SPEICHERT ALLE IN DEN CONTROLS ANGEZOGENEN DATEN DAS SIND DIE INTERNEN DATEN
	Private dicActualData As New Generic.Dictionary(Of String, Report.INTERN_DATA)

	' SPEICHERT TEMPORÄR DIE INFORMATIONEN ÜBER DIE ANGEZOGENEN CONTROLS
	Private dicActualControlData As New Generic.Dictionary(Of String, Report.CONTROL_DATA)

	' SPEICHERT FÜR DAS NEUE UPDATE ALLE ANGEZOGENEN DATENSÄTZE
	Private lstUpdate As New Generic.List(Of String)

	' SPEICHERT IN DIE PRIMÄRIEATRENNZEICH

	' SPEICHERT IN DEN PRIMARY KEY INDEX
	Private nMaxKeyIndex As Integer = 0


	''' <summary>
	''' Handed to a Frame root in the second constructor and again every time Editable is set.
	''' </summary>
	Private dicTranslateContextMenuOptions As New Generic.Dictionary(Of Integer, String)

	Private bDisposed As Boolean = False

	Private nSelectedPrimaryKeyIndex As Integer = 0

	Private bLoadSelectedPrimaryKeyIndex As Boolean = False

	Private bNoPrimaryKeyListReset As Boolean = False
	Private bNoResetSelectedTab As Boolean = False
	Private bSaveData As Boolean = False

	''' <summary>
	''' ZoomFactor reads and writes this value directly, and both constructors reset it to 1.0.
	''' </summary>
	Private nZoomFactor As Single = 1.0

	Private bChangePictureImageFormat As Boolean = False
	Private bSizeToFit As Boolean = False

	Private bSqlServerEncrypt As Boolean = False
	Private bSqlServerTrustServerCertificate As Boolean = False

	Private dicColumnOrder As New Dictionary(Of String, String)

	' WENN PRIMARYKEY AKTIV 
	Private bPrimaryKey As Boolean = False

	' SPEICHERT ALLE PRIMARY KEYS 
	Private dicActualPrimaryKey As New Generic.Dictionary(Of String, Integer)
	Private dicActualPrimaryKeyParts As New Generic.Dictionary(Of Integer, String)

	' SPEICHERT DIE KEYFELDER VON ALLEN VORHANDENEN DATENSÄTZEN
	Private dicPrimaryKeys As New Generic.Dictionary(Of String, String)

	' SPEICHERT DIE KEYS MIT DEREN ZUGEHÖRIGEN FOREINKEY
	Private dicForeignKeyIds As New Generic.Dictionary(Of String, String)

	' SPEICHERT DIE INTERNEN WERTE MIT IHREN ZUGEHÖRIGEN EXTERNEN WERTEN
	Private dicDecodedText As New Generic.Dictionary(Of String, String)

	Private dicRenameControls As New Generic.Dictionary(Of String, String)

	Private sActualForeignKeyId As String = ""

	Private errpError As New ErrorProvider

	Private lstSearch As New Generic.List(Of String)

	Public Event ChangePasswordError As ChangePasswordErrorEventHandler

	Private sHash1 As String = "HASH1_PLACEHOLDER"
	Private sHash2 As String = "HASH2_PLACEHOLDER"
	Private sHash3 As String = "HASH3_PLACEHOLDER"
	Private sHash4 As String = ""

	''' <summary>
	''' Fixed part of the hash round count. Both constructors start nRounds at this value alone, and
	''' HashRounds adds its own positive amount on top, so HashRounds = -47 gives nRounds2 = 47 and
	''' nRounds = 6953 + 47 = 7000.
	''' </summary>
	Private nRoundBase As Integer = 6953
	Private nRounds2 As Integer = 0
	Private sKeyfile As String = ""


	' EXPORT DATENÜBERGABE
	Public Event ExportDataRow As ExportDataRowEventHandler
	Private oExportDataSet As New DataSet
	Private oExportTable As New DataTable
	Private dicExportColumns As New Generic.Dictionary(Of String, Point)



	Private oPrintDocument As New DocumentPrinting

	Private dicPrintlData As New Generic.Dictionary(Of String, INTERN_DATA)
	Private dicPrintlControlStructure As New Generic.Dictionary(Of String, String)
	Private dicPrintlControlData As New Generic.Dictionary(Of String, CONTROL_DATA)

	Private nActualRowPosition As Integer = -1
	Private lstRowStore As New Generic.List(Of String)

	Private sColumnAlignmentsStore As String = ""

	Private bFile As Boolean = False


	''' <summary>
	''' Leaves Root unset, so Editable and FramePropertyLanguage have no control to act on until
	''' Root is assigned.
	''' </summary>
	Public Sub New()
		Me.Report = ""
		NumberOfRows = 0
		' Assigning ReportDatabase already builds dbData against tConnection, so the object owns a
		' Database before any report list is read.
		ReportDatabase = "report"
		FramePropertyLanguage = PropertyLanguage.German
		ReportDatabaseSchema = ""
		RenameControlsNameLength = 36
		RenameControlsFillerName = ""
		RenameControlsPreferTabPageName = False
		CodeGenerationTextViewerErrorMessage = True
		AutoZoom = False
		nZoomFactor = 1.0

		nBaseFontSize = 8.25

		SaveImageFormat = PictureImageFormat.PNG
		dicDecodedText.Clear()
		PrefetchDecode = True
		nRounds = nRoundBase
		PrimaryKeySort = PrimaryKeySortFormat.DEFAULT
	End Sub

	''' <summary>
	''' Root is assigned before the property setters below run, so FramePropertyLanguage can pass
	''' the control to ChangeFramePropertyLanguage when the language changes.
	''' </summary>
	Public Sub New(ByRef oRoot As Control)
		Root = oRoot
		NumberOfRows = 0
		ReportDatabase = "report"
		FramePropertyLanguage = PropertyLanguage.German
		ReportDatabaseSchema = ""
		RenameControlsNameLength = 36
		RenameControlsFillerName = ""
		RenameControlsPreferTabPageName = False
		CodeGenerationTextViewerErrorMessage = True
		AutoZoom = False
		nZoomFactor = 1.0

		nBaseFontSize = 8.25

		SaveImageFormat = PictureImageFormat.PNG
		dicDecodedText.Clear()
		PrefetchDecode = True
		nRounds = nRoundBase
		PrimaryKeySort = PrimaryKeySortFormat.DEFAULT
		' Only a Frame root receives the translation dictionary and delete question. Any other
		' control gets nothing here.
		Dim oFrame As Frame = TryCast(oRoot, Frame)
		If oFrame IsNot Nothing Then
			oFrame.TranslateContextMenuOptions = dicTranslateContextMenuOptions
			oFrame.TranslateDeleteQuestion = sTranslateDeleteQuestion
		End If
	End Sub


	Public Property Root As Control


	Public Property Editable As Boolean
		Get
			Return bEditable
		End Get
		Set(value As Boolean)
			' The flag is stored even when Root is not a Frame, but only a Frame root has its
			' controls switched and reset or reloaded.
			bEditable = value
			Dim oFrame As Frame = TryCast(Root, Frame)
			If oFrame IsNot Nothing Then
				oFrame.TranslateContextMenuOptions = dicTranslateContextMenuOptions
				oFrame.TranslateDeleteQuestion = sTranslateDeleteQuestion
				' ChangeEditable runs before ResetControls or LoadData, so controls are in the new
				' mode before they are cleared for editing or filled with data again.
				ChangeEditable(bEditable, Root)
				If bEditable Then
					ResetControls()
				Else
					LoadData()
				End If
			End If
		End Set
	End Property


	Public Property Report As String

	Public Property GroupName As String
	Public Property Description As String
	Public Property ExportDirectory As String


	Public Property ActualGuid As String

	Public Property NumberOfRows As Integer
	Public Property PrimaryKeySort As PrimaryKeySortFormat
		Get
			Return oPrimaryKeySort
		End Get
		Set(value As PrimaryKeySortFormat)
			' Assigning the current value does nothing. A real change reloads the keys first and
			' then rebuilds the key lists under Root from them.
			If oPrimaryKeySort <> value Then
				oPrimaryKeySort = value
				LoadPrimaryKeys()
				ControlsResetPrimaryList(Root, "")

			Else
				oPrimaryKeySort = value
			End If
		End Set
	End Property
	Public Property Style As Integer

	Public Property Encripted As Boolean
		Get
			Return bEncripted
		End Get
		Set(value As Boolean)
			' Only records the flag and starts no encryption or decryption work.
			bEncripted = value
		End Set
	End Property

	Public Property Locked As Boolean
		Get
			Return bLocked
		End Get
		Set(value As Boolean)
			bLocked = value
		End Set
	End Property

	Public WriteOnly Property LockedPass As String
		Set(value As String)
			sLockedPass = value
		End Set
	End Property

	Public WriteOnly Property DataPass As String
		Set(value As String)
			sCryptPass = value
		End Set
	End Property

	Public WriteOnly Property Salt As String
		Set(value As String)
			sHash4 = value
		End Set
	End Property

	' SIEHE ENCRYPT.VB IN CRYPTCONTAINER DLL
	Public WriteOnly Property HashRounds As Integer
		Set(value As Integer)
			' Negative round counts are turned positive, so the total never drops below
			' nRoundBase.
			If value < 0 Then
				value = value * -1
			End If
			nRounds2 = value
			nRounds = nRounds2 + nRoundBase
		End Set
	End Property



	Public WriteOnly Property KeyFile As String
		Set(value As String)
			sKeyfile = value
		End Set
	End Property

	Public Property ReportPath As String
		Get
			Return tConnection.sDataSource
		End Get
		Set(value As String)
			' dbData is normally already set by the constructor's ReportDatabase assignment, so
			' InitConnection runs here only when dbData is Nothing at that moment. The new data
			' source is written afterwards in either case.
			If dbData Is Nothing Then
				InitConnection(value, "")
			End If
			tConnection.sDataSource = value
		End Set
	End Property

	Public Property ReportDatabase As String
		Get
			Return tConnection.sDatabase
		End Get
		Set(value As String)
			tConnection.sDatabase = value
			' Each assignment replaces dbData with a Database bound to no table.
			dbData = New Database(tConnection, "")
		End Set
	End Property

	Public Property ReportDatabaseSchema As String

	Public ReadOnly Property Connection As DB_Connection
		Get
			Return tConnection
		End Get
	End Property

	Public Property SqlServerEncripted As Boolean
		Get
			Return bSqlServerEncrypt
		End Get
		Set(value As Boolean)
			bSqlServerEncrypt = value
		End Set
	End Property

	Public Property SqlServerTrustServerCertificate As Boolean
		Get
			Return bSqlServerTrustServerCertificate
		End Get
		Set(value As Boolean)
			bSqlServerTrustServerCertificate = value
		End Set
	End Property

	Public ReadOnly Property ReportsInDatabase As Generic.List(Of String)
		Get


			' The query runs only while asReports is Nothing. Otherwise an empty list is returned.
			If asReports Is Nothing Then

				If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
					' A non-blank schema is put in front of the table name, both for the Database
					' object and in the SQL text. Reading this property replaces dbData, so later
					' users of dbData see this REPORT_OPTIONS instance.
					dbData = New Database(tConnection, ReportDatabaseSchema & ".REPORT_OPTIONS")
				Else
					dbData = New Database(tConnection, "REPORT_OPTIONS")
				End If
				dbData.ClearDataSet()
				dbData.ClearValues()
				Dim asTemp As String() = Nothing

				If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
					' DEFAULT_REPORT DESC puts flagged reports first, then names run
					' alphabetically within each group.
					dbData.SqlDataSet("SELECT REPORT FROM " & ReportDatabaseSchema & ".REPORT_OPTIONS ORDER BY DEFAULT_REPORT DESC, REPORT")
				Else
					dbData.SqlDataSet("SELECT REPORT FROM REPORT_OPTIONS ORDER BY DEFAULT_REPORT DESC, REPORT")
				End If


				' Zero rows give an empty list, never Nothing, so callers can loop without a null
				' check.
				If dbData.DataRowCount > 0 Then
					dbData.GetDataColumn(asTemp, 0)
					Dim oList As New Generic.List(Of String)
					For Each sRep As String In asTemp
						oList.Add(sRep)
					Next
					Return oList
				Else
					Return New Generic.List(Of String)
				End If

			Else
				Return New Generic.List(Of String)
			End If
		End Get
	End Property

	''' <summary>
	''' Same pattern as ReportsInDatabase, but it reads distinct report names from REPORT_INDEX. It
	''' never adds a schema prefix, and it also replaces dbData.
	''' </summary>
	Public ReadOnly Property ReportsInExportDatabase As Generic.List(Of String)
		Get


			If asReports Is Nothing Then

				dbData = New Database(tConnection, "REPORT_INDEX")
				dbData.ClearDataSet()
				dbData.ClearValues()
				Dim asTemp As String() = Nothing

				dbData.SqlDataSet("SELECT DISTINCT REPORT FROM REPORT_INDEX ORDER BY REPORT")

				If dbData.DataRowCount > 0 Then
					dbData.GetDataColumn(asTemp, 0)
					Dim oList As New Generic.List(Of String)
					For Each sRep As String In asTemp
						oList.Add(sRep)
					Next
					Return oList
				Else
					Return New Generic.List(Of String)
				End If

			Else
				Return New Generic.List(Of String)
			End If
		End Get
	End Property

	''' <summary>
	''' Returns the first name in the same order ReportsInDatabase uses. With A unflagged and B
	''' flagged, B is returned, and if neither is flagged, A is returned. With no rows or a set
	''' asReports, the result is "".
	''' </summary>
	Public ReadOnly Property DefaultReportName As String
		Get

			If asReports Is Nothing Then

				If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
					dbData = New Database(tConnection, ReportDatabaseSchema & ".REPORT_OPTIONS")
				Else
					dbData = New Database(tConnection, "REPORT_OPTIONS")
				End If

				dbData.ClearDataSet()
				dbData.ClearValues()
				Dim asTemp As String() = Nothing
				If Not String.IsNullOrWhiteSpace(ReportDatabaseSchema) Then
					dbData.SqlDataSet("SELECT REPORT FROM " & ReportDatabaseSchema & ".REPORT_OPTIONS ORDER BY DEFAULT_REPORT DESC, REPORT")
				Else
					dbData.SqlDataSet("SELECT REPORT FROM REPORT_OPTIONS ORDER BY DEFAULT_REPORT DESC, REPORT")
				End If


				If dbData.DataRowCount > 0 Then
					dbData.GetDataColumn(asTemp, 0)
					Return asTemp(0)
				Else
					Return ""
				End If

			Else
				Return ""
			End If
		End Get
	End Property

	Public Property ReportSize As Size
	Public Property HFG As Boolean
	Public Property ReducedLog As Boolean

	Public Property DefaultReport As Boolean
	Public Property LastEventTime As String
	Public Property MinSizeIsReportSize As Boolean
	Public Property MaxSizeIsReportSize As Boolean

	Public Property FramePropertyLanguage As PropertyLanguage
		Get
			Return oFramePropertyLanguage
		End Get
		Set(value As PropertyLanguage)
			If oFramePropertyLanguage <> value Then
				oFramePropertyLanguage = value
				ChangeFramePropertyLanguage(Root)
			End If
		End Set
	End Property

	Public Property RenameControlsPreferTabPageName As Boolean
	Public Property RenameControlsNameLength As Integer
	Public Property RenameControlsFillerName As String

	Public ReadOnly Property GetPrimayKeyListControl As Object
		Get
			Return oPrimayKeyListControl
		End Get
	End Property

	Public Property CodeGenerationTextViewerErrorMessage As Boolean

	Public Property ZoomFactor As Single
		Get
			Return nZoomFactor
		End Get
		Set(value As Single)
			nZoomFactor = value
		End Set
	End Property

	Public Property AutoZoom As Boolean
	Public Property Fullscreen As Boolean

	Public Property SaveImageFormat As PictureImageFormat

	Public Property PrefetchDecode As Boolean
	Public Property PrefetchEncryptedDecode As Boolean


	''' <summary>
	''' Returns the result of UpdateDatabaseScript. It returns "" when the dialog is cancelled,
	''' InitConnection fails, or the chosen extension matches none of the three cases.
	''' </summary>
	Public Function CreateReport() As String
		ofdSave.Filter = "Access (*.mdb)|*.mdb|Access " & oLanguage.CT("neues Format") & " (*.accdb)|*.accdb|SQLite (*.db3)|*.db3"

		If ofdSave.ShowDialog() = DialogResult.OK Then
			If InitConnection(ofdSave.FileName, True, "") Then


				' Both Access formats create an empty file first, with the Boolean choosing the
				' newer format for .accdb, and then share the DB_Access script. SQLite skips the
				' create call and runs its DB_SQLite script on the connection directly.
				Select Case Files.GetFileExtension(ofdSave.FileName).ToLower()
					Case ".mdb"
						Database.CreateAccessDatabase(tConnection.sDataSource, False, "")

						' The script is stored as a base64 resource in "<ProductName without
						' spaces>.Text" and is decompressed after decoding.
						Dim sBase64 As String = New System.Resources.ResourceManager(System.Windows.Forms.Application.ProductName.Replace(" ", "") & ".Text", Me.GetType().Assembly).GetObject("DB_Access")
						Dim sSql As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64), False)
						Return dbData.UpdateDatabaseScript(sSql, False)
					Case ".accdb"
						Database.CreateAccessDatabase(tConnection.sDataSource, True, "")

						Dim sBase64 As String = New System.Resources.ResourceManager(System.Windows.Forms.Application.ProductName.Replace(" ", "") & ".Text", Me.GetType().Assembly).GetObject("DB_Access")
						Dim sSql As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64), False)
						Return dbData.UpdateDatabaseScript(sSql, False)
					Case ".db3"


						Dim sBase64 As String = New System.Resources.ResourceManager(System.Windows.Forms.Application.ProductName.Replace(" ", "") & ".Text", Me.GetType().Assembly).GetObject("DB_SQLite")
						Dim sSql As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64), False)
						Return dbData.UpdateDatabaseScript(sSql, False)

				End Select
			End If
		End If
		Return ""
	End Function

	''' <summary>
	''' bOverwritePermission reports whether existing transfer data may be replaced. It is set to
	''' True after clearing old data or creating a fresh schema, set to False when the user
	''' declines, and left untouched in the other paths.
	''' </summary>
	Public Function CreateReportTransferDataSQLiteDatabase(ByRef bOverwritePermission As Boolean) As String
		ofdSave.Filter = "SQLite (*.db3)|*.db3"
		If String.IsNullOrWhiteSpace(Me.Report) Then
			' The suggested file name uses the current report, or the word for "all" when no
			' report is set, and adds today's ISO date.
			ofdSave.FileName = "Report " & Me.DefaultReport & " " & oLanguage.CT("Alle") & " Transfer Data " & DateAndTime.Date2ISODate(Now)
		Else
			ofdSave.FileName = "Report " & Me.Report & " Transfer Data " & DateAndTime.Date2ISODate(Now)
		End If

		' The prompt is switched off because this method asks its own question when the file
		' already contains data.
		ofdSave.OverwritePrompt = False

		If ofdSave.ShowDialog() = DialogResult.OK Then
			If InitConnection(ofdSave.FileName, True, "") Then


				If Files.ExistFile(ofdSave.FileName) Then
					' The Using block disposes the probe connection. The schema script, however,
					' runs through dbData.
					Using dbTest As New Database(tConnection, "")
						dbTest.SqlDataSet("SELECT DISTINCT GROUP_ID FROM REPORT ")
						' If rows exist, the user decides: OK empties REPORT and REPORT_INDEX and
						' returns "". If the query returns zero rows, neither branch runs, the
						' function returns "", and the flag is left as the caller passed it.
						If dbTest.DataRowCount > 0 Then
							If MessageBox.Show(oLanguage.CT("Wollen Sie die bestehenden Daten überschreiben?"), oLanguage.CT("Datei existiert bereits!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
								dbTest.ExecuteSql("DELETE FROM REPORT")
								dbTest.ExecuteSql("DELETE FROM REPORT_INDEX")
								bOverwritePermission = True
							Else
								bOverwritePermission = False
							End If
						ElseIf dbTest.DataRowCount < 0 Then

							Dim sBase64 As String = New System.Resources.ResourceManager(System.Windows.Forms.Application.ProductName.Replace(" ", "") & ".Text", Me.GetType().Assembly).GetObject("DB_SQLite_Data")
							Dim sSql As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64), False)
							bOverwritePermission = True
							Return dbData.UpdateDatabaseScript(sSql, False)

						End If
					End Using
				Else

					' A new file always gets the DB_SQLite_Data schema and overwrite permission.
					Dim sBase64 As String = New System.Resources.ResourceManager(System.Windows.Forms.Application.ProductName.Replace(" ", "") & ".Text", Me.GetType().Assembly).GetObject("DB_SQLite_Data")
					Dim sSql As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(sBase64), False)
					bOverwritePermission = True
					Return dbData.UpdateDatabaseScript(sSql, False)

				End If


			End If
		End If
		Return ""
	End Function



End Class
