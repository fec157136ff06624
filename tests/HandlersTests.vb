Imports System.IO
Imports System.Reflection

' Tests of rules the joined form handlers rest on (options form: saving and reading back; main
' window: script import and update check).
Public Class HandlersTests
    Implements IDisposable

    Private ReadOnly sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex-handlers-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly tConnection As DB_Connection

    ''' <summary>
    ''' The SQLite file is created in the test folder, and the error log is written there too, so
    ''' Dispose removes both.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(sFolder)
        tConnection = New DB_Connection
        tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tConnection.sDataSource = Path.Combine(sFolder, "test.db3")
        tConnection.bCreateDatabaseFile = True
        tConnection.sErrorLogPath = sFolder
        Using db As New Database(tConnection, "tblTimeCat")
            ' The three time categories m, o and q hold 20m, 72h and 120h with 0, 3 and 5 days,
            ' all for language 2001.
            Assert.Equal("", db.ExecuteSql("CREATE TABLE tblTimeCat (timeid NVARCHAR(10), time NVARCHAR(20), days INTEGER, langid INTEGER)"))
            Assert.Equal("", db.ExecuteSql("INSERT INTO tblTimeCat VALUES ('m', '20m', 0, 2001)"))
            Assert.Equal("", db.ExecuteSql("INSERT INTO tblTimeCat VALUES ('o', '72h', 3, 2001)"))
            Assert.Equal("", db.ExecuteSql("INSERT INTO tblTimeCat VALUES ('q', '120h', 5, 2001)"))
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(sFolder, True)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' GetMethod returns Nothing for an unknown name, so a misspelled method ends in a
    ''' NullReferenceException that fails the test.
    ''' </summary>
    Private Shared Sub CallPrivate(ByVal oForm As Object, ByVal sName As String)
        oForm.GetType.GetMethod(sName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oForm, Nothing)
    End Sub

    Private Function NewOptionsForm(ByVal oOptions As Dictionary(Of String, Object)) As WadOptions
        Dim frm As New WadOptions(tConnection, oOptions, sFolder, 0, 0, 0, True)
        ' The language is set through reflection before the lists are filled, so the rows with
        ' langid 2001 are the ones read.
        frm.GetType.GetField("sLanguageId", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, "2001")
        CallPrivate(frm, "PopulatelDefaultTime")
        CallPrivate(frm, "PopulateSettings")
        Return frm
    End Function

    Private Function ReadTimes() As String()
        Using db As New Database(tConnection, "tblTimeCat")
            ' Ordering by timeid returns the times in the order m, o, q.
            Assert.Equal("", db.SqlDataSet("SELECT time FROM tblTimeCat ORDER BY timeid"))
            Dim asTimes() As String = Nothing
            db.GetDataColumn(asTimes, 0)
            Return asTimes
        End Using
    End Function

    <Fact>
    Public Sub OptionsSaved_AreWrittenToTheOptionsFileAndReadBack()
        ' DefaultTime has four slots separated by bars. Here slot 1 is m (shown as 20m), slot 2 is
        ' o, and slots 3 and 4 are empty.
        Dim oOptions As New Dictionary(Of String, Object) From {{"HFG", "0"}, {"DefaultTime", "m|o||"}}
        Using frm As WadOptions = NewOptionsForm(oOptions)
            Assert.Equal("20m", frm.coDefaultTime1.Text)
            frm.cbHfg.Checked = True
            frm.dfTransfer.Text = Path.Combine(sFolder, "out")
            ' Picking 120h in the third list must store its id q, so the saved value becomes
            ' "m|o|q|".
            frm.coDefaultTime3.Text = "120h"
            CallPrivate(frm, "SaveData")
        End Using
        Dim ds As New DataSet
        ' The options are written as DataSet XML in the folder passed to the form, one Option row
        ' per Name and Value.
        ds.ReadXml(Path.Combine(sFolder, "WinAlldatOptions.ini"))
        Dim dicSaved As Dictionary(Of String, String) = ds.Tables("Option").Rows.Cast(Of DataRow).ToDictionary(Function(r) r("Name").ToString, Function(r) r("Value").ToString)
        Assert.Equal("1", dicSaved("HFG"))
        Assert.Equal(Path.Combine(sFolder, "out"), dicSaved("TransferFolder"))
        Assert.Equal("m|o|q|", dicSaved("DefaultTime"))

        ' Read back: a new form shows what was saved.
        Dim oRead As Dictionary(Of String, Object) = dicSaved.ToDictionary(Function(p) p.Key, Function(p) CObj(p.Value))
        Using frm As WadOptions = NewOptionsForm(oRead)
            Assert.True(frm.cbHfg.Checked)
            Assert.Equal("120h", frm.coDefaultTime3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DefaultTime_ChosenInOneList_IsClearedInTheOthers()
        Using frm As WadOptions = NewOptionsForm(New Dictionary(Of String, Object))
            ' A time may sit in only one list. With 20m picked in the fourth list, the first must
            ' be empty.
            frm.coDefaultTime4.SelectedIndex = frm.coDefaultTime4.Items.IndexOf("20m")
            Assert.Equal("", frm.coDefaultTime1.Text)
            Assert.Equal("20m", frm.coDefaultTime4.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingTimeFlags_RewriteTheSymbolsAndAreReadBack()
        Using frm As WadOptions = NewOptionsForm(New Dictionary(Of String, Object))
            CallPrivate(frm, "LoadReadingTimeFlags")
            Assert.True(frm.cbReadingTimeStandard.Checked)
            frm.cbReadingTimeMin.Checked = True
            frm.cbReadingTimeDays.Checked = True
            ' Checking either specific flag unchecks the standard one.
            Assert.False(frm.cbReadingTimeStandard.Checked)
            CallPrivate(frm, "ChangeReadingTime")
        End Using
        ' With minutes and days on, 20m is rewritten as 20min and 120h as D5, while 72h is
        ' unchanged.
        Assert.Equal({"20min", "72h", "D5"}, ReadTimes())

        Using frm As WadOptions = NewOptionsForm(New Dictionary(Of String, Object))
            CallPrivate(frm, "LoadReadingTimeFlags")
            ' The flags are derived from the rewritten table, so both come back checked.
            Assert.True(frm.cbReadingTimeMin.Checked)
            Assert.True(frm.cbReadingTimeDays.Checked)
            frm.cbReadingTimeStandard.Checked = True
            CallPrivate(frm, "ChangeReadingTime")
        End Using
        ' Turning the standard flag back on restores the original symbols.
        Assert.Equal({"20m", "72h", "120h"}, ReadTimes())
    End Sub

    ' Optionen > KIS > "Datenexport Feldzuordnung" when the program runs without -globalpath (WinAlldat
    ' hands on a Nothing global path): the mapping dialog opens (its options database in the program folder).
    <Fact>
    Public Sub KisMappingWithoutGlobalPath_OpensTheDialog()
        Dim sTitle As String = Nothing
        Using oDialogs As New DialogTimer With {.DialogAction = Sub(frmOpen)
                                                                    ' The dialog's title is recorded before it is
                                                                    ' closed, so the test ends without user input.
                                                                    sTitle = frmOpen.Text
                                                                    frmOpen.Close()
                                                                End Sub},
              frm As New WadOptions(tConnection, New Dictionary(Of String, Object), Nothing, 0, 0, 0, True)
            ' The import handler is called with the export button as sender, and the expected
            ' title is that of the export mapping.
            GetType(WadOptions).GetMethod("pbKisImportOptions_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {frm.pbKisExportOptions, EventArgs.Empty})
        End Using
        Assert.Equal("Dateiexport Feldzuordnung", sTitle)
    End Sub

    ' The main window with only the fields its handler uses (no login, no case panel).
    Private Function NewMainWindow(ByVal oFields As Dictionary(Of String, Object)) As WinAlldat
        ' GetUninitializedObject creates the window without running its constructor.
        ' SuppressFinalize keeps the finalizer from running on this half-built object.
        Dim oMain As WinAlldat = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(WinAlldat)), WinAlldat)
        GC.SuppressFinalize(oMain)
        ' oLanguage and oOptions are always set, and they replace any entries of the same name
        ' passed in.
        oFields("oLanguage") = New Language
        oFields("oOptions") = New Dictionary(Of String, Object)
        For Each oField In oFields
            ' Each key must be the name of a non-public instance field. Otherwise GetField returns
            ' Nothing and the call throws.
            GetType(WinAlldat).GetField(oField.Key, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(oMain, oField.Value)
        Next
        Return oMain
    End Function

    ' Dienstprogramme > "Daten importieren" of a script named x.SQL, as the file filter offers it: the
    ' script is run, not refused as a table that does not exist.
    <Fact>
    Public Sub ImportOfAnUpperCaseSqlScript_RunsTheScript()
        Dim sScript As String = Path.Combine(sFolder, "extra.SQL")
        ' The script has two statements, separated by a semicolon and a line break.
        File.WriteAllText(sScript, "CREATE TABLE tblExtra (x INTEGER);" & Environment.NewLine & "INSERT INTO tblExtra VALUES (7);")
        Dim oMain As WinAlldat = NewMainWindow(New Dictionary(Of String, Object) From {{"tConnection", tConnection}})
        Dim e As New ComponentModel.DoWorkEventArgs(sScript)
        ' The DoWork handler runs directly on the test thread, with no sender and the script path
        ' as argument.
        GetType(WinAlldat).GetMethod("bgwImport_DoWork", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oMain, {Nothing, e})
        ' The result is the file name followed by a bar with nothing after it.
        Assert.Equal("extra.SQL|", e.Result)
        Assert.Equal({"7"}, TestDatabase.Rows(tConnection, "SELECT x FROM tblExtra"))
    End Sub

    ' The update from an update folder (-update) whose version.txt has a longer build number than the
    ' program (1.0.10000.0 after 1.0.9847.1): the new version is offered (and here cancelled).
    <Fact>
    Public Sub UpdateWithALongerBuildNumber_IsOffered()
        File.WriteAllText(Path.Combine(sFolder, "version.txt"), "1.0.10000.0")
        ' Compared as text, "1.0.10000.0" sorts before "1.0.9847.1" because "1" is less than "9".
        ' Compared as numbers, build 10000 is newer than 9847.
        Dim oMain As WinAlldat = NewMainWindow(New Dictionary(Of String, Object) From {{"sIntranetFolder", sFolder}, {"sVersion", "1.0.9847.1"}})
        Using oDialogs As New DialogTimer With {.Answer = DialogResult.Cancel}
            GetType(WinAlldat).GetMethod("Internetupdate", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(oMain, {False, False})
            ' Exactly one message box must open, and the timer answers it with Cancel.
            Assert.Equal(1, oDialogs.Boxes.Count)
            ' The text is read from the box's private msgbox_text field and must begin with the
            ' offered version.
            Assert.StartsWith("Eine neue Version (1.0.10000.0)", CStr(oDialogs.Boxes(0).GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(oDialogs.Boxes(0))))
        End Using
    End Sub
End Class
