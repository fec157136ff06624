' Mono fills its printer list lazily into a shared table without a lock, and the forms and the
' report engine read the printers when they are created: the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A new SQLite database made by the program's own create script (resource SQLite of cynedex.Text),
' and running and reading SQL on it, each statement asserted to give no error.
Public Module TestDatabase

    Public Function Create(ByVal sFile As String, Optional ByVal sLogFolder As String = Nothing) As DB_Connection
        Dim tConnection As New DB_Connection With {.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE, .sDataSource = sFile,
            .bCreateDatabaseFile = True, .sExternDllPath = AppDomain.CurrentDomain.BaseDirectory, .sErrorLogPath = sLogFolder}
        Using oDb As New Database(tConnection, "")
            Assert.Equal("", oDb.UpdateDatabaseScript(Crypt.DecompressString(Crypt.Base64DecodeBinary(
                New Resources.ResourceManager("cynedex.Text", GetType(Crypt).Assembly).GetObject("SQLite").ToString()), False), False))
        End Using
        tConnection.bCreateDatabaseFile = False
        Return tConnection
    End Function

    Public Sub Run(ByVal tConnection As DB_Connection, ByVal ParamArray asSql() As String)
        Using oDb As New Database(tConnection, "tblTemp")
            For Each sSql As String In asSql
                Assert.Equal("", oDb.ExecuteSql(sSql))
            Next
        End Using
    End Sub

    ' The rows of sSql, the columns of each joined with "|".
    Public Function Rows(ByVal tConnection As DB_Connection, ByVal sSql As String) As String()
        Dim lstRows As New List(Of String)
        Dim asRow() As String = Nothing
        Using oDb As New Database(tConnection, "tblTemp")
            Assert.Equal("", oDb.SqlDataSet(sSql))
            For n As Integer = 0 To oDb.DataRowCount - 1
                oDb.GetDataRow(asRow, n)
                lstRows.Add(String.Join("|", asRow))
            Next
        End Using
        Return lstRows.ToArray
    End Function

End Module

' A new report database sFile with report "Test" of a key field dfName, a check box cbFlag and the
' further controls aoControls, designed and saved as the report editor does, and loaded for entry.
Public Module TestReport

    Public Function Create(ByVal sFile As String, ByVal ParamArray aoControls() As Control) As Report
        Dim oFrame As New Controls1.Frame
        Dim oReport As New Report(oFrame)
        Assert.Equal("", oReport.CreateReport(sFile))
        oReport.LoadReport(sFile, True)
        oReport.Report = "Test"
        oReport.SaveReportOption()
        oReport.Editable = True
        oFrame.Controls.Add(New Controls1.DataField With {.Name = "dfName", .PrimaryKey = True, .Location = New Point(10, 10)})
        oFrame.Controls.Add(New Controls1.CheckBox With {.Name = "cbFlag", .Text = "Flag", .Location = New Point(10, 40)})
        oFrame.Controls.AddRange(aoControls)
        Dim sSave As String = oReport.SaveReport()
        Assert.True(sSave = "", sSave)
        oReport.LoadReport(sFile, "Test", True)
        Return oReport
    End Function

End Module

' Runs oAction with a KIS plug-in of the program's build beside the tests and its folder KIS\<sFolder>
' (handed to oAction); both are removed again afterwards.
Public Module TestKis

    Public Sub WithImportFolder(ByVal oAction As Action(Of String))
        WithPlugin("winalldatimport.dll", "Import", oAction)
    End Sub

    Public Sub WithPlugin(ByVal sPlugin As String, ByVal sFolder As String, ByVal oAction As Action(Of String))
        Dim sBase As String = AppDomain.CurrentDomain.BaseDirectory
        Dim sSource As String = sBase
        Do Until File.Exists(Path.Combine(sSource, "src", "bin", "Debug", "net48", sPlugin))
            sSource = Path.GetDirectoryName(sSource.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        File.Copy(Path.Combine(sSource, "src", "bin", "Debug", "net48", sPlugin), Path.Combine(sBase, sPlugin), True)
        Dim sKisFolder As String = Path.Combine(sBase, "KIS", sFolder)
        Directory.CreateDirectory(sKisFolder)
        Try
            oAction(sKisFolder)
        Finally
            Directory.Delete(Path.Combine(sBase, "KIS"), True)
            File.Delete(Path.Combine(sBase, sPlugin))
        End Try
    End Sub

End Module

' While it lives, on the forms' synchronization context, a timer closes every message box that opens
' (keeping it in Boxes) and hands the next modal dialog once to DialogAction.
Public Class DialogTimer
    Implements IDisposable

    Public ReadOnly Boxes As New List(Of Form)
    Public DialogAction As Action(Of Form) = Nothing
    ' The answer a message box gets; None closes it.
    Public Answer As DialogResult = DialogResult.None
    Private ReadOnly oOldContext As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
    Private ReadOnly oTimer As New System.Windows.Forms.Timer With {.Interval = 200}

    Public Sub New()
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        AddHandler oTimer.Tick, Sub()
                                    For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList
                                        If frmOpen.GetType.Name = "MessageBoxForm" Then
                                            If Not Boxes.Contains(frmOpen) Then Boxes.Add(frmOpen)
                                            If Answer = DialogResult.None Then frmOpen.Close() Else frmOpen.DialogResult = Answer
                                        ElseIf DialogAction IsNot Nothing AndAlso frmOpen.Modal Then
                                            Dim oAction As Action(Of Form) = DialogAction
                                            DialogAction = Nothing
                                            oAction(frmOpen)
                                        End If
                                    Next
                                End Sub
        oTimer.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oTimer.Dispose()
        Threading.SynchronizationContext.SetSynchronizationContext(oOldContext)
    End Sub

End Class
