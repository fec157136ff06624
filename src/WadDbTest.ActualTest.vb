' Runs a connection test for one database configuration and shows the outcome on the form. It
' labels the database kind, builds a report in sActual with the connection string, the result of a
' SELECT on tblPatient and any returned error text, and colours dfActualTest by the outcome. When
' a data source is set, the test runs only if that file exists. On a successful SELECT, TestRWX
' runs next, and a False result turns the outcome into an error.
Imports System.Data.Common
Imports System.Runtime.CompilerServices

Partial Public Class WadDbTest
	Inherits Form

	Private Sub TestActual(ByVal tDbConnection As DB_Connection)
		Dim tTimer As New xxlTimer
		Dim sMessage As String = ""

		tTimer.Start()

		dfActualTest.Text = "Test"

		' Refresh and DoEvents paint the "Test" state before the blocking database work begins.
		Me.Refresh()
		System.Windows.Forms.Application.DoEvents()

		Select Case tDbConnection.nDatabaseTypeIndex
			Case DB_Connection.eDatabaseType.DB_ACCESS
				lbActual.Text = "ADO .Net"
			Case DB_Connection.eDatabaseType.DB_SQLITE
				lbActual.Text = "SQLite"
			Case DB_Connection.eDatabaseType.DB_ODBC
				lbActual.Text = "ODBC"
			Case DB_Connection.eDatabaseType.DB_SQL_SERVER
				lbActual.Text = "SQL Server"

			Case Else
				lbActual.Text = "Unknown"
		End Select

		'DataSource

		If Not String.IsNullOrWhiteSpace(tDbConnection.sDataSource) Then
			'Test of Files?
			If Files.ExistFile(tDbConnection.sDataSource) Then
				Using tDatabase As New Database(tDbConnection, "tblPatient")
					sActual = "ConnectionString"
					sActual &= System.Environment.NewLine
					sActual &= "----------------------------------------"
					sActual &= System.Environment.NewLine
					sActual &= tDatabase.ConnectionString

					dfActual.Text = tDbConnection.sDataSource
					sActual &= System.Environment.NewLine
					sActual &= System.Environment.NewLine
					sActual &= "SELECT-Test"
					sActual &= System.Environment.NewLine
					sActual &= "----------------------------------------"
					sActual &= System.Environment.NewLine

					' SqlDataSet returns a message string, and an empty or whitespace result is
					' treated as success.
					sMessage = tDatabase.SqlDataSet("SELECT ipatid FROM tblPatient")
					If String.IsNullOrWhiteSpace(sMessage) Then
						dfActualTest.Text = "Ok"
						dfActualTest.BackColor = Color.LightGreen
						sActual &= "succeeded"

						If Not TestRWX(tDbConnection, sActual) Then
							dfActualTest.Text = "Error"
							dfActualTest.BackColor = Color.Red
						End If
					Else
						sActual &= "failed"
						dfActualTest.Text = "Error"
						dfActualTest.BackColor = Color.Red
					End If
				End Using

			Else
				' No query runs here, so sMessage stays empty, no error section is appended, and
				' sActual is not rebuilt.
				dfActualTest.Text = "n.a."
			End If


		Else
			Using tDatabase As New Database(tDbConnection, "tblPatient")
				sActual = "ConnectionString"

				sActual &= System.Environment.NewLine
				sActual &= "----------------------------------------"
				sActual &= System.Environment.NewLine

				sActual &= tDatabase.ConnectionString

				' The data source is shown by default, then replaced by the server name for SQL
				' Server or the DSN for ODBC.
				dfActual.Text = tDbConnection.sDataSource
				Select Case tDbConnection.nDatabaseTypeIndex
					Case DB_Connection.eDatabaseType.DB_SQL_SERVER
						dfActual.Text = tDbConnection.sServer
					Case DB_Connection.eDatabaseType.DB_ODBC
						dfActual.Text = tDbConnection.sDSN
				End Select

				sActual &= System.Environment.NewLine
				sActual &= System.Environment.NewLine
				sActual &= "SELECT-Test"
				sActual &= System.Environment.NewLine
				sActual &= "----------------------------------------"
				sActual &= System.Environment.NewLine

				sMessage = tDatabase.SqlDataSet("SELECT ipatid FROM tblPatient")
			End Using

			' This check runs after the Database has been disposed by End Using.
			If String.IsNullOrWhiteSpace(sMessage) Then
				Select Case tDbConnection.nDatabaseTypeIndex
					Case DB_Connection.eDatabaseType.DB_SQLITE
						' SQLite without a data source reports "n.a." even when the query
						' succeeds, and it skips both the "succeeded" line and TestRWX.
						dfActualTest.Text = "n.a."   'not supported yet
					Case Else
						sActual &= "succeeded"

						dfActualTest.Text = "Ok"
						dfActualTest.BackColor = Color.LightGreen

						If Not TestRWX(tDbConnection, sActual) Then
							dfActualTest.Text = "Error"
							dfActualTest.BackColor = Color.Red
						End If
				End Select

			Else
				sActual &= "failed"

				dfActualTest.Text = "Error"
				dfActualTest.BackColor = Color.Red
			End If
		End If

		' The error section is added in either branch whenever the SELECT returned a message.
		If Not String.IsNullOrWhiteSpace(sMessage) Then
			sActual &= System.Environment.NewLine
			sActual &= System.Environment.NewLine
			sActual &= "Error"
			sActual &= System.Environment.NewLine
			sActual &= "----------------------------------------"
			sActual &= System.Environment.NewLine
			sActual &= sMessage
		End If

		tTimer.Stop()
		' The measured time includes the UI refresh and any TestRWX run.
		dfActualTime.Text = tTimer.TimerResultAuto()

	End Sub

End Class
