Imports System.IO
Imports System.Text

''' <summary>
''' Export of the test series (Testreihen) for other systems, e.g. the KIS: one row per substance of
''' every test series with block, position, substance, concentration and vehicle.
''' </summary>
Public Class WadImportExport

    ''' <summary>
    ''' File type of the export. AUTO takes the CSV extension of the options (CsvExtension).
    ''' </summary>
    Public Enum eFileTyp
        AUTO = 0
        CSV = 1
        XML = 2
    End Enum

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Writes the test series to sFile. A blank sFile gives TestSeries.&lt;ext&gt; in the KIS output
    ''' folder (option KisOutput), else in the error log path, else in the program folder. The CSV
    ''' delimiter comes from the option CsvDelimiter (";" when missing).
    ''' </summary>
    ''' <returns>"" when the file was written, else the error text</returns>
    Public Function BaseExport(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal eTyp As eFileTyp,
                               ByVal sFile As String, ByVal bNorvivex As Boolean) As String

        Dim sSql As String
        Dim sError As String
        Dim sLanguageId As String = "2001"
        Dim sDelimiter As String = ";"
        Dim sExtension As String = "csv"

        If oOptions Is Nothing Then oOptions = New Dictionary(Of String, Object)
        If oOptions.ContainsKey("language") Then sLanguageId = oOptions("language").ToString
        If oOptions.ContainsKey("CsvDelimiter") AndAlso Not String.IsNullOrEmpty(oOptions("CsvDelimiter").ToString) Then sDelimiter = oOptions("CsvDelimiter").ToString
        Select Case eTyp
            Case eFileTyp.XML
                sExtension = "xml"
            Case eFileTyp.CSV
                sExtension = "csv"
            Case Else
                If oOptions.ContainsKey("CsvExtension") AndAlso oOptions("CsvExtension").ToString.ToLower <> "csv" Then sExtension = "txt"
        End Select

        If String.IsNullOrWhiteSpace(sFile) Then
            Dim sFolder As String
            If oOptions.ContainsKey("KisOutput") AndAlso Directorys.ExistFolder(oOptions("KisOutput").ToString) Then
                sFolder = oOptions("KisOutput").ToString
            ElseIf Not String.IsNullOrWhiteSpace(tConnection.sErrorLogPath) AndAlso Directorys.ExistFolder(tConnection.sErrorLogPath) Then
                sFolder = tConnection.sErrorLogPath
            Else
                sFolder = Directorys.GetBaseDirectory()
            End If
            If bNorvivex Then
                sFile = Path.Combine(sFolder, "TestSeriesNorvivex." & sExtension)
            Else
                sFile = Path.Combine(sFolder, "TestSeries." & sExtension)
            End If
        End If

        Dim nLanguageId As Integer
        Integer.TryParse(sLanguageId, nLanguageId)
        sSql = "SELECT tblBlock.blocknr, tblBlock.blockname, tblBlock.testartid, tblBlockSubst.[position], tblSubstance.substanceid, " &
               "tblSubstance.substancename, tblTestSubst.concentration, tblVehicleCat.vehicle_short, tblTestSubst.orderid " &
               "FROM (((tblBlock LEFT JOIN tblBlockSubst ON (tblBlock.blockid = tblBlockSubst.blockid)) " &
               "LEFT JOIN tblTestSubst ON (tblBlockSubst.testsubstid = tblTestSubst.testsubstid)) " &
               "LEFT JOIN tblSubstance ON (tblTestSubst.substanceid = tblSubstance.substanceid)) " &
               "LEFT JOIN tblVehicleCat ON (tblTestSubst.vehicleid = tblVehicleCat.vehicleid AND tblVehicleCat.langid = " & nLanguageId.ToString & ") " &
               "ORDER BY tblBlock.blocknr, tblBlockSubst.[position]"

        Using oDatabase As New Database(tConnection, "TestSeries")
            sError = oDatabase.SqlDataSet(sSql)
            If Not String.IsNullOrWhiteSpace(sError) Then Return sError
            Try
                If sExtension = "xml" Then
                    If Not oDatabase.WriteXMLData(sFile) Then Return oDatabase.GetLastError()
                Else
                    Dim sCsv As String = ""
                    sError = oDatabase.GetDataRowCSV(sCsv, sDelimiter, True, True, "yyyy-MM-dd", False)
                    If Not String.IsNullOrWhiteSpace(sError) Then Return sError
                    File.WriteAllText(sFile, sCsv, Encoding.UTF8)
                End If
            Catch ex As Exception
                Return ex.Message
            End Try
        End Using

        Return ""

    End Function

End Class
